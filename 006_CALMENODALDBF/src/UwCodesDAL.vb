' Reads and writes the underwriter code table in UWCODES.DBF through a DbRoutines engine supplied
' by the caller. Each lookup or change method follows the same path: open the file, select an
' index tag, position with a padded search key or a top-to-bottom walk, copy fields between the
' current record and a UWCodes object, then close the file in its Finally block. The file handle
' and the cached field pointers are instance state that is valid only between OpenDatabase and
' CloseDatabase, so the field helpers may only run in between. NextNumberSequence isolates the
' last digit run of a policy number string and is used here to count the configured policy number
' ranges.
Imports CALMENO.DAL.EDMX.Models

Public Class UwCodesDAL

#Region " Class Level Variables "

    Private _dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Handle returned by the engine for UWCODES.DBF. Zero means the file is not open, and every
    ''' Finally block tests it before closing.
    ''' </summary>
    Private _uwCodes As Integer = 0
    ''' <summary>
    ''' Joined directly in front of "UWCODES.DBF" with nothing in between, so a folder path needs
    ''' its trailing separator.
    ''' </summary>
    Private _dataPath As String = String.Empty

    ''' <summary>
    ''' Status of the most recent engine call, compared against DbRoutines.RetCode.Success after
    ''' each step.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Per-column field pointers obtained from the engine for the current handle.
    ''' Set_Field_Pointers fetches them again on every open, so values left over from an earlier
    ''' open are never used.
    ''' </summary>
    Private _muwCode As Integer = 0
    Private _uwName As Integer = 0
    Private _uwStret1 As Integer = 0
    Private _uwStret2 As Integer = 0
    Private _uwCity As Integer = 0
    Private _uwState As Integer = 0
    Private _uwZip As Integer = 0
    Private _uwPhone As Integer = 0
    Private _uwPhone2 As Integer = 0
    Private _uwFax As Integer = 0
    Private _uwAgntCode As Integer = 0
    Private _uwDocsPath As Integer = 0
    Private _uwAutoCNum As Integer = 0
    Private _uwCNumSeed As Integer = 0
    Private _chkLPolNos As Integer = 0
    Private _lPolNosF1 As Integer = 0
    Private _lPolNosT1 As Integer = 0
    Private _lPolNosF2 As Integer = 0
    Private _lPolNosT2 As Integer = 0
    Private _lPolNosF3 As Integer = 0
    Private _lPolNosT3 As Integer = 0
    Private _chkOPolNos As Integer = 0
    Private _oPolNosF1 As Integer = 0
    Private _oPolNosT1 As Integer = 0
    Private _oPolNosF2 As Integer = 0
    Private _oPolNosT2 As Integer = 0
    Private _oPolNosF3 As Integer = 0
    Private _oPolNosT3 As Integer = 0
    Private _batchIds As Integer = 0
    Private _uwStUse As Integer = 0
    Private _uwArea As Integer = 0
    Private _polRemit As Integer = 0
    Private _endRemit As Integer = 0
    Private _remitPayee As Integer = 0
    Private _emailAddr As Integer = 0
    Private _remitOpt As Integer = 0
    Private _simoChrg As Integer = 0
    Private _splitRates As Integer = 0

#End Region

