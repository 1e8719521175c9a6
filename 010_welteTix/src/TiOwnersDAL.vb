' Maps TIOWNER entities to and from rows of the TIOWNERS.DBF table under the configured data path,
' with FILENO as the lookup key. Every public operation opens the table, resolves the column
' pointers by name, reads or writes through the DbRoutines engine, and closes the table again in a
' Finally block, so no handle is kept between calls. Reads start from the Initialize_Field_Values
' defaults and overwrite them column by column. Writes always pass the string columns, but pass
' the nullable numeric, time and date columns only when they hold a value. The table handle, the
' column pointers and the last return code are instance fields that each call overwrites, so calls
' on one instance must not overlap.
Imports welteTix.ccLink

Public Class TiOwnersDAL

    ''' <summary>
    ''' Engine used for every open, seek, lock, read and write in this class. It is either supplied
    ''' by the caller or created by the constructor.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Handle returned by OpenDatabase for TIOWNERS.DBF. Zero means the table is not open, and the
    ''' Finally blocks and CloseDatabase test for zero before closing.
    ''' </summary>
    Private _tiOwners As Integer = 0

    Private _dataPath As String = String.Empty

    ''' <summary>
    ''' Holds the latest engine return code. Only the codes compared against
    ''' DbRoutines.RetCode.Success decide a method's result.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' True only when the constructor created the engine itself. In that case a failed open also
    ''' calls CloseDatabasesAll on it, which an engine supplied by the caller is spared.
    ''' </summary>
    Private _ownsEngine As Boolean = False

    ''' <summary>
    ''' Column pointers, filled by Set_Field_Pointers after every open and passed to the engine's
    ''' get and set calls. They are resolved again on each open, because every public call reopens
    ''' the table.
    ''' </summary>
    Private _fileNo As Integer = 0
    Private _uwCode As Integer = 0
    Private _uwState As Integer = 0
    Private _uwArea As Integer = 0
    Private _policyNo As Integer = 0
    Private _estateTyp As Integer = 0
    Private _coverage As Integer = 0
    Private _premium As Integer = 0
    Private _remittance As Integer = 0
    Private _issueDate As Integer = 0
    Private _issueTime As Integer = 0
    Private _effDate As Integer = 0
    Private _effTime As Integer = 0
    Private _instrName As Integer = 0
    Private _instrDate As Integer = 0
    Private _recDate As Integer = 0
    Private _recTime As Integer = 0
    Private _bookNo As Integer = 0
    Private _pageNo As Integer = 0
    Private _signed As Integer = 0
    Private _info As Integer = 0
    Private _reissueYrs As Integer = 0
    Private _reissueAmt As Integer = 0
    Private _own2Cover As Integer = 0
    Private _homeCover As Integer = 0
    Private _homeDiscnt As Integer = 0
    Private _status As Integer = 0
    Private _rskPremium As Integer = 0
    Private _calcTeCode As Integer = 0
    Private _batchId As Integer = 0
    Private _agentCode As Integer = 0
    Private _prevUwArea As Integer = 0
    Private _instrName2 As Integer = 0
    Private _encumAmt2 As Integer = 0
    Private _instrDate2 As Integer = 0
    Private _recDate2 As Integer = 0
    Private _recTime2 As Integer = 0
    Private _bookNo2 As Integer = 0
    Private _pageNo2 As Integer = 0
    Private _instrName3 As Integer = 0
    Private _encumAmt3 As Integer = 0
    Private _instrDate3 As Integer = 0
    Private _recDate3 As Integer = 0
    Private _recTime3 As Integer = 0
    Private _bookNo3 As Integer = 0
    Private _pageNo3 As Integer = 0
    Private _splitPrem As Integer = 0
    Private _reissuePrm As Integer = 0
    Private _reissueRmt As Integer = 0
    Private _reissueApp As Integer = 0

    ''' <summary>
    ''' The data path is joined directly to TIOWNERS.DBF, so it must end with its own separator:
    ''' "data\" gives "data\TIOWNERS.DBF", but "data" gives "dataTIOWNERS.DBF". Passing Nothing for
    ''' dbEngine makes the instance build and own its engine.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)

        _dataPath = dataPath

        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines()
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If

    End Sub

    ''' <summary>
    ''' Builds a blank TIOWNER with text columns empty, amounts zero, the time columns -1 and
    ''' REISSUEAPP False. Date properties and STATUS are not set here, so a date stays without a
    ''' value unless a row supplies one. Get_Field_Values starts from this object before reading a
    ''' row.
    ''' </summary>
    Public Function Initialize_Field_Values() As TIOWNER
        Dim entTiOwner = New ccLink.TIOWNER() With {
            .UWCODE = String.Empty,
            .UWSTATE = String.Empty,
            .UWAREA = String.Empty,
            .POLICYNO = String.Empty,
            .ESTATETYP = String.Empty,
            .COVERAGE = 0,
            .PREMIUM = 0,
            .REMITTANCE = 0,
            .ISSUETIME = -1,
            .EFFTIME = -1,
            .INSTRNAME = String.Empty,
            .RECTIME = -1,
            .BOOKNO = String.Empty,
            .PAGENO = String.Empty,
            .SIGNED = String.Empty,
            .INFO = String.Empty,
            .REISSUEYRS = 0,
            .REISSUEAMT = 0,
            .OWN2COVER = 0,
            .HOMECOVER = 0,
            .HOMEDISCNT = 0,
            .RSKPREMIUM = 0,
            .CALCTECODE = 0,
            .BATCHID = String.Empty,
            .AGENTCODE = String.Empty,
            .PREVUWAREA = String.Empty,
            .INSTRNAME2 = String.Empty,
            .ENCUMAMT2 = 0,
            .RECTIME2 = -1,
            .BOOKNO2 = String.Empty,
            .PAGENO2 = String.Empty,
            .INSTRNAME3 = String.Empty,
            .ENCUMAMT3 = 0,
            .RECTIME3 = -1,
            .BOOKNO3 = String.Empty,
            .PAGENO3 = String.Empty,
            .SPLITPREM = 0,
            .REISSUEPRM = 0,
            .REISSUERMT = 0,
            .REISSUEAPP = False
        }

        Return entTiOwner

    End Function

    ''' <summary>
    ''' Looks up the pointer of every column by name on the just-opened handle, so it must run after
    ''' OpenDatabase sets _tiOwners and before any get or set call. A failed lookup propagates out
    ''' of OpenDatabase to the public method, whose Finally still closes the table because the
    ''' handle is already nonzero.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try


            ' FILENO has a pointer but no entity property. It is written only from the fileNo
            ' argument and is used as the search key.
            _fileNo = _dbEngine.GetFieldPointer(_tiOwners, "FILENO")
            _uwCode = _dbEngine.GetFieldPointer(_tiOwners, "UWCODE")
            _uwState = _dbEngine.GetFieldPointer(_tiOwners, "UWSTATE")
            _uwArea = _dbEngine.GetFieldPointer(_tiOwners, "UWAREA")
            _policyNo = _dbEngine.GetFieldPointer(_tiOwners, "POLICYNO")
            _estateTyp = _dbEngine.GetFieldPointer(_tiOwners, "ESTATETYP")
            _coverage = _dbEngine.GetFieldPointer(_tiOwners, "COVERAGE")
            _premium = _dbEngine.GetFieldPointer(_tiOwners, "PREMIUM")
            _remittance = _dbEngine.GetFieldPointer(_tiOwners, "REMITTANCE")
            _issueDate = _dbEngine.GetFieldPointer(_tiOwners, "ISSUEDATE")
            _issueTime = _dbEngine.GetFieldPointer(_tiOwners, "ISSUETIME")
            _effDate = _dbEngine.GetFieldPointer(_tiOwners, "EFFDATE")
            _effTime = _dbEngine.GetFieldPointer(_tiOwners, "EFFTIME")
            _instrName = _dbEngine.GetFieldPointer(_tiOwners, "INSTRNAME")
            _instrDate = _dbEngine.GetFieldPointer(_tiOwners, "INSTRDATE")
            _recDate = _dbEngine.GetFieldPointer(_tiOwners, "RECDATE")
            _recTime = _dbEngine.GetFieldPointer(_tiOwners, "RECTIME")
            _bookNo = _dbEngine.GetFieldPointer(_tiOwners, "BOOKNO")
            _pageNo = _dbEngine.GetFieldPointer(_tiOwners, "PAGENO")
            _signed = _dbEngine.GetFieldPointer(_tiOwners, "SIGNED")
            _info = _dbEngine.GetFieldPointer(_tiOwners, "INFO")
            _reissueYrs = _dbEngine.GetFieldPointer(_tiOwners, "REISSUEYRS")
            _reissueAmt = _dbEngine.GetFieldPointer(_tiOwners, "REISSUEAMT")
            _own2Cover = _dbEngine.GetFieldPointer(_tiOwners, "OWN2COVER")
            _homeCover = _dbEngine.GetFieldPointer(_tiOwners, "HOMECOVER")
            _homeDiscnt = _dbEngine.GetFieldPointer(_tiOwners, "HOMEDISCNT")
            _status = _dbEngine.GetFieldPointer(_tiOwners, "STATUS")
            _rskPremium = _dbEngine.GetFieldPointer(_tiOwners, "RSKPREMIUM")
            _calcTeCode = _dbEngine.GetFieldPointer(_tiOwners, "CALCTECODE")
            _batchId = _dbEngine.GetFieldPointer(_tiOwners, "BATCHID")
            _agentCode = _dbEngine.GetFieldPointer(_tiOwners, "AGENTCODE")
            _prevUwArea = _dbEngine.GetFieldPointer(_tiOwners, "PREVUWAREA")
            _instrName2 = _dbEngine.GetFieldPointer(_tiOwners, "INSTRNAME2")
            _encumAmt2 = _dbEngine.GetFieldPointer(_tiOwners, "ENCUMAMT2")
            _instrDate2 = _dbEngine.GetFieldPointer(_tiOwners, "INSTRDATE2")
            _recDate2 = _dbEngine.GetFieldPointer(_tiOwners, "RECDATE2")
            _recTime2 = _dbEngine.GetFieldPointer(_tiOwners, "RECTIME2")
            _bookNo2 = _dbEngine.GetFieldPointer(_tiOwners, "BOOKNO2")
            _pageNo2 = _dbEngine.GetFieldPointer(_tiOwners, "PAGENO2")
            _instrName3 = _dbEngine.GetFieldPointer(_tiOwners, "INSTRNAME3")
            _encumAmt3 = _dbEngine.GetFieldPointer(_tiOwners, "ENCUMAMT3")
            _instrDate3 = _dbEngine.GetFieldPointer(_tiOwners, "INSTRDATE3")
            _recDate3 = _dbEngine.GetFieldPointer(_tiOwners, "RECDATE3")
            _recTime3 = _dbEngine.GetFieldPointer(_tiOwners, "RECTIME3")
            _bookNo3 = _dbEngine.GetFieldPointer(_tiOwners, "BOOKNO3")
            _pageNo3 = _dbEngine.GetFieldPointer(_tiOwners, "PAGENO3")
            _splitPrem = _dbEngine.GetFieldPointer(_tiOwners, "SPLITPREM")
            _reissuePrm = _dbEngine.GetFieldPointer(_tiOwners, "REISSUEPRM")
            _reissueRmt = _dbEngine.GetFieldPointer(_tiOwners, "REISSUERMT")
            _reissueApp = _dbEngine.GetFieldPointer(_tiOwners, "REISSUEAPP")
        Catch ex As Exception

            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Copies the record found by the caller's find into a new TIOWNER that starts from the
    ''' defaults.
    ''' </summary>
    Private Function Get_Field_Values() As TIOWNER
        ' A read that fails raises its error to GetRecord, whose Finally still closes the table.
        Dim entTiOwner = Initialize_Field_Values()
        Dim dateString As String
        With entTiOwner
            ' STATUS has no default in Initialize_Field_Values, so its value always comes from the
            ' row.
            .STATUS = _dbEngine.GetFieldValue_String(_status)
            .UWCODE = _dbEngine.GetFieldValue_String(_uwCode)
            .UWSTATE = _dbEngine.GetFieldValue_String(_uwState)
            .UWAREA = _dbEngine.GetFieldValue_String(_uwArea)
            .POLICYNO = _dbEngine.GetFieldValue_String(_policyNo)
            .ESTATETYP = _dbEngine.GetFieldValue_String(_estateTyp)
            .COVERAGE = _dbEngine.GetFieldValue_Double(_coverage)
            .PREMIUM = _dbEngine.GetFieldValue_Double(_premium)
            .REMITTANCE = _dbEngine.GetFieldValue_Double(_remittance)

            ' Dates come back as text. An empty string leaves the property without a value; any
            ' other text is parsed with the invariant culture, and text that does not parse throws
            ' a FormatException.
            dateString = _dbEngine.GetFieldValue_Date(_issueDate)
            If dateString <> String.Empty Then
                .ISSUEDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)

            End If

            ' Times are plain integers, so the -1 default is replaced by whatever the column
            ' holds.
            .ISSUETIME = _dbEngine.GetFieldValue_Integer(_issueTime)

            dateString = _dbEngine.GetFieldValue_Date(_effDate)
            If dateString <> String.Empty Then
                .EFFDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
            End If

            .EFFTIME = _dbEngine.GetFieldValue_Integer(_effTime)
            .INSTRNAME = _dbEngine.GetFieldValue_String(_instrName)

            dateString = _dbEngine.GetFieldValue_Date(_instrDate)
            If dateString <> String.Empty Then
                .INSTRDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
            End If

            dateString = _dbEngine.GetFieldValue_Date(_recDate)
            If dateString <> String.Empty Then
                .RECDATE = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
            End If

            .RECTIME = _dbEngine.GetFieldValue_Integer(_recTime)
            .BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
            .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
            ' SIGNED and INFO are memo columns. They use the memo getter, matching the Memo field
            ' type used when they are written.
            .SIGNED = _dbEngine.GetFieldValue_Memo(_signed)
            .INFO = _dbEngine.GetFieldValue_Memo(_info)
            .REISSUEYRS = _dbEngine.GetFieldValue_Integer(_reissueYrs)
            .REISSUEAMT = _dbEngine.GetFieldValue_Double(_reissueAmt)
            .OWN2COVER = _dbEngine.GetFieldValue_Double(_own2Cover)
            .HOMECOVER = _dbEngine.GetFieldValue_Double(_homeCover)
            .HOMEDISCNT = _dbEngine.GetFieldValue_Double(_homeDiscnt)
            .RSKPREMIUM = _dbEngine.GetFieldValue_Double(_rskPremium)
            .CALCTECODE = _dbEngine.GetFieldValue_Integer(_calcTeCode)
            .BATCHID = _dbEngine.GetFieldValue_String(_batchId)
            .AGENTCODE = _dbEngine.GetFieldValue_String(_agentCode)
            .PREVUWAREA = _dbEngine.GetFieldValue_String(_prevUwArea)
            ' The second and third instrument groups repeat the first group's pattern: name,
            ' amount, recorded and instrument dates parsed from text, time, book and page.
            .INSTRNAME2 = _dbEngine.GetFieldValue_String(_instrName2)
            .ENCUMAMT2 = _dbEngine.GetFieldValue_Double(_encumAmt2)

            dateString = _dbEngine.GetFieldValue_Date(_instrDate2)
            If dateString <> String.Empty Then
                .INSTRDATE2 = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
            End If

            dateString = _dbEngine.GetFieldValue_Date(_recDate2)
            If dateString <> String.Empty Then
                .RECDATE2 = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)

            End If
            .RECTIME2 = _dbEngine.GetFieldValue_Integer(_recTime2)
            .BOOKNO2 = _dbEngine.GetFieldValue_String(_bookNo2)
            .PAGENO2 = _dbEngine.GetFieldValue_String(_pageNo2)
            .INSTRNAME3 = _dbEngine.GetFieldValue_String(_instrName3)
            .ENCUMAMT3 = _dbEngine.GetFieldValue_Double(_encumAmt3)

            dateString = _dbEngine.GetFieldValue_Date(_instrDate3)
            If dateString <> String.Empty Then
                .INSTRDATE3 = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
            End If

            dateString = _dbEngine.GetFieldValue_Date(_recDate3)
            If dateString <> String.Empty Then
                .RECDATE3 = Date.Parse(dateString, Globalization.CultureInfo.InvariantCulture)
            End If

            .RECTIME3 = _dbEngine.GetFieldValue_Integer(_recTime3)
            .BOOKNO3 = _dbEngine.GetFieldValue_String(_bookNo3)
            .PAGENO3 = _dbEngine.GetFieldValue_String(_pageNo3)
            .SPLITPREM = _dbEngine.GetFieldValue_Double(_splitPrem)
            .REISSUEPRM = _dbEngine.GetFieldValue_Double(_reissuePrm)
            .REISSUERMT = _dbEngine.GetFieldValue_Double(_reissueRmt)
            ' The integer is converted to REISSUEAPP's Boolean type, so 0 gives False and any
            ' other value gives True.
            .REISSUEAPP = _dbEngine.GetFieldValue_Integer(_reissueApp)

        End With

        Return entTiOwner

    End Function

    ''' <summary>
    ''' Writes the entity into the record the caller has started with AddRecordStart or has found
    ''' and locked. The fileNo goes to FILENO only when it is not empty, so an empty key leaves the
    ''' stored key as it is.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entTIOWNER As TIOWNER, ByVal fileNo As String)
        Try

            ' Upper-casing matches the upper-cased key the public methods search by. For example,
            ' "ab12" is stored as "AB12" and is later found by "Ab12".
            fileNo = fileNo.ToUpper()

            With entTIOWNER
                If fileNo <> String.Empty Then
                    _dbEngine.SetFieldValue(_fileNo, fileNo, Enums.FieldType.Character)
                End If
                ' String columns are always passed to the engine, even when empty, unlike the
                ' nullable columns below.
                _dbEngine.SetFieldValue(_uwCode, .UWCODE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_uwState, .UWSTATE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_uwArea, .UWAREA, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_policyNo, .POLICYNO, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_estateTyp, .ESTATETYP, Enums.FieldType.Character)

                ' Nullable columns are written only when they have a value. On an update, a
                ' property left as Nothing is not touched by this call, so the column keeps what
                ' the found row already held.
                If .COVERAGE.HasValue Then
                    _dbEngine.SetFieldValue(_coverage, .COVERAGE.Value)
                End If
                If .PREMIUM.HasValue Then
                    _dbEngine.SetFieldValue(_premium, .PREMIUM.Value)
                End If
                If .REMITTANCE.HasValue Then
                    _dbEngine.SetFieldValue(_remittance, .REMITTANCE.Value)
                End If
                If .ISSUEDATE.HasValue Then
                    ' Dates are sent as MM/dd/yyyy text with the Dates field type.
                    ' Get_Field_Values parses that text back with the invariant culture.
                    _dbEngine.SetFieldValue(_issueDate, .ISSUEDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                End If
                If .ISSUETIME.HasValue Then
                    _dbEngine.SetFieldValue(_issueTime, .ISSUETIME.Value)
                End If

                If .EFFDATE.HasValue Then
                    _dbEngine.SetFieldValue(_effDate, .EFFDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                End If
                If .EFFTIME.HasValue Then
                    _dbEngine.SetFieldValue(_effTime, .EFFTIME.Value)
                End If

                _dbEngine.SetFieldValue(_instrName, .INSTRNAME, Enums.FieldType.Character)
                If .INSTRDATE.HasValue Then
                    _dbEngine.SetFieldValue(_instrDate, .INSTRDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                End If
                If .RECDATE.HasValue Then
                    _dbEngine.SetFieldValue(_recDate, .RECDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                End If
                If .RECTIME.HasValue Then
                    _dbEngine.SetFieldValue(_recTime, .RECTIME.Value)
                End If
                _dbEngine.SetFieldValue(_bookNo, .BOOKNO, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_pageNo, .PAGENO, Enums.FieldType.Character)

                ' The memo fields take the Memo field type, in the same way the reads use the memo
                ' getter.
                _dbEngine.SetFieldValue(_signed, .SIGNED, Enums.FieldType.Memo)
                _dbEngine.SetFieldValue(_info, .INFO, Enums.FieldType.Memo)

                If .OWN2COVER.HasValue Then
                    _dbEngine.SetFieldValue(_own2Cover, .OWN2COVER.Value)
                End If

                If .HOMECOVER.HasValue Then
                    _dbEngine.SetFieldValue(_homeCover, .HOMECOVER.Value)
                End If

                If .HOMEDISCNT.HasValue Then
                    _dbEngine.SetFieldValue(_homeDiscnt, .HOMEDISCNT.Value)
                End If

                _dbEngine.SetFieldValue(_status, .STATUS, Enums.FieldType.Character)

                If .RSKPREMIUM.HasValue Then
                    _dbEngine.SetFieldValue(_rskPremium, .RSKPREMIUM.Value)
                End If
                If .CALCTECODE.HasValue Then
                    _dbEngine.SetFieldValue(_calcTeCode, .CALCTECODE.Value)
                End If

                _dbEngine.SetFieldValue(_batchId, .BATCHID, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_agentCode, .AGENTCODE, Enums.FieldType.Character)

                If .REISSUEYRS.HasValue Then
                    _dbEngine.SetFieldValue(_reissueYrs, .REISSUEYRS.Value)
                End If
                If .REISSUEAMT.HasValue Then
                    _dbEngine.SetFieldValue(_reissueAmt, .REISSUEAMT.Value)
                End If

                _dbEngine.SetFieldValue(_prevUwArea, .PREVUWAREA, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_instrName2, .INSTRNAME2, Enums.FieldType.Character)

                If .ENCUMAMT2.HasValue Then
                    _dbEngine.SetFieldValue(_encumAmt2, .ENCUMAMT2.Value)
                End If

                If .INSTRDATE2.HasValue Then
                    _dbEngine.SetFieldValue(_instrDate2, .INSTRDATE2.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                End If

                If .RECDATE2.HasValue Then
                    _dbEngine.SetFieldValue(_recDate2, .RECDATE2.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                End If

                If .RECTIME2.HasValue Then
                    _dbEngine.SetFieldValue(_recTime2, .RECTIME2.Value)
                End If

                _dbEngine.SetFieldValue(_bookNo2, .BOOKNO2, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_pageNo2, .PAGENO2, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_instrName3, .INSTRNAME3, Enums.FieldType.Character)

                If .ENCUMAMT3.HasValue Then
                    _dbEngine.SetFieldValue(_encumAmt3, .ENCUMAMT3.Value)
                End If

                If .INSTRDATE3.HasValue Then
                    _dbEngine.SetFieldValue(_instrDate3, .INSTRDATE3.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                End If

                If .RECDATE3.HasValue Then
                    _dbEngine.SetFieldValue(_recDate3, .RECDATE3.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                End If

                If .RECTIME3.HasValue Then
                    _dbEngine.SetFieldValue(_recTime3, .RECTIME3.Value)
                End If
                _dbEngine.SetFieldValue(_bookNo3, .BOOKNO3, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_pageNo3, .PAGENO3, Enums.FieldType.Character)

                If .SPLITPREM.HasValue Then
                    _dbEngine.SetFieldValue(_splitPrem, .SPLITPREM.Value)
                End If
                If .REISSUEPRM.HasValue Then
                    _dbEngine.SetFieldValue(_reissuePrm, .REISSUEPRM.Value)
                End If
                If .REISSUERMT.HasValue Then
                    _dbEngine.SetFieldValue(_reissueRmt, .REISSUERMT.Value)
                End If

                If .REISSUEAPP.HasValue Then
                    _dbEngine.SetFieldValue(_reissueApp, .REISSUEAPP.Value)
                End If
            End With
        Catch ex As Exception
            ' Errors here are shown and then rethrown, so the caller does not finish the add or
            ' unlock a partly written record.
            MsgBox(If(ex.InnerException, ex).ToString())
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Appends a new row keyed by the upper-cased fileNo. It returns True only when AddRecordFinish
    ''' reports Success, and a table that fails to open gives False. No existing row with the same
    ''' key is looked for first, unlike in UpdateRecord.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As TIOWNER, ByVal fileNo As String) As Boolean
        Dim isAdded As Boolean = False

        Try


            fileNo = fileNo.ToUpper()

            If OpenDatabase() = True Then

                ' Start, fill and finish must run in this order, because Set_Field_Values writes
                ' into the record AddRecordStart began. AddRecordFinish then ends the add and
                ' gives the code that decides the result.
                _retCode = _dbEngine.AddRecordStart(_tiOwners)

                Set_Field_Values(entItem, fileNo)

                _retCode = _dbEngine.AddRecordFinish(_tiOwners)

                If _retCode = DbRoutines.RetCode.Success Then
                    isAdded = True
                End If
            End If

        Catch ex As Exception
            ' The exception is rethrown unchanged, and the Finally below still runs as it
            ' propagates.
            Throw
        Finally
            ' Testing the handle skips the close when the open failed, since a failed open leaves
            ' _tiOwners at zero.
            If _tiOwners <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return isAdded

    End Function

    ''' <summary>
    ''' Returns the row whose FILENO matches the upper-cased fileNo, or Nothing when the table
    ''' cannot be opened or no row matches. A Nothing fileNo throws at ToUpper before anything is
    ''' opened.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String) As TIOWNER

        Dim entTiOwner As TIOWNER = Nothing

        Dim searchString As String

        Try


            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                ' Selects the FILENO tag so that the find runs on that key. PadSearch builds the
                ' search text from the FILENO column pointer and the key.
                _dbEngine.SelectTag(_tiOwners, "FILENO")

                searchString = _dbEngine.PadSearch(_fileNo, fileNo)

                _retCode = _dbEngine.FindDatabase(_tiOwners, searchString)

                If _retCode = DbRoutines.RetCode.Success Then


                    ' The fields must be read here, while the table is still open, because the
                    ' Finally closes it right after.
                    entTiOwner = Get_Field_Values()

                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _tiOwners <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return entTiOwner

    End Function

    ''' <summary>
    ''' Acts as an upsert by FILENO: a found row is locked, overwritten and unlocked, while a
    ''' missing row is added with the same fields. It returns True when the unlock or the add finish
    ''' reports Success, and a found row that cannot be locked gives False with nothing written.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As TIOWNER, ByVal fileNo As String) As Boolean

        Dim isUpdated As Boolean = False

        Try

            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                _dbEngine.SelectTag(_tiOwners, "FILENO")

                ' Unlike GetRecord, this seeks with the column pointer and the raw key instead of
                ' a PadSearch string.
                _retCode = _dbEngine.SeekDatabase(_tiOwners, _fileNo, fileNo)

                If _retCode = DbRoutines.RetCode.Success Then
                    ' Fields are written only while the lock is held. The code returned by
                    ' UnlockTheRecord, not the writes themselves, decides isUpdated.
                    If _dbEngine.LockTheRecord(_tiOwners) Then

                        Set_Field_Values(entItem, fileNo)

                        _retCode = _dbEngine.UnlockTheRecord(_tiOwners)

                        If _retCode = DbRoutines.RetCode.Success Then
                            isUpdated = True
                        End If
                    End If
                Else
                    ' When no row is found, the same start, fill and finish sequence as AddRecord
                    ' runs, so fileNo becomes the new row's key.
                    _retCode = _dbEngine.AddRecordStart(_tiOwners)

                    Set_Field_Values(entItem, fileNo)

                    _retCode = _dbEngine.AddRecordFinish(_tiOwners)

                    If _retCode = DbRoutines.RetCode.Success Then
                        isUpdated = True
                    End If
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If _tiOwners <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return isUpdated

    End Function

    ''' <summary>
    ''' Sets only POLICYNO on the row found by FILENO and leaves every other column as stored.
    ''' Nothing is returned: a failed open, a missing row or a failed lock ends quietly, and only
    ''' exceptions reach the caller.
    ''' </summary>
    Public Sub UpdatePolicyInformation(ByVal fileNo As String, ByVal policyNo As String, ByVal effectiveDate As Date?)

        Dim searchString As String

        Try


            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                _dbEngine.SelectTag(_tiOwners, "FILENO")

                searchString = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_tiOwners, searchString)

                If _retCode = DbRoutines.RetCode.Success Then
                    If _dbEngine.LockTheRecord(_tiOwners) Then

                        ' Written while the lock is held. The unlock code is kept in _retCode but
                        ' is not reported to the caller.
                        _dbEngine.SetFieldValue(_policyNo, policyNo, Enums.FieldType.Character)
                        _retCode = _dbEngine.UnlockTheRecord(_tiOwners)

                    End If
                End If

            End If

        Catch ex As Exception
            Throw
        Finally
            If _tiOwners <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Opens TIOWNERS.DBF under the data path and stores the handle, where zero means failure. On
    ''' failure, an engine this instance created has all its tables closed. On success the column
    ''' pointers are resolved again for the new handle.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _tiOwners = _dbEngine.OpenDatabase(_dataPath + "TIOWNERS.DBF")

        If _tiOwners = 0 Then
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        End If

        Set_Field_Pointers()

        Return True
    End Function

    ''' <summary>
    ''' Closes the handle if it is open and always resets it to zero, so a second call or a later
    ''' Finally does nothing.
    ''' </summary>
    Private Sub CloseDatabase()
        If _tiOwners <> 0 Then
            _dbEngine.CloseDatabase(_tiOwners)
        End If
        _tiOwners = 0
    End Sub

End Class
