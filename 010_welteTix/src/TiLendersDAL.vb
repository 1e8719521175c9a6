' Reads and writes rows of the TILENDERS.DBF table through a DbRoutines engine, keyed by the
' FILENO column. Each public operation opens the table, which also resolves every column name to a
' field pointer. It then finds or adds a record, copies values between a TILENDER object and that
' record, and closes the table in a Finally block. The table handle and the field pointers are
' shared instance state that is valid only between OpenDatabase and CloseDatabase, so the private
' readers and writers must run inside that window. File numbers are upper-cased before every
' search or write, so keys are stored and matched in upper case.
Option Explicit On

Imports welteTix.ccLink

Public Class TiLendersDAL
    ''' <summary>
    ''' Engine that does every open, seek, read, write and lock. It is either passed in and shared
    ''' with other callers, or created by the constructor.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open TILENDERS table. Zero means the table is not open, and every Finally
    ''' block tests it before closing.
    ''' </summary>
    Private _tiLenders As Integer = 0
    ''' <summary>
    ''' Folder prefix for the table file, stored exactly as given to the constructor.
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Return code of the most recent engine call. Each operation compares it with
    ''' DbRoutines.RetCode.Success to decide its result.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' Set only by the constructor, when it creates the engine itself. OpenDatabase reads it.
    ''' </summary>
    Private _ownsEngine As Boolean = False

#Region "Field Pointers"
    ''' <summary>
    ''' Engine handles for each column, one per column name. They stay zero until Set_Field_Pointers
    ''' runs. They only mean something for the table handle that was open when they were resolved,
    ''' which is why OpenDatabase resolves them again on every open.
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
    Private _substYrs As Integer = 0
    Private _substAmt As Integer = 0
    Private _extenInc As Integer = 0
    Private _extenDis As Integer = 0
    Private _mtgSecond As Integer = 0
    Private _leaseAmt As Integer = 0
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
    Private _shopped As Integer = 0
    Private _reissuePrm As Integer = 0
    Private _reissueRmt As Integer = 0
#End Region

    ''' <summary>
    ''' A Nothing engine makes the instance create and own its own DbRoutines. The data path is kept
    ''' as given and joined to the file name on every open.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    ''' <summary>
    ''' Builds a TILENDER with text fields empty, amounts and counts at zero and time fields at -1,
    ''' and leaves the date fields and STATUS unassigned. Get_Field_Values starts from this object,
    ''' so any field whose read fails keeps these defaults. The numeric defaults are real values
    ''' rather than unset ones, so a record written from a fresh object stores zero in those
    ''' columns. Unset dates are not written at all.
    ''' </summary>
    Public Function Initialize_Field_Values() As TILENDER
        Return New TILENDER() With {
            .UWCODE = String.Empty,
            .UWSTATE = String.Empty,
            .UWAREA = String.Empty,
            .POLICYNO = String.Empty,
            .ESTATETYP = String.Empty,
            .COVERAGE = 0D,
            .PREMIUM = 0D,
            .REMITTANCE = 0D,
            .ISSUETIME = -1,
            .EFFTIME = -1,
            .INSTRNAME = String.Empty,
            .RECTIME = -1,
            .BOOKNO = String.Empty,
            .PAGENO = String.Empty,
            .SIGNED = String.Empty,
            .INFO = String.Empty,
            .REISSUEYRS = 0,
            .REISSUEAMT = 0D,
            .SUBSTYRS = 0,
            .SUBSTAMT = 0D,
            .EXTENINC = 0D,
            .EXTENDIS = 0,
            .MTGSECOND = String.Empty,
            .LEASEAMT = 0D,
            .OWN2COVER = 0D,
            .HOMECOVER = 0D,
            .HOMEDISCNT = 0D,
            .RSKPREMIUM = 0D,
            .CALCTECODE = 0,
            .BATCHID = String.Empty,
            .AGENTCODE = String.Empty,
            .PREVUWAREA = String.Empty,
            .INSTRNAME2 = String.Empty,
            .ENCUMAMT2 = 0D,
            .RECTIME2 = -1,
            .BOOKNO2 = String.Empty,
            .PAGENO2 = String.Empty,
            .INSTRNAME3 = String.Empty,
            .ENCUMAMT3 = 0D,
            .RECTIME3 = -1,
            .BOOKNO3 = String.Empty,
            .PAGENO3 = String.Empty,
            .SPLITPREM = 0D,
            .SHOPPED = 0,
            .REISSUEPRM = 0D,
            .REISSUERMT = 0D
        }
    End Function

    ''' <summary>
    ''' Looks up each column by name under the current table handle and stores the result in the
    ''' matching pointer field. Lookups go by name, so the order of these lines does not matter. The
    ''' call must follow a successful open, and OpenDatabase makes it right after the handle is
    ''' assigned.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _fileNo = _dbEngine.GetFieldPointer(_tiLenders, "FILENO")
            _uwCode = _dbEngine.GetFieldPointer(_tiLenders, "UWCODE")
            _uwState = _dbEngine.GetFieldPointer(_tiLenders, "UWSTATE")
            _uwArea = _dbEngine.GetFieldPointer(_tiLenders, "UWAREA")
            _policyNo = _dbEngine.GetFieldPointer(_tiLenders, "POLICYNO")
            _estateTyp = _dbEngine.GetFieldPointer(_tiLenders, "ESTATETYP")
            _coverage = _dbEngine.GetFieldPointer(_tiLenders, "COVERAGE")
            _premium = _dbEngine.GetFieldPointer(_tiLenders, "PREMIUM")
            _remittance = _dbEngine.GetFieldPointer(_tiLenders, "REMITTANCE")
            _issueDate = _dbEngine.GetFieldPointer(_tiLenders, "ISSUEDATE")
            _issueTime = _dbEngine.GetFieldPointer(_tiLenders, "ISSUETIME")
            _effDate = _dbEngine.GetFieldPointer(_tiLenders, "EFFDATE")
            _effTime = _dbEngine.GetFieldPointer(_tiLenders, "EFFTIME")
            _instrName = _dbEngine.GetFieldPointer(_tiLenders, "INSTRNAME")
            _instrDate = _dbEngine.GetFieldPointer(_tiLenders, "INSTRDATE")
            _recDate = _dbEngine.GetFieldPointer(_tiLenders, "RECDATE")
            _recTime = _dbEngine.GetFieldPointer(_tiLenders, "RECTIME")
            _bookNo = _dbEngine.GetFieldPointer(_tiLenders, "BOOKNO")
            _pageNo = _dbEngine.GetFieldPointer(_tiLenders, "PAGENO")
            _signed = _dbEngine.GetFieldPointer(_tiLenders, "SIGNED")
            _info = _dbEngine.GetFieldPointer(_tiLenders, "INFO")
            _reissueYrs = _dbEngine.GetFieldPointer(_tiLenders, "REISSUEYRS")
            _reissueAmt = _dbEngine.GetFieldPointer(_tiLenders, "REISSUEAMT")
            _substYrs = _dbEngine.GetFieldPointer(_tiLenders, "SUBSTYRS")
            _substAmt = _dbEngine.GetFieldPointer(_tiLenders, "SUBSTAMT")
            _extenInc = _dbEngine.GetFieldPointer(_tiLenders, "EXTENINC")
            _extenDis = _dbEngine.GetFieldPointer(_tiLenders, "EXTENDIS")
            _mtgSecond = _dbEngine.GetFieldPointer(_tiLenders, "MTGSECOND")
            _leaseAmt = _dbEngine.GetFieldPointer(_tiLenders, "LEASEAMT")
            _own2Cover = _dbEngine.GetFieldPointer(_tiLenders, "OWN2COVER")
            _homeCover = _dbEngine.GetFieldPointer(_tiLenders, "HOMECOVER")
            _homeDiscnt = _dbEngine.GetFieldPointer(_tiLenders, "HOMEDISCNT")
            _status = _dbEngine.GetFieldPointer(_tiLenders, "STATUS")
            _rskPremium = _dbEngine.GetFieldPointer(_tiLenders, "RSKPREMIUM")
            _calcTeCode = _dbEngine.GetFieldPointer(_tiLenders, "CALCTECODE")
            _batchId = _dbEngine.GetFieldPointer(_tiLenders, "BATCHID")
            _agentCode = _dbEngine.GetFieldPointer(_tiLenders, "AGENTCODE")
            _prevUwArea = _dbEngine.GetFieldPointer(_tiLenders, "PREVUWAREA")
            _instrName2 = _dbEngine.GetFieldPointer(_tiLenders, "INSTRNAME2")
            _encumAmt2 = _dbEngine.GetFieldPointer(_tiLenders, "ENCUMAMT2")
            _instrDate2 = _dbEngine.GetFieldPointer(_tiLenders, "INSTRDATE2")
            _recDate2 = _dbEngine.GetFieldPointer(_tiLenders, "RECDATE2")
            _recTime2 = _dbEngine.GetFieldPointer(_tiLenders, "RECTIME2")
            _bookNo2 = _dbEngine.GetFieldPointer(_tiLenders, "BOOKNO2")
            _pageNo2 = _dbEngine.GetFieldPointer(_tiLenders, "PAGENO2")
            _instrName3 = _dbEngine.GetFieldPointer(_tiLenders, "INSTRNAME3")
            _encumAmt3 = _dbEngine.GetFieldPointer(_tiLenders, "ENCUMAMT3")
            _instrDate3 = _dbEngine.GetFieldPointer(_tiLenders, "INSTRDATE3")
            _recDate3 = _dbEngine.GetFieldPointer(_tiLenders, "RECDATE3")
            _recTime3 = _dbEngine.GetFieldPointer(_tiLenders, "RECTIME3")
            _bookNo3 = _dbEngine.GetFieldPointer(_tiLenders, "BOOKNO3")
            _pageNo3 = _dbEngine.GetFieldPointer(_tiLenders, "PAGENO3")
            _splitPrem = _dbEngine.GetFieldPointer(_tiLenders, "SPLITPREM")
            _shopped = _dbEngine.GetFieldPointer(_tiLenders, "SHOPPED")
            _reissuePrm = _dbEngine.GetFieldPointer(_tiLenders, "REISSUEPRM")
            _reissueRmt = _dbEngine.GetFieldPointer(_tiLenders, "REISSUERMT")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the record the engine is currently positioned on into a new TILENDER, so a successful
    ''' find must come first. On Error Resume Next moves on to the next statement after any failure.
    ''' One bad column therefore leaves that property at its default from Initialize_Field_Values
    ''' while the remaining columns are still read. For example, if the issue date text cannot be
    ''' parsed, ISSUEDATE stays unset and EFFDATE and the later fields are filled normally.
    ''' </summary>
    Private Function Get_Field_Values() As TILENDER
        On Error Resume Next
        Dim tilenders As TILENDER = Initialize_Field_Values()
        With tilenders
            .STATUS = _dbEngine.GetFieldValue_String(_status)
            .UWCODE = _dbEngine.GetFieldValue_String(_uwCode)
            .UWSTATE = _dbEngine.GetFieldValue_String(_uwState)
            .UWAREA = _dbEngine.GetFieldValue_String(_uwArea)
            .POLICYNO = _dbEngine.GetFieldValue_String(_policyNo)
            .ESTATETYP = _dbEngine.GetFieldValue_String(_estateTyp)
            .COVERAGE = _dbEngine.GetFieldValue_Double(_coverage)
            .PREMIUM = _dbEngine.GetFieldValue_Double(_premium)
            .REMITTANCE = _dbEngine.GetFieldValue_Double(_remittance)
            ' Date columns come back as text. An empty string means the column holds no date, and
            ' the property is then left unset rather than parsed.
            Dim strDate As String = _dbEngine.GetFieldValue_Date(_issueDate)
            ' The engine's text is month first, so it is parsed with the invariant culture.
            If Not strDate = String.Empty Then .ISSUEDATE = Date.Parse(strDate, Globalization.CultureInfo.InvariantCulture)
            ' Times are read as integers. If a read fails, the -1 set by Initialize_Field_Values
            ' remains.
            .ISSUETIME = _dbEngine.GetFieldValue_Integer(_issueTime)
            strDate = _dbEngine.GetFieldValue_Date(_effDate)
            If Not strDate = String.Empty Then .EFFDATE = Date.Parse(strDate, Globalization.CultureInfo.InvariantCulture)
            .EFFTIME = _dbEngine.GetFieldValue_Integer(_effTime)
            .INSTRNAME = _dbEngine.GetFieldValue_String(_instrName)
            strDate = _dbEngine.GetFieldValue_Date(_instrDate)
            If Not strDate = String.Empty Then .INSTRDATE = Date.Parse(strDate, Globalization.CultureInfo.InvariantCulture)
            strDate = _dbEngine.GetFieldValue_Date(_recDate)
            If Not strDate = String.Empty Then .RECDATE = Date.Parse(strDate, Globalization.CultureInfo.InvariantCulture)
            .RECTIME = _dbEngine.GetFieldValue_Integer(_recTime)
            .BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
            .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
            ' SIGNED, INFO and MTGSECOND are memo columns, so they use the memo accessor rather
            ' than the string one.
            .SIGNED = _dbEngine.GetFieldValue_Memo(_signed)
            .INFO = _dbEngine.GetFieldValue_Memo(_info)
            .REISSUEYRS = _dbEngine.GetFieldValue_Integer(_reissueYrs)
            .REISSUEAMT = _dbEngine.GetFieldValue_Double(_reissueAmt)
            .SUBSTYRS = _dbEngine.GetFieldValue_Integer(_substYrs)
            .SUBSTAMT = _dbEngine.GetFieldValue_Double(_substAmt)
            .EXTENINC = _dbEngine.GetFieldValue_Double(_extenInc)
            .EXTENDIS = _dbEngine.GetFieldValue_Integer(_extenDis)
            .MTGSECOND = _dbEngine.GetFieldValue_Memo(_mtgSecond)
            .LEASEAMT = _dbEngine.GetFieldValue_Double(_leaseAmt)
            .OWN2COVER = _dbEngine.GetFieldValue_Double(_own2Cover)
            .HOMECOVER = _dbEngine.GetFieldValue_Double(_homeCover)
            .HOMEDISCNT = _dbEngine.GetFieldValue_Double(_homeDiscnt)
            .STATUS = _dbEngine.GetFieldValue_String(_status)
            .RSKPREMIUM = _dbEngine.GetFieldValue_Double(_rskPremium)
            .CALCTECODE = _dbEngine.GetFieldValue_Integer(_calcTeCode)
            .BATCHID = _dbEngine.GetFieldValue_String(_batchId)
            .AGENTCODE = _dbEngine.GetFieldValue_String(_agentCode)
            .PREVUWAREA = _dbEngine.GetFieldValue_String(_prevUwArea)
            .INSTRNAME2 = _dbEngine.GetFieldValue_String(_instrName2)
            .ENCUMAMT2 = _dbEngine.GetFieldValue_Double(_encumAmt2)
            strDate = _dbEngine.GetFieldValue_Date(_instrDate2)
            If Not strDate = String.Empty Then .INSTRDATE2 = Date.Parse(strDate, Globalization.CultureInfo.InvariantCulture)
            strDate = _dbEngine.GetFieldValue_Date(_recDate2)
            If Not strDate = String.Empty Then .RECDATE2 = Date.Parse(strDate, Globalization.CultureInfo.InvariantCulture)
            .RECTIME2 = _dbEngine.GetFieldValue_Integer(_recTime2)
            .BOOKNO2 = _dbEngine.GetFieldValue_String(_bookNo2)
            .PAGENO2 = _dbEngine.GetFieldValue_String(_pageNo2)
            .INSTRNAME3 = _dbEngine.GetFieldValue_String(_instrName3)
            .ENCUMAMT3 = _dbEngine.GetFieldValue_Double(_encumAmt3)
            strDate = _dbEngine.GetFieldValue_Date(_instrDate3)
            If Not strDate = String.Empty Then .INSTRDATE3 = Date.Parse(strDate, Globalization.CultureInfo.InvariantCulture)
            strDate = _dbEngine.GetFieldValue_Date(_recDate3)
            If Not strDate = String.Empty Then .RECDATE3 = Date.Parse(strDate, Globalization.CultureInfo.InvariantCulture)
            .RECTIME3 = _dbEngine.GetFieldValue_Integer(_recTime3)
            .BOOKNO3 = _dbEngine.GetFieldValue_String(_bookNo3)
            .PAGENO3 = _dbEngine.GetFieldValue_String(_pageNo3)
            .SPLITPREM = _dbEngine.GetFieldValue_Double(_splitPrem)
            .SHOPPED = _dbEngine.GetFieldValue_Integer(_shopped)
            .REISSUEPRM = _dbEngine.GetFieldValue_Double(_reissuePrm)
            .REISSUERMT = _dbEngine.GetFieldValue_Double(_reissueRmt)
        End With
        Return tilenders
    End Function

    ''' <summary>
    ''' Writes a TILENDER into the record the engine is currently editing: either a new record
    ''' started by AddRecordStart or an existing one locked by LockTheRecord. The caller owns that
    ''' step and the step that commits it. Text and memo fields are always written. Nullable
    ''' numbers, times and dates are written only when they have a value, so an unset property
    ''' leaves its column as it was.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As TILENDER, ByVal fileNo As String)
        Try
            fileNo = fileNo.ToUpper
            With entItem
                ' An empty file number skips the key column, which leaves the FILENO of a located
                ' record unchanged.
                If fileNo <> String.Empty Then _dbEngine.SetFieldValue(_fileNo, fileNo, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_uwCode, .UWCODE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_uwState, .UWSTATE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_uwArea, .UWAREA, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_policyNo, .POLICYNO, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_estateTyp, .ESTATETYP, Enums.FieldType.Character)
                ' Decimal amounts go through CDbl because the numeric SetFieldValue call is given
                ' a Double.
                If .COVERAGE.HasValue Then _dbEngine.SetFieldValue(_coverage, CDbl(.COVERAGE.Value))
                If .PREMIUM.HasValue Then _dbEngine.SetFieldValue(_premium, CDbl(.PREMIUM.Value))
                If .REMITTANCE.HasValue Then _dbEngine.SetFieldValue(_remittance, CDbl(.REMITTANCE.Value))
                ' The MM/dd/yyyy pattern puts the month before the day, matching the month-first
                ' text that Get_Field_Values parses back.
                If .ISSUEDATE.HasValue Then _dbEngine.SetFieldValue(_issueDate, .ISSUEDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                If .ISSUETIME.HasValue Then _dbEngine.SetFieldValue(_issueTime, .ISSUETIME.Value)
                If .EFFDATE.HasValue Then _dbEngine.SetFieldValue(_effDate, .EFFDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                If .EFFTIME.HasValue Then _dbEngine.SetFieldValue(_effTime, .EFFTIME.Value)
                _dbEngine.SetFieldValue(_instrName, .INSTRNAME, Enums.FieldType.Character)
                If .INSTRDATE.HasValue Then _dbEngine.SetFieldValue(_instrDate, .INSTRDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                If .RECDATE.HasValue Then _dbEngine.SetFieldValue(_recDate, .RECDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                If .RECTIME.HasValue Then _dbEngine.SetFieldValue(_recTime, .RECTIME.Value)
                _dbEngine.SetFieldValue(_bookNo, .BOOKNO, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_pageNo, .PAGENO, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_signed, .SIGNED, Enums.FieldType.Memo)
                _dbEngine.SetFieldValue(_info, .INFO, Enums.FieldType.Memo)
                If .REISSUEYRS.HasValue Then _dbEngine.SetFieldValue(_reissueYrs, .REISSUEYRS.Value)
                If .REISSUEAMT.HasValue Then _dbEngine.SetFieldValue(_reissueAmt, CDbl(.REISSUEAMT.Value))
                If .SUBSTYRS.HasValue Then _dbEngine.SetFieldValue(_substYrs, .SUBSTYRS.Value)
                If .SUBSTAMT.HasValue Then _dbEngine.SetFieldValue(_substAmt, CDbl(.SUBSTAMT.Value))
                If .EXTENINC.HasValue Then _dbEngine.SetFieldValue(_extenInc, CDbl(.EXTENINC.Value))
                If .EXTENDIS.HasValue Then _dbEngine.SetFieldValue(_extenDis, .EXTENDIS.Value)
                _dbEngine.SetFieldValue(_mtgSecond, .MTGSECOND, Enums.FieldType.Memo)
                If .LEASEAMT.HasValue Then _dbEngine.SetFieldValue(_leaseAmt, CDbl(.LEASEAMT.Value))
                If .OWN2COVER.HasValue Then _dbEngine.SetFieldValue(_own2Cover, CDbl(.OWN2COVER.Value))
                If .HOMECOVER.HasValue Then _dbEngine.SetFieldValue(_homeCover, CDbl(.HOMECOVER.Value))
                If .HOMEDISCNT.HasValue Then _dbEngine.SetFieldValue(_homeDiscnt, CDbl(.HOMEDISCNT.Value))
                _dbEngine.SetFieldValue(_status, .STATUS, Enums.FieldType.Character)
                If .RSKPREMIUM.HasValue Then _dbEngine.SetFieldValue(_rskPremium, CDbl(.RSKPREMIUM.Value))
                If .CALCTECODE.HasValue Then _dbEngine.SetFieldValue(_calcTeCode, .CALCTECODE.Value)
                _dbEngine.SetFieldValue(_batchId, .BATCHID, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_agentCode, .AGENTCODE, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_prevUwArea, .PREVUWAREA, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_instrName2, .INSTRNAME2, Enums.FieldType.Character)
                If .ENCUMAMT2.HasValue Then _dbEngine.SetFieldValue(_encumAmt2, CDbl(.ENCUMAMT2.Value))
                If .INSTRDATE2.HasValue Then _dbEngine.SetFieldValue(_instrDate2, .INSTRDATE2.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                If .RECDATE2.HasValue Then _dbEngine.SetFieldValue(_recDate2, .RECDATE2.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                If .RECTIME2.HasValue Then _dbEngine.SetFieldValue(_recTime2, .RECTIME2.Value)
                _dbEngine.SetFieldValue(_bookNo2, .BOOKNO2, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_pageNo2, .PAGENO2, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_instrName3, .INSTRNAME3, Enums.FieldType.Character)
                If .ENCUMAMT3.HasValue Then _dbEngine.SetFieldValue(_encumAmt3, CDbl(.ENCUMAMT3.Value))
                If .INSTRDATE3.HasValue Then _dbEngine.SetFieldValue(_instrDate3, .INSTRDATE3.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                If .RECDATE3.HasValue Then _dbEngine.SetFieldValue(_recDate3, .RECDATE3.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                If .RECTIME3.HasValue Then _dbEngine.SetFieldValue(_recTime3, .RECTIME3.Value)
                _dbEngine.SetFieldValue(_bookNo3, .BOOKNO3, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_pageNo3, .PAGENO3, Enums.FieldType.Character)
                If .SPLITPREM.HasValue Then _dbEngine.SetFieldValue(_splitPrem, CDbl(.SPLITPREM.Value))
                If .SHOPPED.HasValue Then _dbEngine.SetFieldValue(_shopped, CDbl(.SHOPPED.Value))
                If .REISSUEPRM.HasValue Then _dbEngine.SetFieldValue(_reissuePrm, CDbl(.REISSUEPRM.Value))
                If .REISSUERMT.HasValue Then _dbEngine.SetFieldValue(_reissueRmt, CDbl(.REISSUERMT.Value))
            End With
        Catch ex As Exception
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString)
            Else
                MsgBox(ex.ToString)
            End If
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Appends a new record keyed by fileNo in three steps: start an add, fill the fields, finish
    ''' the add. Returns True only when AddRecordFinish reports Success, and False when the table
    ''' cannot be opened. A Nothing fileNo throws at ToUpper before anything is opened.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As TILENDER, ByVal fileNo As String) As Boolean
        AddRecord = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _retCode = _dbEngine.AddRecordStart(_tiLenders)
                Set_Field_Values(entItem, fileNo)
                _retCode = _dbEngine.AddRecordFinish(_tiLenders)
                If _retCode = DbRoutines.RetCode.Success Then AddRecord = True
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Closes only when the open succeeded. A failed open leaves the handle at zero, so
            ' there is nothing to close.
            If _tiLenders <> 0 Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Returns the record whose FILENO matches fileNo. Returns Nothing when the table cannot be
    ''' opened or no record matches.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String) As TILENDER
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                ' The search runs on the FILENO index tag, so the seek value must be in that key's
                ' form. PadSearch builds it from the key column's pointer and the upper-cased
                ' number.
                _dbEngine.SelectTag(_tiLenders, "FILENO")
                Dim strSeek As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_tiLenders, strSeek)
                If _retCode = DbRoutines.RetCode.Success Then
                    ' Get_Field_Values runs before the Finally block closes the table, so the
                    ' values are read while the found record is still current.
                    Return Get_Field_Values()
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiLenders <> 0 Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Writes entItem to the record for fileNo, and adds a record when none exists. A found record
    ''' must be locked before any field is written; if the lock fails, nothing is written and the
    ''' result stays False. Success is judged by UnlockTheRecord for an update and by
    ''' AddRecordFinish for an add.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As TILENDER, ByVal fileNo As String) As Boolean
        UpdateRecord = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_tiLenders, "FILENO")
                ' Unlike GetRecord, this search passes the key column's pointer and the raw key to
                ' SeekDatabase instead of a PadSearch value.
                _retCode = _dbEngine.SeekDatabase(_tiLenders, _fileNo, fileNo)
                If _retCode = DbRoutines.RetCode.Success Then   'Record found, update it
                    If _dbEngine.LockTheRecord(_tiLenders) Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.UnlockTheRecord(_tiLenders)
                        If _retCode = DbRoutines.RetCode.Success Then UpdateRecord = True
                    End If
                Else    'Record not found, add a new one
                    ' Same add sequence as AddRecord, so calling UpdateRecord with a new file
                    ' number creates its record.
                    _retCode = _dbEngine.AddRecordStart(_tiLenders)
                    Set_Field_Values(entItem, fileNo)
                    _retCode = _dbEngine.AddRecordFinish(_tiLenders)
                    If _retCode = DbRoutines.RetCode.Success Then UpdateRecord = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiLenders <> 0 Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Changes only the POLICYNO column of an existing record for fileNo. No record is added when
    ''' none matches. A failed open, find or lock ends the call silently with nothing written.
    ''' </summary>
    Public Sub UpdatePolicyInformation(ByVal fileNo As String, ByVal policyNo As String, ByVal effectiveDate As Date?)
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_tiLenders, "FILENO")
                Dim strSeek As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_tiLenders, strSeek)
                If _retCode = DbRoutines.RetCode.Success Then
                    If _dbEngine.LockTheRecord(_tiLenders) Then
                        ' The policy number is written while the record is locked, and the unlock
                        ' that follows ends the edit.
                        _dbEngine.SetFieldValue(_policyNo, policyNo, Enums.FieldType.Character)
                        _retCode = _dbEngine.UnlockTheRecord(_tiLenders)
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiLenders <> 0 Then CloseDatabase()
        End Try
    End Sub

    ''' <summary>
    ''' Failure calls CloseDatabasesAll only on an engine this class made; an engine passed to the
    ''' constructor is shared, so other tables open through it stay open. The data path is
    ''' joined to the file name with no separator added, so it must already end with one.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        ' The handle is replaced on every open, so the field pointers are resolved again just
        ' below for this handle.
        _tiLenders = _dbEngine.OpenDatabase(_dataPath & "TILENDERS.DBF")
        If _tiLenders = 0 Then
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            OpenDatabase = False
        Else
            Set_Field_Pointers()
            OpenDatabase = True
        End If
    End Function

    ''' <summary>
    ''' Resets the handle to zero after closing, so the Finally checks and the next OpenDatabase
    ''' treat the table as closed.
    ''' </summary>
    Private Sub CloseDatabase()
        If _tiLenders <> 0 Then _dbEngine.CloseDatabase(_tiLenders)
        _tiLenders = 0
    End Sub

End Class