#Region " Initialize Class "

    ''' <summary>
    ''' Stores the path and engine for later opens. The engine's codebase is initialized only when
    ''' its Cb is still 0; an engine that has already been initialized is used as it is.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)

        _dataPath = dataPath
        _dbEngine = dbEngine

        If _dbEngine.Cb = 0 Then
            _dbEngine.InitializeCodebase(dataPath)
        End If

    End Sub

#End Region

#Region " Helper Methods "

    ''' <summary>
    ''' Builds a UWCodes with every mapped column set to an empty string or 0. Readers start from
    ''' this, so any column they do not read is blank rather than Nothing.
    ''' </summary>
    Private Function Initialize_Field_Values() As UWCodes

        Dim uwCodesItem As New UWCodes

        With uwCodesItem

            .BATCHIDS = String.Empty
            .CHKLPOLNOS = String.Empty
            .CHKOPOLNOS = String.Empty
            .EMAILADDR = String.Empty
            .ENDREMIT = 0
            .LPOLNOSF1 = String.Empty
            .LPOLNOSF2 = String.Empty
            .LPOLNOSF3 = String.Empty
            .LPOLNOST1 = String.Empty
            .LPOLNOST2 = String.Empty
            .LPOLNOST3 = String.Empty
            .MUWCODE = String.Empty
            .OPOLNOSF1 = String.Empty
            .OPOLNOSF2 = String.Empty
            .OPOLNOSF3 = String.Empty
            .OPOLNOST1 = String.Empty
            .OPOLNOST2 = String.Empty
            .OPOLNOST3 = String.Empty
            .POLREMIT = 0
            .REMITOPT = 0
            .REMITPAYEE = String.Empty
            .SIMOCHRG = 0
            .UWAGNTCODE = String.Empty
            .UWAREA = String.Empty
            .UWAUTOCNUM = String.Empty
            .UWCITY = String.Empty
            .UWCNUMSEED = String.Empty
            .UWDOCSPATH = String.Empty
            .UWFAX = String.Empty
            .UWNAME = String.Empty
            .UWPHONE = String.Empty
            .UWPHONE2 = String.Empty
            .UWSTATE = String.Empty
            .UWSTRET1 = String.Empty
            .UWSTRET2 = String.Empty
            .UWSTUSE = String.Empty
            .UWZIP = String.Empty

        End With

        Return uwCodesItem

    End Function

    ''' <summary>
    ''' Resolves each column name to a pointer on the current _uwCodes handle. It must run after
    ''' OpenDatabase has produced a nonzero handle, and OpenDatabase calls it for that reason. Any
    ''' exception is rethrown unchanged.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try

            _batchIds = _dbEngine.GetFieldPointer(_uwCodes, "BATCHIDS")
            _chkLPolNos = _dbEngine.GetFieldPointer(_uwCodes, "CHKLPOLNOS")
            _chkOPolNos = _dbEngine.GetFieldPointer(_uwCodes, "CHKOPOLNOS")
            _emailAddr = _dbEngine.GetFieldPointer(_uwCodes, "EMAILADDR")
            _endRemit = _dbEngine.GetFieldPointer(_uwCodes, "ENDREMIT")
            _lPolNosF1 = _dbEngine.GetFieldPointer(_uwCodes, "LPOLNOSF1")
            _lPolNosF2 = _dbEngine.GetFieldPointer(_uwCodes, "LPOLNOSF2")
            _lPolNosF3 = _dbEngine.GetFieldPointer(_uwCodes, "LPOLNOSF3")
            _lPolNosT1 = _dbEngine.GetFieldPointer(_uwCodes, "LPOLNOST1")
            _lPolNosT2 = _dbEngine.GetFieldPointer(_uwCodes, "LPOLNOST2")
            _lPolNosT3 = _dbEngine.GetFieldPointer(_uwCodes, "LPOLNOST3")
            _muwCode = _dbEngine.GetFieldPointer(_uwCodes, "MUWCODE")
            _oPolNosF1 = _dbEngine.GetFieldPointer(_uwCodes, "OPOLNOSF1")
            _oPolNosF2 = _dbEngine.GetFieldPointer(_uwCodes, "OPOLNOSF2")
            _oPolNosF3 = _dbEngine.GetFieldPointer(_uwCodes, "OPOLNOSF3")
            _oPolNosT1 = _dbEngine.GetFieldPointer(_uwCodes, "OPOLNOST1")
            _oPolNosT2 = _dbEngine.GetFieldPointer(_uwCodes, "OPOLNOST2")
            _oPolNosT3 = _dbEngine.GetFieldPointer(_uwCodes, "OPOLNOST3")
            _polRemit = _dbEngine.GetFieldPointer(_uwCodes, "POLREMIT")
            _remitOpt = _dbEngine.GetFieldPointer(_uwCodes, "REMITOPT")
            _remitPayee = _dbEngine.GetFieldPointer(_uwCodes, "REMITPAYEE")
            _simoChrg = _dbEngine.GetFieldPointer(_uwCodes, "SIMOCHRG")
            _uwAgntCode = _dbEngine.GetFieldPointer(_uwCodes, "UWAGNTCODE")
            _uwArea = _dbEngine.GetFieldPointer(_uwCodes, "UWAREA")
            _uwAutoCNum = _dbEngine.GetFieldPointer(_uwCodes, "UWAUTOCNUM")
            _uwCity = _dbEngine.GetFieldPointer(_uwCodes, "UWCITY")
            _uwCNumSeed = _dbEngine.GetFieldPointer(_uwCodes, "UWCNUMSEED")
            _uwDocsPath = _dbEngine.GetFieldPointer(_uwCodes, "UWDOCSPATH")
            _uwFax = _dbEngine.GetFieldPointer(_uwCodes, "UWFAX")
            _uwName = _dbEngine.GetFieldPointer(_uwCodes, "UWNAME")
            _uwPhone = _dbEngine.GetFieldPointer(_uwCodes, "UWPHONE")
            _uwPhone2 = _dbEngine.GetFieldPointer(_uwCodes, "UWPHONE2")
            _uwState = _dbEngine.GetFieldPointer(_uwCodes, "UWSTATE")
            _uwStret1 = _dbEngine.GetFieldPointer(_uwCodes, "UWSTRET1")
            _uwStret2 = _dbEngine.GetFieldPointer(_uwCodes, "UWSTRET2")
            _uwStUse = _dbEngine.GetFieldPointer(_uwCodes, "UWSTUSE")
            _uwZip = _dbEngine.GetFieldPointer(_uwCodes, "UWZIP")
            _splitRates = _dbEngine.GetFieldPointer(_uwCodes, "SPLITRATES")

        Catch ex As Exception

            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Reads only MUWCODE and UWNAME from the current record. Every other property keeps its blank
    ''' default from Initialize_Field_Values.
    ''' </summary>
    Private Function Get_Field_ValuesPartial() As UWCodes

        Dim uwCodeItem As UWCodes = Initialize_Field_Values()

        Try

            With uwCodeItem

                .MUWCODE = _dbEngine.GetFieldValue_String(_muwCode)
                .UWNAME = _dbEngine.GetFieldValue_String(_uwName)

            End With

        Catch ex As Exception

            Throw

        End Try

        Return uwCodeItem

    End Function

    ''' <summary>
    ''' Copies every column of the current record into a new UWCodes. It then builds the four
    ''' From/Thru lists and counts how many loan and owner "from" numbers contain a number greater
    ''' than zero.
    ''' </summary>
    Private Function Get_Field_Values() As UWCodes

        Dim uwCodeItem As UWCodes = Initialize_Field_Values()

        Dim i As Integer = 0

        Dim workString As String = String.Empty
        Dim firstString As String = String.Empty
        Dim firstInt As Integer = 0
        Dim lastInt As Integer = 0

        Try

            With uwCodeItem

                .BATCHIDS = _dbEngine.GetFieldValue_String(_batchIds)
                .CHKLPOLNOS = _dbEngine.GetFieldValue_String(_chkLPolNos)
                .CHKOPOLNOS = _dbEngine.GetFieldValue_String(_chkOPolNos)
                .EMAILADDR = _dbEngine.GetFieldValue_String(_emailAddr)
                .ENDREMIT = _dbEngine.GetFieldValue_Double(_endRemit)
                .LPOLNOSF1 = _dbEngine.GetFieldValue_String(_lPolNosF1)
                .LPOLNOSF2 = _dbEngine.GetFieldValue_String(_lPolNosF2)
                .LPOLNOSF3 = _dbEngine.GetFieldValue_String(_lPolNosF3)
                .LPOLNOST1 = _dbEngine.GetFieldValue_String(_lPolNosT1)
                .LPOLNOST2 = _dbEngine.GetFieldValue_String(_lPolNosT2)
                .LPOLNOST3 = _dbEngine.GetFieldValue_String(_lPolNosT3)
                .OPOLNOSF1 = _dbEngine.GetFieldValue_String(_oPolNosF1)
                .OPOLNOSF2 = _dbEngine.GetFieldValue_String(_oPolNosF2)
                .OPOLNOSF3 = _dbEngine.GetFieldValue_String(_oPolNosF3)
                .OPOLNOST1 = _dbEngine.GetFieldValue_String(_oPolNosT1)
                .OPOLNOST2 = _dbEngine.GetFieldValue_String(_oPolNosT2)
                .OPOLNOST3 = _dbEngine.GetFieldValue_String(_oPolNosT3)
                .MUWCODE = _dbEngine.GetFieldValue_String(_muwCode)
                .POLREMIT = _dbEngine.GetFieldValue_Double(_polRemit)
                .REMITOPT = _dbEngine.GetFieldValue_Integer(_remitOpt)
                .REMITPAYEE = _dbEngine.GetFieldValue_String(_remitPayee)
                .SIMOCHRG = _dbEngine.GetFieldValue_Double(_simoChrg)
                .UWAGNTCODE = _dbEngine.GetFieldValue_String(_uwAgntCode)
                .UWAREA = _dbEngine.GetFieldValue_String(_uwArea)
                .UWAUTOCNUM = _dbEngine.GetFieldValue_String(_uwAutoCNum)
                .UWCITY = _dbEngine.GetFieldValue_String(_uwCity)
                .UWCNUMSEED = _dbEngine.GetFieldValue_String(_uwCNumSeed)
                .UWDOCSPATH = _dbEngine.GetFieldValue_String(_uwDocsPath)
                .UWFAX = _dbEngine.GetFieldValue_String(_uwFax)
                .UWNAME = _dbEngine.GetFieldValue_String(_uwName)
                .UWPHONE = _dbEngine.GetFieldValue_String(_uwPhone)
                .UWPHONE2 = _dbEngine.GetFieldValue_String(_uwPhone2)
                .UWSTATE = _dbEngine.GetFieldValue_String(_uwState)
                .UWSTRET1 = _dbEngine.GetFieldValue_String(_uwStret1)
                .UWSTRET2 = _dbEngine.GetFieldValue_String(_uwStret2)
                .UWSTUSE = _dbEngine.GetFieldValue_String(_uwStUse)
                .UWZIP = _dbEngine.GetFieldValue_String(_uwZip)

                ' List index 0 to 2 corresponds to field suffix 1 to 3. From entry i pairs with
                ' Thru entry i.
                .LoanPolicyFromNumbers = New List(Of String)
                .LoanPolicyFromNumbers.Add(.LPOLNOSF1)
                .LoanPolicyFromNumbers.Add(.LPOLNOSF2)
                .LoanPolicyFromNumbers.Add(.LPOLNOSF3)

                .LoanPolicyThruNumbers = New List(Of String)
                .LoanPolicyThruNumbers.Add(.LPOLNOST1)
                .LoanPolicyThruNumbers.Add(.LPOLNOST2)
                .LoanPolicyThruNumbers.Add(.LPOLNOST3)

                .OwnerPolicyFromNumbers = New List(Of String)
                .OwnerPolicyFromNumbers.Add(.OPOLNOSF1)
                .OwnerPolicyFromNumbers.Add(.OPOLNOSF2)
                .OwnerPolicyFromNumbers.Add(.OPOLNOSF3)

                .OwnerPolicyThruNumbers = New List(Of String)
                .OwnerPolicyThruNumbers.Add(.OPOLNOST1)
                .OwnerPolicyThruNumbers.Add(.OPOLNOST2)
                .OwnerPolicyThruNumbers.Add(.OPOLNOST3)

                _dbEngine.GetFieldValue_String(_splitRates)

                ' Only lastInt, the value of the last digit run, is used. firstString and firstInt
                ' are overwritten on each pass. Example: from values "L1000", "" and "ABC" give
                ' 1000, 0 and 0, so the count is 1.
                .LoanPolicyNumberRanges = 0
                For i = 0 To .LoanPolicyFromNumbers.Count - 1

                    workString = .LoanPolicyFromNumbers(i)

                    ' An empty string makes NextNumberSequence exit early with lastInt reset to 0,
                    ' so blank slots are never counted.
                    NextNumberSequence(firstString, firstInt, workString, lastInt)

                    If lastInt > 0 Then
                        .LoanPolicyNumberRanges = .LoanPolicyNumberRanges + 1
                    End If

                Next

                ' Same counting as the loan ranges, applied to the owner "from" numbers.
                .OwnerPolicyNumberRanges = 0
                For i = 0 To .OwnerPolicyFromNumbers.Count - 1

                    workString = .OwnerPolicyFromNumbers(i)

                    NextNumberSequence(firstString, firstInt, workString, lastInt)

                    If lastInt > 0 Then
                        .OwnerPolicyNumberRanges = .OwnerPolicyNumberRanges + 1
                    End If

                Next

            End With

        Catch ex As Exception

            Throw

        End Try

        Return uwCodeItem

    End Function

    ''' <summary>
    ''' Writes the entity's values into the engine's current record buffer. The caller must first
    ''' start an add or lock a found record. SPLITRATES has a pointer but is not written here.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As UWCodes)

        Try

            _dbEngine.SetFieldValue(_batchIds, entItem.BATCHIDS)
            _dbEngine.SetFieldValue(_chkLPolNos, entItem.CHKLPOLNOS)
            _dbEngine.SetFieldValue(_chkOPolNos, entItem.CHKOPOLNOS)
            _dbEngine.SetFieldValue(_emailAddr, entItem.EMAILADDR)
            ' ENDREMIT, POLREMIT and SIMOCHRG are written as numbers (an empty one as 0) and read
            ' back with GetFieldValue_Double.
            _dbEngine.SetFieldValue(_endRemit, entItem.ENDREMIT)
            _dbEngine.SetFieldValue(_lPolNosF1, entItem.LPOLNOSF1)
            _dbEngine.SetFieldValue(_lPolNosF2, entItem.LPOLNOSF2)
            _dbEngine.SetFieldValue(_lPolNosF3, entItem.LPOLNOSF3)
            _dbEngine.SetFieldValue(_lPolNosT1, entItem.LPOLNOST1)
            _dbEngine.SetFieldValue(_lPolNosT2, entItem.LPOLNOST2)
            _dbEngine.SetFieldValue(_lPolNosT3, entItem.LPOLNOST3)
            _dbEngine.SetFieldValue(_muwCode, entItem.MUWCODE)
            _dbEngine.SetFieldValue(_oPolNosF1, entItem.OPOLNOSF1)
            _dbEngine.SetFieldValue(_oPolNosF2, entItem.OPOLNOSF2)
            _dbEngine.SetFieldValue(_oPolNosF3, entItem.OPOLNOSF3)
            _dbEngine.SetFieldValue(_oPolNosT1, entItem.OPOLNOST1)
            _dbEngine.SetFieldValue(_oPolNosT2, entItem.OPOLNOST2)
            _dbEngine.SetFieldValue(_oPolNosT3, entItem.OPOLNOST3)
            _dbEngine.SetFieldValue(_polRemit, entItem.POLREMIT)
            _dbEngine.SetFieldValue(_remitOpt, entItem.REMITOPT)
            _dbEngine.SetFieldValue(_remitPayee, entItem.REMITPAYEE)
            _dbEngine.SetFieldValue(_simoChrg, entItem.SIMOCHRG)
            _dbEngine.SetFieldValue(_uwAgntCode, entItem.UWAGNTCODE)
            _dbEngine.SetFieldValue(_uwArea, entItem.UWAREA)
            _dbEngine.SetFieldValue(_uwAutoCNum, entItem.UWAUTOCNUM)
            _dbEngine.SetFieldValue(_uwCity, entItem.UWCITY)
            _dbEngine.SetFieldValue(_uwCNumSeed, entItem.UWCNUMSEED)
            _dbEngine.SetFieldValue(_uwDocsPath, entItem.UWDOCSPATH)
            _dbEngine.SetFieldValue(_uwFax, entItem.UWFAX)
            _dbEngine.SetFieldValue(_uwName, entItem.UWNAME)
            _dbEngine.SetFieldValue(_uwPhone, entItem.UWPHONE)
            _dbEngine.SetFieldValue(_uwPhone2, entItem.UWPHONE2)
            _dbEngine.SetFieldValue(_uwState, entItem.UWSTATE)
            _dbEngine.SetFieldValue(_uwStret1, entItem.UWSTRET1)
            _dbEngine.SetFieldValue(_uwStret2, entItem.UWSTRET2)
            _dbEngine.SetFieldValue(_uwStUse, entItem.UWSTUSE)
            _dbEngine.SetFieldValue(_uwZip, entItem.UWZIP)

        Catch ex As Exception
            Throw
        End Try

    End Sub

#End Region

#Region " Interface Methods "

    ''' <summary>
    ''' Appends one record. AddRecordStart opens a new record, Set_Field_Values fills it, and
    ''' AddRecordFinish commits it. The result is False if the open fails or either step does not
    ''' return Success. Exceptions are rethrown after the Finally block closes the file.
    ''' </summary>
    Public Function AddRecord(entItem As UWCodes) As Boolean

        Dim bolAddRecord As Boolean = False

        Try

            If OpenDatabase() Then

                _retCode = _dbEngine.AddRecordStart(_uwCodes)
                If _retCode = DbRoutines.RetCode.Success Then

                    Set_Field_Values(entItem)

                    _retCode = _dbEngine.AddRecordFinish(_uwCodes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        bolAddRecord = True
                    End If

                End If

            End If

        Catch ex As Exception

            Throw

        Finally

            ' CloseDatabase resets the handle to 0, so this check only skips the close when the
            ' open itself failed.
            If _uwCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return bolAddRecord

    End Function

    ''' <summary>
    ''' Deletes every record matching the code, state and area key. The return value is the result
    ''' of the last delete call, so it is False when no record matched.
    ''' </summary>
    Public Function DeleteRecord(uwCode As String, uwState As String, uwArea As String) As Boolean

        Dim bolDeleteRecord As Boolean = False

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_uwCodes, "MUWCODE")

                ' The key is code, then the UWSTUSE-padded state, then the area. GetRecord(code,
                ' state, area) and UpdateRecord build it in the same order, so all three locate
                ' the same records.
                Dim wString As String = _dbEngine.PadSearch(_muwCode, uwCode) + _dbEngine.PadSearch(_uwStUse, uwState) + _dbEngine.PadSearch(_uwArea, uwArea)

                _retCode = _dbEngine.FindDatabase(_uwCodes, wString)
                While _retCode = DbRoutines.RetCode.Success

                    bolDeleteRecord = _dbEngine.DeleteRecord(_uwCodes)

                    ' The search continues with the same key after each deletion until the engine
                    ' no longer reports Success.
                    _retCode = _dbEngine.FindDatabaseNext(_uwCodes, wString)

                End While

            End If

        Catch ex As Exception

            Throw

        Finally

            If _uwCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return bolDeleteRecord

    End Function

    ''' <summary>
    ''' Returns all records in UWNAME tag order, with either only code and name or every field. An
    ''' exception is shown in a message box instead of being thrown, and the records collected so
    ''' far are returned.
    ''' </summary>
    Public Function GetRecord(NameAndUWCodeOnly As Boolean) As List(Of UWCodes)

        Dim records As New List(Of UWCodes)

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_uwCodes, "UWNAME")

                ' Positions on the first record in tag order. Each SkipDatabase then advances one
                ' record until the status is no longer Success, which ends the walk at end of
                ' file.
                _retCode = _dbEngine.TopDatabase(_uwCodes)
                While _retCode = DbRoutines.RetCode.Success

                    Dim uwCodeItem As UWCodes

                    If NameAndUWCodeOnly Then
                        uwCodeItem = Get_Field_ValuesPartial()
                    Else
                        uwCodeItem = Get_Field_Values()
                    End If

                    If uwCodeItem IsNot Nothing Then
                        records.Add(uwCodeItem)
                    End If

                    _retCode = _dbEngine.SkipDatabase(_uwCodes)

                End While

            End If

        Catch ex As Exception
            Dim e = ex
            MsgBox(e.Message.ToString)
        Finally
            If _uwCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return records

    End Function

    ''' <summary>
    ''' Collects every record whose MUWCODE matches. Errors are shown in a message box and leave the
    ''' list as collected so far.
    ''' </summary>
    Public Function GetRecordByCode(uwCode As String) As List(Of UWCodes)

        Dim records As New List(Of UWCodes)

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_uwCodes, "MUWCODE")

                Dim wString As String = _dbEngine.PadSearch(_muwCode, uwCode)
                _retCode = _dbEngine.FindDatabase(_uwCodes, wString)
                While _retCode = DbRoutines.RetCode.Success

                    Dim uwCodeItem As UWCodes = Get_Field_Values()
                    If uwCodeItem IsNot Nothing Then
                        records.Add(uwCodeItem)
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_uwCodes, wString)

                End While

            End If

        Catch ex As Exception
            Dim e = ex
            MsgBox(e.Message.ToString)
        Finally
            If _uwCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return records

    End Function

    ''' <summary>
    ''' Same pattern as GetRecordByCode, but keyed on the UWNAME tag and the padded name.
    ''' </summary>
    Public Function GetRecordByName(uwName As String) As List(Of UWCodes)

        Dim records As New List(Of UWCodes)

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_uwCodes, "UWNAME")

                Dim wString As String = _dbEngine.PadSearch(_uwName, uwName)
                _retCode = _dbEngine.FindDatabase(_uwCodes, wString)
                While _retCode = DbRoutines.RetCode.Success

                    Dim uwCodeItem As UWCodes = Get_Field_Values()
                    If uwCodeItem IsNot Nothing Then
                        records.Add(uwCodeItem)
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_uwCodes, wString)

                End While

            End If

        Catch ex As Exception
            Dim e = ex
            MsgBox(e.Message.ToString)
        Finally
            If _uwCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return records

    End Function

    ''' <summary>
    ''' Searches by code only, then keeps the records whose name also matches.
    ''' </summary>
    Public Function GetRecord(uwCode As String, uwName As String) As List(Of UWCodes)

        Dim records As New List(Of UWCodes)

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_uwCodes, "MUWCODE")

                Dim wString As String = _dbEngine.PadSearch(_muwCode, uwCode)
                Dim nameString As String = _dbEngine.PadSearch(_uwName, uwName)
                _retCode = _dbEngine.FindDatabase(_uwCodes, wString)
                While _retCode = DbRoutines.RetCode.Success

                    Dim uwCodeItem As UWCodes = Get_Field_Values()
                    ' Both names pass through PadSearch for the same field, so the stored and
                    ' requested names are compared in the same padded form.
                    If uwCodeItem IsNot Nothing AndAlso _dbEngine.PadSearch(_uwName, uwCodeItem.UWNAME) = nameString Then
                        records.Add(uwCodeItem)
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_uwCodes, wString)

                End While

            End If

        Catch ex As Exception
            Dim e = ex
            MsgBox(e.Message.ToString)
        Finally
            If _uwCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return records

    End Function

    ''' <summary>
    ''' Returns only the first record matching the full code, state and area key. The result is
    ''' Nothing when there is no match, when the open fails, or after an error that was shown in a
    ''' message box.
    ''' </summary>
    Public Function GetRecord(uwCode As String, uwState As String, uwArea As String) As UWCodes

        Dim result As UWCodes = Nothing

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_uwCodes, "MUWCODE")

                Dim wString As String = _dbEngine.PadSearch(_muwCode, uwCode) + _dbEngine.PadSearch(_uwStUse, uwState) + _dbEngine.PadSearch(_uwArea, uwArea)

                _retCode = _dbEngine.FindDatabase(_uwCodes, wString)
                If _retCode = DbRoutines.RetCode.Success Then
                    result = Get_Field_Values()
                End If

            End If

        Catch ex As Exception
            Dim e = ex
            MsgBox(e.Message.ToString)
        Finally
            If _uwCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return result

    End Function

    ''' <summary>
    ''' Lists the UWAREA value of each record found for a code and state.
    ''' </summary>
    Public Function GetUWAreas(uwCode As String, uwState As String) As List(Of String)

        Dim result As New List(Of String)

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_uwCodes, "MUWCODE")

                ' The key omits the area part. Every record the engine returns for this shorter
                ' key contributes its area, in index order.
                Dim wString As String = _dbEngine.PadSearch(_muwCode, uwCode) + _dbEngine.PadSearch(_uwStUse, uwState)

                _retCode = _dbEngine.FindDatabase(_uwCodes, wString)
                While _retCode = DbRoutines.RetCode.Success

                    Dim item As UWCodes = Get_Field_Values()
                    If item IsNot Nothing Then
                        result.Add(item.UWAREA)
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_uwCodes, wString)

                End While

            End If

        Catch ex As Exception
            Dim e = ex
            MsgBox(e.Message.ToString)
        Finally
            If _uwCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return result

    End Function

    ''' <summary>
    ''' Works as an upsert keyed on code, state and area. A missing record is appended the same way
    ''' AddRecord does it. An existing record is locked, overwritten and unlocked, and success
    ''' depends on the unlock returning Success.
    ''' </summary>
    Public Function UpdateRecord(entItem As UWCodes) As Boolean

        Dim bolUpdateRecord As Boolean = False

        Try

            If OpenDatabase() Then

                _dbEngine.SelectTag(_uwCodes, "MUWCODE")

                ' entItem.UWSTATE is padded with the UWSTUSE pointer, matching the key layout used
                ' by the other lookups.
                Dim wString As String = _dbEngine.PadSearch(_muwCode, entItem.MUWCODE) + _dbEngine.PadSearch(_uwStUse, entItem.UWSTATE) + _dbEngine.PadSearch(_uwArea, entItem.UWAREA)
                _retCode = _dbEngine.FindDatabase(_uwCodes, wString)

                If _retCode <> DbRoutines.RetCode.Success Then

                    _retCode = _dbEngine.AddRecordStart(_uwCodes)
                    If _retCode = DbRoutines.RetCode.Success Then

                        Set_Field_Values(entItem)

                        _retCode = _dbEngine.AddRecordFinish(_uwCodes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            bolUpdateRecord = True
                        End If

                    End If

                Else

                    ' The fields are written only while the found record is locked. If
                    ' LockTheRecord returns False, nothing is written and the result stays False.
                    If _dbEngine.LockTheRecord(_uwCodes) Then

                        Set_Field_Values(entItem)

                        _retCode = _dbEngine.UnlockTheRecord(_uwCodes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            bolUpdateRecord = True
                        End If

                    End If

                End If

            End If

        Catch ex As Exception

            Throw

        Finally

            If _uwCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return bolUpdateRecord

    End Function

    ''' <summary>
    ''' Returns the UWNAME of the first record whose code matches, or an empty string. Errors show
    ''' the inner exception when one exists, otherwise the exception itself.
    ''' </summary>
    Public Function GetUwName(uwCode As String) As String

        Dim result As String = String.Empty

        Try

            OpenDatabase()

            _dbEngine.SelectTag(_uwCodes, "MUWCODE")

            ' The pointers are fetched from the engine directly here rather than taken from the
            ' cached fields.
            Dim wString As String = _dbEngine.PadSearch(_dbEngine.GetFieldPointer(_uwCodes, "MUWCODE"), uwCode)
            _retCode = _dbEngine.FindDatabase(_uwCodes, wString)
            If _retCode = DbRoutines.RetCode.Success Then
                result = _dbEngine.GetFieldValue_String(_dbEngine.GetFieldPointer(_uwCodes, "UWNAME"))
            End If

        Catch ex As Exception

            MsgBox(If(ex.InnerException, ex).ToString)

        Finally

            If _uwCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return result

    End Function

#End Region

#Region " Database Methods "

    ''' <summary>
    ''' Opens UWCODES.DBF under _dataPath and returns False when the engine gives back a zero
    ''' handle. On success it refreshes all field pointers for the new handle before any read or
    ''' write.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        _uwCodes = _dbEngine.OpenDatabase(_dataPath + "UWCODES.DBF")
        If _uwCodes = 0 Then
            Return False
        End If

        Set_Field_Pointers()

        Return True

    End Function

    ''' <summary>
    ''' Closes the file only if it is open. Resetting the handle to 0 afterwards makes a second call
    ''' harmless and lets the Finally checks see the closed state.
    ''' </summary>
    Private Sub CloseDatabase()

        If _uwCodes <> 0 Then
            _dbEngine.CloseDatabase(_uwCodes)
        End If

        _uwCodes = 0

    End Sub

#End Region

#Region " Policy Number Management Methods "

    ''' <summary>
    ''' Public and independent of the open file: all four outputs are ByRef. Get_Field_Values calls
    ''' it only to read nCurrentNumber.
    ''' </summary>
    Public Sub NextNumberSequence(ByRef sNextNumber As String, ByRef nNextNumber As Integer, ByVal sCurrentNumber As String, ByRef nCurrentNumber As Integer)
        ' This method finds the last number sequence in a given string value and returns
        ' the actual and incremented values individually, as well as the entire string
        ' incorporating that new number.
        '
        ' A couple of examples...
        '
        ' String "ABC123D456" returns nCurrentNumber = 456 and sNextNumber = "ABC123D457"
        ' String "00999"      returns nCurrentNumber = 999 and sNextNumber = "01000"
        ' String "987XYZ00009XYZ"      returns nCurrentNumber = 9 and sNextNumber = "987XYZ00010XYZ"
        Dim sChar As String
        Dim nLength As Short
        Dim nFirst As Short
        Dim nCurrPos As Short
        Dim nLast As Short
        Dim sNumber As String
        Dim nChar As Short
        Dim n As Short
        Dim sNewNumber As String
        sNextNumber = vbNullString
        nNextNumber = 0
        nCurrentNumber = 0
        ' From here on, any runtime error skips to the next statement instead of being raised. The
        ' outputs then keep whatever values they held at that point.
        On Error Resume Next
        nLength = Len(sCurrentNumber)
        ' An empty input returns with all three outputs already reset to an empty string and 0.
        If (nLength = 0) Then Exit Sub
        nFirst = 0
        nLast = 0
        ' Scans right to left. nLast marks the rightmost digit, and nFirst moves left while digits
        ' continue. The first non-digit after a digit ends the scan, so only the last digit run is
        ' used. Example: "12AB" gives nLast = 2 and nFirst = 1.
        For nCurrPos = nLength To 1 Step -1
            sChar = Mid(sCurrentNumber, nCurrPos, 1)
            nChar = Asc(sChar)
            If (nChar >= 48 And nChar <= 57) Then  ' 0-9
                If (nFirst = 0) Then nLast = nCurrPos
                nFirst = nCurrPos
            ElseIf (nLast > 0) Then
                Exit For
            End If
        Next nCurrPos
        ' With no digits anywhere, the number is taken as 0 and "1" is appended. Example: "ABC"
        ' becomes "ABC1".
        If (nLast = 0) Then  ' No Numeric components
            nCurrentNumber = 0
            nNextNumber = nCurrentNumber + 1
            sNextNumber = sCurrentNumber & nNextNumber
        ElseIf (nFirst = 1 And nLast = nLength) Then  ' the entire string is a number
            nCurrentNumber = Val(sCurrentNumber)
            nNextNumber = nCurrentNumber + 1
            sNextNumber = nNextNumber
            ' Left-pads with zeros until the new number is as long as the input. Example: "0042"
            ' gives 43, whose length 2 runs the loop from 2 to 3, adding two zeros to make "0043".
            ' A number that grows longer, such as "99" to "100", gets no padding.
            For nCurrPos = Len(sNextNumber) To Len(sCurrentNumber) - 1
                sNextNumber = "0" + sNextNumber
            Next nCurrPos
        ElseIf (nFirst = 1) Then  ' Leading Numeric components
            ' The digit run starts the string, so the incremented, zero-padded number replaces the
            ' first nLast characters and the rest is appended. Example: "12AB" becomes "13AB".
            sNumber = Left(sCurrentNumber, nLast)
            n = Len(sNumber)
            nCurrentNumber = Val(sNumber)
            nNextNumber = nCurrentNumber + 1
            sNewNumber = nNextNumber
            For nCurrPos = Len(sNewNumber) To n - 1
                sNewNumber = "0" + sNewNumber
            Next nCurrPos
            sNextNumber = sNewNumber & Mid(sCurrentNumber, nLast + 1)
        Else  ' Possibly Multiple Numeric Components - We already found last, now find first
            ' The digit run sits after a prefix. Positions nFirst to nLast are taken as the
            ' number, incremented and padded back to the same width, then rejoined with the
            ' unchanged prefix and suffix.
            sNumber = Mid(sCurrentNumber, nFirst, nLast - nFirst + 1)
            n = Len(sNumber)
            nCurrentNumber = Val(sNumber)
            nNextNumber = nCurrentNumber + 1
            sNewNumber = nNextNumber
            For nCurrPos = Len(sNewNumber) To n - 1
                sNewNumber = "0" + sNewNumber
            Next nCurrPos
            sNextNumber = Mid(sCurrentNumber, 1, nFirst - 1) & sNewNumber & Mid(sCurrentNumber, nLast + 1)
        End If


    End Sub

#End Region

End Class
