Imports welteTix.ccLink

Public Class SetlChrgsDAL

    ''' <summary>
    ''' Engine used for every table call; the constructor makes sure it is never Nothing.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from the engine's OpenDatabase; zero (Nothing) means the table is closed or
    ''' failed to open, and every Finally block tests it before closing.
    ''' </summary>
    Private _setlChrgs As Int32 = 0
    ''' <summary>
    ''' Joined directly to SETLCHRGS.DBF with no separator added, so it must already end in one.
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Return code of the latest engine call, which the search and update paths compare with
    ''' RetCode.Success.
    ''' </summary>
    Private _retCode As Int16 = 0

    Private _id As Int32 = 0
    ''' <summary>
    ''' The field pointers from here down are filled by Set_Field_Pointers on each open and belong
    ''' to the handle that was open when they were resolved.
    ''' </summary>
    Private _sitmFileNO As Int32 = 0
    Private _sitmNo As Int32 = 0
    Private _sitmSUb As Int32 = 0
    Private _sitmDesc As Int32 = 0
    Private _sitmPaycd As Int32 = 0
    Private _sitmPayee As Int32 = 0
    Private _sitmName As Int32 = 0
    Private _sitmAddrx As Int32 = 0
    Private _sitmPoc As Int32 = 0
    Private _sitmPercnt As Int32 = 0
    Private _sitmRegz As Int32 = 0
    Private _sitmDocs As Int32 = 0
    Private _sitmPages As Int32 = 0
    Private _sitmMannual As Int32 = 0
    Private _sitmMonths As Int32 = 0
    Private _sitmMoAmt As Int32 = 0
    Private _sitmMoDue As Int32 = 0
    Private _sitmProCod As Int32 = 0
    Private _sitmFrom As Int32 = 0
    Private _sitmThru As Int32 = 0
    Private _sitmTotal As Int32 = 0
    Private _sitmBuyer As Int32 = 0
    Private _sitmSeller As Int32 = 0
    Private _sitmPocSrc As Int32 = 0
    Private _sitmGFE As Int32 = 0
    Private _sitmGfeCrg As Int32 = 0
    Private _sitmFrsTin As Int32 = 0
    Private _sitmTotCng As Int32 = 0
    Private _sitmAppGfe As Int32 = 0
    Private _sitmShowTs As Int32 = 0
    Private _sitmPocAmt As Int32 = 0
    Private _sitmPocPar As Int32 = 0
    Private _sitmAction As Int32 = 0


    ''' <summary>
    ''' A Nothing engine is replaced here, so no later method has to check for one.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines()
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    ''' <summary>
    ''' Defaults that every read starts from, so any field the reader does not overwrite keeps these
    ''' values; for example, a blank or unparsable date stays Date.MinValue.
    ''' </summary>
    Public Function Initialize_Field_Values() As SETLCHRG
        Return New SETLCHRG With {
            .SITMNO = 0,
            .SITMSUB = String.Empty,
            .SITMDESC = String.Empty,
            .SITMPAYCD = 0,
            .SITMPAYEE = String.Empty,
            .SITMNAME = String.Empty,
            .SITMADDRX = String.Empty,
            .SITMPOC = False,
            .SITMPERCNT = Decimal.Zero,
            .SITMREGZ = False,
            .SITMDOCS = 0,
            .SITMPAGES = 0,
            .SITMANNUAL = Decimal.Zero,
            .SITMMONTHS = 0,
            .SITMMOAMT = Decimal.Zero,
            .SITMMODUE = 0,
            .SITMPROCOD = String.Empty,
            .SITMFROM = Date.MinValue,
            .SITMTHRU = Date.MinValue,
            .SITMTOTAL = Decimal.Zero,
            .SITMBUYER = Decimal.Zero,
            .SITMSELLER = Decimal.Zero,
            .SITMPOCSRC = 0,
            .SITMGFE = False,
            .SITMGFECRG = Decimal.Zero,
            .SITMFRSTIN = False,
            .SITMTOTCNG = False,
            .SITMAPPGFE = False,
            .SITMSHOWTS = False,
            .SITMPOCAMT = Decimal.Zero,
            .SITMPOCPAR = False,
            .SITMACTION = String.Empty
        }
    End Function

    ''' <summary>
    ''' Resolves each column name to a field pointer against the handle now in _setlChrgs, which is
    ''' why OpenDatabase runs it after every open. SITMFILENO is resolved here but is only ever
    ''' written, never read back.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _sitmFileNO = _dbEngine.GetFieldPointer(_setlChrgs, "SITMFILENO")
            _sitmNo = _dbEngine.GetFieldPointer(_setlChrgs, "SITMNO")
            _sitmSUb = _dbEngine.GetFieldPointer(_setlChrgs, "SITMSUB")
            _sitmDesc = _dbEngine.GetFieldPointer(_setlChrgs, "SITMDESC")
            _sitmPaycd = _dbEngine.GetFieldPointer(_setlChrgs, "SITMPAYCD")
            _sitmPayee = _dbEngine.GetFieldPointer(_setlChrgs, "SITMPAYEE")
            _sitmName = _dbEngine.GetFieldPointer(_setlChrgs, "SITMNAME")
            _sitmAddrx = _dbEngine.GetFieldPointer(_setlChrgs, "SITMADDRX")
            _sitmPoc = _dbEngine.GetFieldPointer(_setlChrgs, "SITMPOC")
            _sitmPercnt = _dbEngine.GetFieldPointer(_setlChrgs, "SITMPERCNT")
            _sitmRegz = _dbEngine.GetFieldPointer(_setlChrgs, "SITMREGZ")
            _sitmDocs = _dbEngine.GetFieldPointer(_setlChrgs, "SITMDOCS")
            _sitmPages = _dbEngine.GetFieldPointer(_setlChrgs, "SITMPAGES")
            _sitmMannual = _dbEngine.GetFieldPointer(_setlChrgs, "SITMANNUAL")
            _sitmMonths = _dbEngine.GetFieldPointer(_setlChrgs, "SITMMONTHS")
            _sitmMoAmt = _dbEngine.GetFieldPointer(_setlChrgs, "SITMMOAMT")
            _sitmMoDue = _dbEngine.GetFieldPointer(_setlChrgs, "SITMMODUE")
            _sitmProCod = _dbEngine.GetFieldPointer(_setlChrgs, "SITMPROCOD")
            _sitmFrom = _dbEngine.GetFieldPointer(_setlChrgs, "SITMFROM")
            _sitmThru = _dbEngine.GetFieldPointer(_setlChrgs, "SITMTHRU")
            _sitmTotal = _dbEngine.GetFieldPointer(_setlChrgs, "SITMTOTAL")
            _sitmBuyer = _dbEngine.GetFieldPointer(_setlChrgs, "SITMBUYER")
            _sitmSeller = _dbEngine.GetFieldPointer(_setlChrgs, "SITMSELLER")
            _sitmPocSrc = _dbEngine.GetFieldPointer(_setlChrgs, "SITMPOCSRC")
            _sitmGFE = _dbEngine.GetFieldPointer(_setlChrgs, "SITMGFE")
            _sitmGfeCrg = _dbEngine.GetFieldPointer(_setlChrgs, "SITMGFECRG")
            _sitmFrsTin = _dbEngine.GetFieldPointer(_setlChrgs, "SITMFRSTIN")
            _sitmTotCng = _dbEngine.GetFieldPointer(_setlChrgs, "SITMTOTCNG")
            _sitmAppGfe = _dbEngine.GetFieldPointer(_setlChrgs, "SITMAPPGFE")
            _sitmShowTs = _dbEngine.GetFieldPointer(_setlChrgs, "SITMSHOWTS")
            _sitmPocAmt = _dbEngine.GetFieldPointer(_setlChrgs, "SITMPOCAMT")
            _sitmPocPar = _dbEngine.GetFieldPointer(_setlChrgs, "SITMPOCPAR")
            _sitmAction = _dbEngine.GetFieldPointer(_setlChrgs, "SITMACTION")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Copies the engine's current record into a new SETLCHRG, so it must follow a successful
    ''' FindDatabase or FindDatabaseNext. The file number column is not copied into the entity.
    ''' </summary>
    Private Function Get_Field_Values() As SETLCHRG
        Dim entItem As SETLCHRG = Initialize_Field_Values()
        Try
            With entItem
                .SITMNO = _dbEngine.GetFieldValue_Integer(_sitmNo)
                .SITMSUB = _dbEngine.GetFieldValue_String(_sitmSUb)
                .SITMDESC = _dbEngine.GetFieldValue_String(_sitmDesc)
                .SITMPAYCD = _dbEngine.GetFieldValue_Integer(_sitmPaycd)
                .SITMPAYEE = _dbEngine.GetFieldValue_String(_sitmPayee)
                .SITMNAME = _dbEngine.GetFieldValue_String(_sitmName)
                .SITMADDRX = _dbEngine.GetFieldValue_String(_sitmAddrx)
                .SITMPOC = _dbEngine.GetFieldValue_Boolean(_sitmPoc)
                .SITMPERCNT = _dbEngine.GetFieldValue_Double(_sitmPercnt)
                .SITMREGZ = _dbEngine.GetFieldValue_Boolean(_sitmRegz)
                .SITMDOCS = _dbEngine.GetFieldValue_Integer(_sitmDocs)
                .SITMPAGES = _dbEngine.GetFieldValue_Integer(_sitmPages)
                .SITMANNUAL = _dbEngine.GetFieldValue_Double(_sitmMannual)
                .SITMMONTHS = _dbEngine.GetFieldValue_Integer(_sitmMonths)
                .SITMMOAMT = _dbEngine.GetFieldValue_Double(_sitmMoAmt)
                .SITMMODUE = _dbEngine.GetFieldValue_Integer(_sitmMoDue)
                .SITMPROCOD = _dbEngine.GetFieldValue_String(_sitmProCod)


                ' Dates arrive as text. An empty string skips parsing, and text that fails to
                ' parse makes TryParse store Date.MinValue, so both cases end at the same default.
                Dim buf As String = _dbEngine.GetFieldValue_Date(_sitmFrom)
                If Not String.IsNullOrEmpty(buf) Then
                    Date.TryParse(buf, .SITMFROM)
                End If

                buf = _dbEngine.GetFieldValue_Date(_sitmThru)
                If Not String.IsNullOrEmpty(buf) Then
                    Date.TryParse(buf, .SITMTHRU)
                End If


                .SITMTOTAL = _dbEngine.GetFieldValue_Double(_sitmTotal)
                .SITMBUYER = _dbEngine.GetFieldValue_Double(_sitmBuyer)
                .SITMSELLER = _dbEngine.GetFieldValue_Double(_sitmSeller)
                .SITMPOCSRC = _dbEngine.GetFieldValue_Integer(_sitmPocSrc)
                .SITMGFE = _dbEngine.GetFieldValue_Boolean(_sitmGFE)
                .SITMGFECRG = _dbEngine.GetFieldValue_Double(_sitmGfeCrg)
                .SITMFRSTIN = _dbEngine.GetFieldValue_Boolean(_sitmFrsTin)
                .SITMTOTCNG = _dbEngine.GetFieldValue_Boolean(_sitmTotCng)
                .SITMAPPGFE = _dbEngine.GetFieldValue_Boolean(_sitmAppGfe)
                .SITMSHOWTS = _dbEngine.GetFieldValue_Boolean(_sitmShowTs)
                .SITMPOCAMT = _dbEngine.GetFieldValue_Double(_sitmPocAmt)
                .SITMPOCPAR = _dbEngine.GetFieldValue_Boolean(_sitmPocPar)
                .SITMACTION = _dbEngine.GetFieldValue_String(_sitmAction)
            End With
        Catch ex As Exception
            Throw
        End Try

        Return entItem
    End Function

    ''' <summary>
    ''' Writes an entity into the current record, and always puts fileNo into SITMFILENO, so callers
    ''' need not set it on the entity. A member tested for Nothing is skipped when it is Nothing,
    ''' which leaves that column as the engine holds it. Strings, dates and the untested flags are
    ''' written every time.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As SETLCHRG, ByVal fileNo As String)
        Try
            With entItem
                _dbEngine.SetFieldValue(_sitmFileNO, fileNo)
                If .SITMNO IsNot Nothing Then _dbEngine.SetFieldValue(_sitmNo, .SITMNO)
                _dbEngine.SetFieldValue(_sitmSUb, .SITMSUB)
                _dbEngine.SetFieldValue(_sitmDesc, .SITMDESC)
                If .SITMPAYCD IsNot Nothing Then _dbEngine.SetFieldValue(_sitmPaycd, .SITMPAYCD)
                _dbEngine.SetFieldValue(_sitmPayee, .SITMPAYEE)
                _dbEngine.SetFieldValue(_sitmName, .SITMNAME)
                _dbEngine.SetFieldValue(_sitmAddrx, .SITMADDRX)
                _dbEngine.SetFieldValue(_sitmPoc, .SITMPOC)
                If .SITMPERCNT IsNot Nothing Then _dbEngine.SetFieldValue(_sitmPercnt, .SITMPERCNT)
                _dbEngine.SetFieldValue(_sitmRegz, .SITMREGZ)
                If .SITMDOCS IsNot Nothing Then _dbEngine.SetFieldValue(_sitmDocs, .SITMDOCS)
                If .SITMPAGES IsNot Nothing Then _dbEngine.SetFieldValue(_sitmPages, .SITMPAGES)
                If .SITMANNUAL IsNot Nothing Then _dbEngine.SetFieldValue(_sitmMannual, .SITMANNUAL)
                If .SITMMONTHS IsNot Nothing Then _dbEngine.SetFieldValue(_sitmMonths, .SITMMONTHS)
                If .SITMMOAMT IsNot Nothing Then _dbEngine.SetFieldValue(_sitmMoAmt, .SITMMOAMT)
                If .SITMMODUE IsNot Nothing Then _dbEngine.SetFieldValue(_sitmMoDue, .SITMMODUE)
                _dbEngine.SetFieldValue(_sitmProCod, .SITMPROCOD)
                _dbEngine.SetFieldValue(_sitmFrom, .SITMFROM)
                _dbEngine.SetFieldValue(_sitmThru, .SITMTHRU)
                If .SITMTOTAL IsNot Nothing Then _dbEngine.SetFieldValue(_sitmTotal, .SITMTOTAL)
                If .SITMBUYER IsNot Nothing Then _dbEngine.SetFieldValue(_sitmBuyer, .SITMBUYER)
                If .SITMSELLER IsNot Nothing Then _dbEngine.SetFieldValue(_sitmSeller, .SITMSELLER)
                If .SITMPOCSRC IsNot Nothing Then _dbEngine.SetFieldValue(_sitmPocSrc, .SITMPOCSRC)
                If .SITMGFE IsNot Nothing Then _dbEngine.SetFieldValue(_sitmGFE, .SITMGFE)
                If .SITMGFECRG IsNot Nothing Then _dbEngine.SetFieldValue(_sitmGfeCrg, .SITMGFECRG)
                _dbEngine.SetFieldValue(_sitmFrsTin, .SITMFRSTIN)
                _dbEngine.SetFieldValue(_sitmTotCng, .SITMTOTCNG)
                _dbEngine.SetFieldValue(_sitmAppGfe, .SITMAPPGFE)
                _dbEngine.SetFieldValue(_sitmShowTs, .SITMSHOWTS)
                If .SITMPOCAMT IsNot Nothing Then _dbEngine.SetFieldValue(_sitmPocAmt, .SITMPOCAMT)
                _dbEngine.SetFieldValue(_sitmPocPar, .SITMPOCPAR)
                _dbEngine.SetFieldValue(_sitmAction, .SITMACTION)
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#Region "Search and Retrieval Routines"

    ''' <summary>
    ''' Returns every line filed under fileNo in SItmFillin tag order. An empty list means either no
    ''' lines or a table that could not be opened. Upper-casing matches the keys that AddRecord and
    ''' UpdateRecord store, since both upper-case fileNo before writing.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String) As List(Of SETLCHRG)
        Dim items As New List(Of SETLCHRG)
        Try
            fileNo = fileNo.ToUpper
            If (OpenDatabase() = True) Then
                _dbEngine.SelectTag(_setlChrgs, "SItmFillin")
                ' The padded file number alone is the key. Each FindDatabaseNext with the same key
                ' moves to the next matching record, and the loop ends on the first non-Success
                ' code.
                Dim accessStr As String = _dbEngine.PadSearch(_sitmFileNO, fileNo)

                _retCode = _dbEngine.FindDatabase(_setlChrgs, accessStr)
                Do While (_retCode = DbRoutines.RetCode.Success)
                    Dim entItem As SETLCHRG = Get_Field_Values()
                    If Not entItem Is Nothing Then
                        items.Add(entItem)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_setlChrgs, accessStr)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Runs on both success and exception; the handle check skips the close when the open
            ' failed.
            If (_setlChrgs <> Nothing) Then CloseDatabase()
        End Try
        Return items
    End Function

    ''' <summary>
    ''' Walks the file's lines and stops at the first whose description matches, ignoring case. If
    ''' none matches, or the file has no lines, Nothing is returned.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String, ByVal itemDesc As String) As SETLCHRG
        Dim entItem As SETLCHRG = Nothing
        Try
            ' Only the file number is upper-cased; the description needs no change because the
            ' comparison below ignores case.
            fileNo = fileNo.ToUpper
            If (OpenDatabase() = True) Then
                _dbEngine.SelectTag(_setlChrgs, "SItmFillin")
                Dim accessStr As String = _dbEngine.PadSearch(_sitmFileNO, fileNo)

                _retCode = _dbEngine.FindDatabase(_setlChrgs, accessStr)
                Do While (_retCode = DbRoutines.RetCode.Success)
                    entItem = Get_Field_Values()
                    If String.Equals(entItem.SITMDESC, itemDesc, StringComparison.OrdinalIgnoreCase) Then
                        Exit Do
                    End If
                    ' Cleared before moving on, so a loop that ends on a non-Success code does not
                    ' return the last line it checked.
                    entItem = Nothing
                    _retCode = _dbEngine.FindDatabaseNext(_setlChrgs, accessStr)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If (_setlChrgs <> Nothing) Then CloseDatabase()
        End Try
        Return entItem
    End Function

    Public Function GetNextAvailableLineNo(ByVal fileNo As String, ByVal startingNumber As String) As Integer
        Dim items As New List(Of SETLCHRG)
        Dim lineNo As String = String.Empty

        Dim num As Integer = 1

        Try
            fileNo = fileNo.ToUpper
            If (OpenDatabase() = True) Then
                _dbEngine.SelectTag(_setlChrgs, "SItmFillin")

                Dim accessStr As String = _dbEngine.PadSearch(_sitmFileNO, fileNo) + startingNumber
                ' Pads a single digit with a leading zero, so 1 becomes "01".
                If num.ToString.Length = 1 Then
                    lineNo = "0" + num.ToString
                Else
                    lineNo = num.ToString
                End If

                _retCode = _dbEngine.FindDatabase(_setlChrgs, accessStr & lineNo)
                Do While (_retCode = DbRoutines.RetCode.Success)
                    num = num + 1
                    If num.ToString.Length = 1 Then
                        lineNo = "0" + num.ToString
                    Else
                        lineNo = num.ToString
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_setlChrgs, accessStr & lineNo)
                Loop

            End If
        Catch ex As Exception
            Throw
        Finally
            If (_setlChrgs <> Nothing) Then CloseDatabase()
        End Try
        ' Both operands are strings, so + joins them before CInt converts. If the table failed to
        ' open, the loop never ran and the suffix is still 01.
        Return CInt(startingNumber + lineNo)
    End Function

