' Reads and writes property records in PROPERTY.DBF through a shared DbRoutines engine. Each
' public call opens the table, resolves column pointers by name, seeks rows through the PFILENO or
' PROPIDENT tag, copies between the current row and an EDMX.PROPERTY, and closes the table in a
' Finally block, so no handle stays open between calls. Lookups by file number return either every
' match or the Nth match, while lookups by identifier take the first match. UpdateRecord inserts
' when no row has the identifier and otherwise overwrites under a record lock, assigning a new
' identifier when the incoming one is zero or less.
Imports System.Windows.Forms


Public Class PropertyDAL

    ''' <summary>
    ''' Engine supplied by the caller; every open, seek, read and write goes through it, so the only
    ''' handle this class keeps is _property.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from the engine, where 0 means closed. OpenDatabase reuses a nonzero handle,
    ''' CloseDatabase sets it back to 0, and the Finally blocks test it before closing.
    ''' </summary>
    Private _property As Integer = 0
    ''' <summary>
    ''' Folder prefix joined directly to the file name in OpenDatabase, so it must already end with
    ''' a path separator.
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Result of the last engine seek, add or unlock, compared with DbRoutines.RetCode.Success to
    ''' decide whether to continue.
    ''' </summary>
    Private _retCode As Short = 0

    'Database Field Pointers...
    Private _pFileNo As Integer = 0
    ''' <summary>
    ''' Pointers are looked up by column name on every open and hold only for the handle they came
    ''' from; Get_Field_Values and Set_Field_Values use them against the current row.
    ''' </summary>
    Private _propIdent As Integer = 0
    Private _propStreet As Integer = 0
    Private _propCity As Integer = 0
    Private _propState As Integer = 0
    Private _propZip As Integer = 0
    Private _propCounty As Integer = 0
    Private _propTwnshp As Integer = 0
    Private _taxCatNm As Integer = 0
    Private _bookNo As Integer = 0
    Private _pageNo As Integer = 0
    Private _lotNo As Integer = 0
    Private _blockNo As Integer = 0
    Private _unitNo As Integer = 0
    Private _weekNo As Integer = 0
    Private _section As Integer = 0
    Private _landLot As Integer = 0
    Private _district As Integer = 0
    Private _subdCondo As Integer = 0
    Private _shortLegal As Integer = 0
    Private _propTaxYr As Integer = 0
    Private _ctyTaxBase As Integer = 0
    Private _parcelId As Integer = 0
    Private _asesLand As Integer = 0
    Private _asesImprov As Integer = 0
    Private _asesOther As Integer = 0
    Private _asesTotal As Integer = 0
    Private _asesTaxes As Integer = 0
    Private _asesInfo As Integer = 0
    Private _propType As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)

        _dataPath = dataPath
        _dbEngine = dbEngine

    End Sub
    ''' <summary>
    ''' PROPIDENT of -1 marks a record not yet stored. UpdateRecord treats any identifier of zero or
    ''' less as new, so saving this default produces a freshly numbered row. Assessment amounts
    ''' start at 0 and every text field starts empty.
    ''' </summary>
    Public Function Initialize_Field_Values() As EDMX.PROPERTY

        Return New EDMX.PROPERTY With {
            .PROPIDENT = -1,
            .PROPSTREET = String.Empty,
            .PROPCITY = String.Empty,
            .PROPSTATE = String.Empty,
            .PROPZIP = String.Empty,
            .PROPCOUNTY = String.Empty,
            .PROPTWNSHP = String.Empty,
            .TAXCATNM = String.Empty,
            .LANDLOT = String.Empty,
            .DISTRICT = String.Empty,
            .SECTION = String.Empty,
            .BOOKNO = String.Empty,
            .PAGENO = String.Empty,
            .LOTNO = String.Empty,
            .BLOCKNO = String.Empty,
            .UNITNO = String.Empty,
            .WEEKNO = String.Empty,
            .SUBDCONDO = String.Empty,
            .SHORTLEGAL = String.Empty,
            .PROPTAXYR = String.Empty,
            .CTYTAXBASE = String.Empty,
            .PARCELID = String.Empty,
            .ASESLAND = 0,
            .ASESIMPROV = 0,
            .ASESOTHER = 0,
            .ASESTOTAL = 0,
            .ASESTAXES = String.Empty,
            .ASESINFO = String.Empty,
            .PROPTYPE = String.Empty
        }

    End Function
    ''' <summary>
    ''' Must run after the table is open, because each pointer is resolved against _property;
    ''' OpenDatabase calls it on every open. Any exception from the engine is rethrown to the public
    ''' method, whose Finally still closes the table.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try

            _pFileNo = _dbEngine.GetFieldPointer(_property, "PFILENO")
            _propIdent = _dbEngine.GetFieldPointer(_property, "PROPIDENT")
            _propStreet = _dbEngine.GetFieldPointer(_property, "PROPSTREET")
            _propCity = _dbEngine.GetFieldPointer(_property, "PROPCITY")
            _propState = _dbEngine.GetFieldPointer(_property, "PROPSTATE")
            _propZip = _dbEngine.GetFieldPointer(_property, "PROPZIP")
            _propCounty = _dbEngine.GetFieldPointer(_property, "PROPCOUNTY")
            _propTwnshp = _dbEngine.GetFieldPointer(_property, "PROPTWNSHP")
            _taxCatNm = _dbEngine.GetFieldPointer(_property, "TAXCATNM")
            _landLot = _dbEngine.GetFieldPointer(_property, "LANDLOT")
            _district = _dbEngine.GetFieldPointer(_property, "DISTRICT")
            _section = _dbEngine.GetFieldPointer(_property, "SECTION")
            _bookNo = _dbEngine.GetFieldPointer(_property, "BOOKNO")
            _pageNo = _dbEngine.GetFieldPointer(_property, "PAGENO")
            _lotNo = _dbEngine.GetFieldPointer(_property, "LOTNO")
            _blockNo = _dbEngine.GetFieldPointer(_property, "BLOCKNO")
            _unitNo = _dbEngine.GetFieldPointer(_property, "UNITNO")
            _weekNo = _dbEngine.GetFieldPointer(_property, "WEEKNO")
            _subdCondo = _dbEngine.GetFieldPointer(_property, "SUBDCONDO")
            _shortLegal = _dbEngine.GetFieldPointer(_property, "SHORTLEGAL")
            _propTaxYr = _dbEngine.GetFieldPointer(_property, "PROPTAXYR")
            _ctyTaxBase = _dbEngine.GetFieldPointer(_property, "CTYTAXBASE")
            _parcelId = _dbEngine.GetFieldPointer(_property, "PARCELID")
            _asesLand = _dbEngine.GetFieldPointer(_property, "ASESLAND")
            _asesImprov = _dbEngine.GetFieldPointer(_property, "ASESIMPROV")
            _asesOther = _dbEngine.GetFieldPointer(_property, "ASESOTHER")
            _asesTotal = _dbEngine.GetFieldPointer(_property, "ASESTOTAL")
            _asesTaxes = _dbEngine.GetFieldPointer(_property, "ASESTAXES")
            _asesInfo = _dbEngine.GetFieldPointer(_property, "ASESINFO")
            _propType = _dbEngine.GetFieldPointer(_property, "PROPTYPE")

        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Copies the row the engine is currently positioned on, so callers run it only after a
    ''' successful FindDatabase or FindDatabaseNext. It starts from the defaults, so if a read fails
    ''' partway, a message box shows the error and the fields not yet read keep their default
    ''' values; the caller does not receive the exception.
    ''' </summary>
    Private Function Get_Field_Values() As EDMX.PROPERTY

        Dim results As EDMX.PROPERTY = Initialize_Field_Values()

        Try

            results.PROPIDENT = _dbEngine.GetFieldValue_Integer(_propIdent)
            results.PROPSTREET = _dbEngine.GetFieldValue_String(_propStreet)
            results.PROPCITY = _dbEngine.GetFieldValue_String(_propCity)
            results.PROPSTATE = _dbEngine.GetFieldValue_String(_propState)
            results.PROPZIP = _dbEngine.GetFieldValue_String(_propZip)
            results.PROPCOUNTY = _dbEngine.GetFieldValue_String(_propCounty)
            results.PROPTWNSHP = _dbEngine.GetFieldValue_String(_propTwnshp)
            results.TAXCATNM = _dbEngine.GetFieldValue_String(_taxCatNm)
            results.LANDLOT = _dbEngine.GetFieldValue_String(_landLot)
            results.DISTRICT = _dbEngine.GetFieldValue_String(_district)
            results.SECTION = _dbEngine.GetFieldValue_String(_section)
            results.BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
            results.PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
            results.LOTNO = _dbEngine.GetFieldValue_String(_lotNo)
            results.BLOCKNO = _dbEngine.GetFieldValue_String(_blockNo)
            results.UNITNO = _dbEngine.GetFieldValue_String(_unitNo)
            results.WEEKNO = _dbEngine.GetFieldValue_String(_weekNo)
            results.SUBDCONDO = _dbEngine.GetFieldValue_String(_subdCondo)
            ' SHORTLEGAL, ASESTAXES and ASESINFO go through the memo accessor and the four
            ' assessment amounts are read as doubles; Set_Field_Values writes them back with the
            ' same types.
            results.SHORTLEGAL = _dbEngine.GetFieldValue_Memo(_shortLegal)
            results.PROPTAXYR = _dbEngine.GetFieldValue_String(_propTaxYr)
            results.CTYTAXBASE = _dbEngine.GetFieldValue_String(_ctyTaxBase)
            results.PARCELID = _dbEngine.GetFieldValue_String(_parcelId)
            results.ASESLAND = _dbEngine.GetFieldValue_Double(_asesLand)
            results.ASESIMPROV = _dbEngine.GetFieldValue_Double(_asesImprov)
            results.ASESOTHER = _dbEngine.GetFieldValue_Double(_asesOther)
            results.ASESTOTAL = _dbEngine.GetFieldValue_Double(_asesTotal)
            results.ASESTAXES = _dbEngine.GetFieldValue_Memo(_asesTaxes)
            results.ASESINFO = _dbEngine.GetFieldValue_Memo(_asesInfo)
            results.PROPTYPE = _dbEngine.GetFieldValue_String(_propType)

        Catch ex As Exception
            ' If(ex.InnerException, ex) shows the wrapped cause when there is one, otherwise the
            ' exception itself.
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try

        Return results

    End Function
    ''' <summary>
    ''' Writes into the record that the caller has started or locked. An error is thrown back to the
    ''' caller, so the add or unlock is not finished.
    ''' </summary>
    Private Sub Set_Field_Values(entProperty As EDMX.PROPERTY, fileNo As String)

        Try

            With entProperty

                ' The file number is trimmed and uppercased before storage, so ' ab12 ' is stored
                ' as 'AB12'. The GetRecord overloads uppercase their key to match this stored
                ' case.
                _dbEngine.SetFieldValue(_pFileNo, fileNo.Trim.ToUpper)
                _dbEngine.SetFieldValue(_propIdent, DbRoutines.ConvertToInteger(.PROPIDENT))
                _dbEngine.SetFieldValue(_propStreet, .PROPSTREET)
                _dbEngine.SetFieldValue(_propCity, .PROPCITY)
                _dbEngine.SetFieldValue(_propState, .PROPSTATE)
                _dbEngine.SetFieldValue(_propZip, .PROPZIP)
                _dbEngine.SetFieldValue(_propCounty, .PROPCOUNTY)
                _dbEngine.SetFieldValue(_propTwnshp, .PROPTWNSHP)
                _dbEngine.SetFieldValue(_taxCatNm, .TAXCATNM)
                _dbEngine.SetFieldValue(_landLot, .LANDLOT)
                _dbEngine.SetFieldValue(_district, .DISTRICT)
                _dbEngine.SetFieldValue(_section, .SECTION)
                _dbEngine.SetFieldValue(_bookNo, .BOOKNO)
                _dbEngine.SetFieldValue(_pageNo, .PAGENO)
                _dbEngine.SetFieldValue(_lotNo, .LOTNO)
                _dbEngine.SetFieldValue(_blockNo, .BLOCKNO)
                _dbEngine.SetFieldValue(_unitNo, .UNITNO)
                _dbEngine.SetFieldValue(_weekNo, .WEEKNO)
                _dbEngine.SetFieldValue(_subdCondo, .SUBDCONDO)
                _dbEngine.SetFieldValue(_shortLegal, .SHORTLEGAL, FieldType.Memo)
                _dbEngine.SetFieldValue(_propTaxYr, .PROPTAXYR)
                _dbEngine.SetFieldValue(_ctyTaxBase, .CTYTAXBASE)
                _dbEngine.SetFieldValue(_parcelId, .PARCELID)
                ' Each amount is normalized through DbRoutines.ConvertToDecimal and passed to the
                ' engine as a Double, the same type Get_Field_Values reads back.
                _dbEngine.SetFieldValue(_asesLand, CDbl(DbRoutines.ConvertToDecimal(.ASESLAND)))
                _dbEngine.SetFieldValue(_asesImprov, CDbl(DbRoutines.ConvertToDecimal(.ASESIMPROV)))
                _dbEngine.SetFieldValue(_asesOther, CDbl(DbRoutines.ConvertToDecimal(.ASESOTHER)))
                _dbEngine.SetFieldValue(_asesTotal, CDbl(DbRoutines.ConvertToDecimal(.ASESTOTAL)))
                _dbEngine.SetFieldValue(_asesTaxes, .ASESTAXES, FieldType.Memo)
                _dbEngine.SetFieldValue(_asesInfo, .ASESINFO, FieldType.Memo)
                _dbEngine.SetFieldValue(_propType, .PROPTYPE)

            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Returns every row whose PFILENO matches fileNo, in the order FindDatabaseNext yields them.
    ''' An empty list means either no match or that the table could not be opened.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As List(Of EDMX.PROPERTY)

        Dim results As New List(Of EDMX.PROPERTY)
        Dim tmpResult As EDMX.PROPERTY

        Try

            If OpenDatabase() Then

                fileNo = fileNo.ToUpper

                ' The tag is selected before the seek so it runs on file numbers. PadSearch builds
                ' the key from the PFILENO field pointer, so it depends on Set_Field_Pointers
                ' having run inside OpenDatabase.
                _dbEngine.SelectTag(_property, "PFILENO")

                Dim searchString As String = _dbEngine.PadSearch(_pFileNo, fileNo)

                _retCode = _dbEngine.FindDatabase(_property, searchString)

                While _retCode = DbRoutines.RetCode.Success

                    tmpResult = Get_Field_Values()

                    If tmpResult IsNot Nothing Then

                        results.Add(tmpResult)

                    End If

                    ' Advances to the next row matching the same key; the loop ends at the first
                    ' non-success code.
                    _retCode = _dbEngine.FindDatabaseNext(_property, searchString)

                End While

            End If

        Catch ex As Exception
            Throw
        Finally
            ' Closes only when a handle exists, so a failed open is not closed a second time.
            If _property <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return results

    End Function
    ''' <summary>
    ''' Returns the propNo-th row among rows with this file number, counting from 1. With three
    ''' matches and propNo = 2, the second match is read and the loop exits. With propNo = 4, or any
    ''' value of 0 or less, no position matches and Nothing is returned.
    ''' </summary>
    Public Function GetRecord(fileNo As String, propNo As Integer, Optional hideMessage As Boolean = False) As EDMX.PROPERTY

        Dim results As EDMX.PROPERTY = Nothing
        Dim _found As Boolean = False

        Try

            If OpenDatabase() Then

                fileNo = fileNo.ToUpper

                _dbEngine.SelectTag(_property, "PFILENO")

                Dim searchString As String = _dbEngine.PadSearch(_pFileNo, fileNo)
                Dim propCount As Integer = 0

                _retCode = _dbEngine.FindDatabase(_property, searchString)

                While _retCode = DbRoutines.RetCode.Success

                    propCount += 1

                    If propCount = propNo Then

                        results = Get_Field_Values()
                        _found = True
                        Exit While

                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_property, searchString)

                End While

                ' The message appears only when the table opened but no position matched;
                ' hideMessage lets callers skip it and test for Nothing instead. The caption is
                ' the active form's title, or none when no form is active.
                If Not _found AndAlso hideMessage = False Then
                    MsgBox("No property record was found for file " & Trim(fileNo) & ".", MsgBoxStyle.Critical, Form.ActiveForm?.Text)
                End If


            End If

        Catch ex As Exception
            Throw
        Finally
            If _property <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return results

    End Function
    ''' <summary>
    ''' Seeks by PROPIDENT and reads only the first matching row. Nothing means either no match or
    ''' that the table did not open.
    ''' </summary>
    Public Function GetRecord(propId As Integer) As EDMX.PROPERTY

        Dim results As EDMX.PROPERTY = Nothing

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_property, "PROPIDENT")

                Dim searchString As String = _dbEngine.PadSearch(_propIdent, propId)

                _retCode = _dbEngine.FindDatabase(_property, searchString)

                If _retCode = DbRoutines.RetCode.Success Then

                    results = Get_Field_Values()

                End If

            End If

        Catch ex As Exception
            Throw
        Finally
            If _property <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return results

    End Function
    ''' <summary>
    ''' Returns the engine's delete result for the first row with this PROPIDENT. It returns False
    ''' when no row is found or the table did not open.
    ''' </summary>
    Public Function DeleteRecord(propId As Integer) As Boolean

        Dim results As Boolean = False

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_property, "PROPIDENT")

                Dim searchString As String = _dbEngine.PadSearch(_propIdent, propId)

                _retCode = _dbEngine.FindDatabase(_property, searchString)

                If _retCode = DbRoutines.RetCode.Success Then

                    results = _dbEngine.DeleteRecord(_property)

                End If

            End If

        Catch ex As Exception
            Throw
        Finally
            If _property <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return results

    End Function
    ''' <summary>
    ''' Inserts or updates a row keyed on PROPIDENT, returning True only when the add or the unlock
    ''' reports success.
    ''' </summary>
    Public Function UpdateRecord(entItem As EDMX.PROPERTY, fileNo As String) As Boolean

        Dim results As Boolean = False

        Try

            fileNo = fileNo.ToUpper

            If OpenDatabase() Then

                If entItem.PROPIDENT <= 0 Then

                    ' The new identifier is one more than the value GetLastTagValue returns for
                    ' the PROPIDENT tag, so a last value of 41 gives 42. Val reads the leading
                    ' number from that text, and the result is stored in entItem before the
                    ' search.
                    entItem.PROPIDENT = CInt(Val(_dbEngine.GetLastTagValue(_property, "PROPIDENT")) + 1)

                End If

                _dbEngine.SelectTag(_property, "PROPIDENT")
                _retCode = _dbEngine.FindDatabase(_property, entItem.PROPIDENT)

                ' When no row has this identifier, a new row is started, filled and finished.
                ' Set_Field_Values must sit between AddRecordStart and AddRecordFinish.
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_property)

                    If _retCode = DbRoutines.RetCode.Success Then

                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_property)

                        If _retCode = DbRoutines.RetCode.Success Then

                            results = True

                        End If

                    End If

                Else

                    ' For an existing row, the found record is locked, overwritten in place and
                    ' unlocked. If the lock fails, nothing is written and False is returned.
                    If _dbEngine.LockTheRecord(_property) Then

                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.UnlockTheRecord(_property)

                        If _retCode = DbRoutines.RetCode.Success Then

                            results = True

                        End If
                    End If

                End If

            End If

        Catch ex As Exception
            Throw
        Finally
            If _property <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return results

    End Function
    ''' <summary>
    ''' Opens PROPERTY.DBF only when no handle is held, but re-resolves the field pointers on every
    ''' call. Returns False when the engine gives back 0.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        If _property = 0 Then
            _property = _dbEngine.OpenDatabase(_dataPath & "PROPERTY.DBF")
            If _property = 0 Then
                Return False
            End If
        End If

        Set_Field_Pointers()
        Return True

    End Function
    ''' <summary>
    ''' Sets the handle to 0 even when nothing was open, so the next OpenDatabase opens the file
    ''' afresh.
    ''' </summary>
    Private Sub CloseDatabase()

        If _property <> 0 Then
            _dbEngine.CloseDatabase(_property)
        End If
        _property = 0

    End Sub
End Class