#End Region


#Region "Record Modification Routines"

    ''' <summary>
    ''' Appends a new record for fileNo, and fields are written only after AddRecordStart returns 0.
    ''' Any exception is caught and not rethrown, so every failure shows only as False, and the
    ''' table is still closed in Finally.
    ''' </summary>
    Public Function AddRecord(ByVal entData As SETLCHRG, ByVal fileNo As String) As Boolean
        Dim success As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If (OpenDatabase() = True) Then
                If (_dbEngine.AddRecordStart(_setlChrgs) = 0) Then
                    Set_Field_Values(entData, fileNo)
                    _retCode = _dbEngine.AddRecordFinish(_setlChrgs)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        success = True
                    End If
                End If
            End If
        Catch ex As Exception

        Finally
            If (_setlChrgs <> Nothing) Then CloseDatabase()
        End Try
        Return success
    End Function

    ''' <summary>
    ''' Overwrites the line keyed by fileNo plus entItem.SITMNO, or adds entItem as a new record
    ''' when that key is not found. An existing line is locked, written and unlocked, and success
    ''' then depends on the unlock's return code. If the lock is refused, nothing is written and
    ''' False is returned.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As SETLCHRG, ByVal fileNo As String) As Boolean
        Dim success As Boolean = False
        Dim accessStr As String = String.Empty
        Try
            fileNo = fileNo.ToUpper
            If (OpenDatabase() = True) Then
                _dbEngine.SelectTag(_setlChrgs, "SITMFILLIN")
                ' Joins the padded file number and the padded line number, so the search targets
                ' one line rather than every line of the file.
                accessStr = _dbEngine.PadSearch(_sitmFileNO, fileNo) + _dbEngine.PadSearch(_sitmNo, entItem.SITMNO)

                _retCode = _dbEngine.FindDatabase(_setlChrgs, accessStr)
                If (_retCode <> DbRoutines.RetCode.Success) Then
                    _retCode = _dbEngine.AddRecordStart(_setlChrgs)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_setlChrgs)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            success = True
                        End If
                    End If
                Else
                    If _dbEngine.LockTheRecord(_setlChrgs) Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.UnlockTheRecord(_setlChrgs)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            success = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (_setlChrgs <> Nothing) Then CloseDatabase()
        End Try
        Return success
    End Function

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Opens the table and resolves its field pointers. On failure the handle is zero and the
    ''' pointers keep their earlier values. Every caller checks this result before touching fields.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _setlChrgs = _dbEngine.OpenDatabase(_dataPath + "SETLCHRGS.DBF")
        If (_setlChrgs = Nothing) Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Resetting the handle to zero lets the later Finally checks skip a second close.
    ''' </summary>
    Private Sub CloseDatabase()
        If (_setlChrgs <> Nothing) Then _dbEngine.CloseDatabase(_setlChrgs)
        _setlChrgs = Nothing
    End Sub

#End Region

End Class
