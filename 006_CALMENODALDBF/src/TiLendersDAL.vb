' Reads and writes rows of the TILENDERS.DBF table through a DbRoutines engine, mapping each row
' to and from a Tilender entity. Every public method except Initialize_Field_Values opens the
' table, works on the engine's current record and closes the table in a Finally block, so no table
' handle is held between calls. Opening also looks up one column pointer per field. All reads go
' through Get_Field_Values and all writes through Set_Field_Values, and both act on whatever
' record the engine is positioned at. A find, seek, AddRecordStart or lock must therefore come
' first. Each public method uppercases the file number before its lookup or write.
Option Strict On
Option Explicit On

Imports CALMENO.DAL.EDMX.Models

''' <summary>
''' Instances keep only the engine, the data path and per-open state, so one instance can be reused
''' for many calls, but calls must not overlap because they share the handle and pointer fields.
''' </summary>
Public Class TiLendersDAL

#Region " Private Member Variables "

    ''' <summary>
    ''' Engine supplied by the caller; this class opens and closes tables on it but never creates or
    ''' disposes it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by the engine's OpenDatabase; 0 means closed or failed to open, and
    ''' the Finally blocks use that to decide whether to close.
    ''' </summary>
    Private _tiLenders As Integer = 0
    ''' <summary>
    ''' Prefix joined directly to "TILENDERS.DBF" with no separator added, so it must already end
    ''' with one (or be empty for the current directory).
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Return code of the last engine call, compared against DbRoutines.RetCode.Success to set each
    ''' public method's result.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Column pointers, one per table field, filled by Set_Field_Pointers on each open and passed
    ''' to the engine's get, set and search calls.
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

    ''' <summary>
    ''' Pointers for the second and third instrument sets, which mirror the first set's name, date,
    ''' recording date and time, book and page fields with an amount added.
    ''' </summary>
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

    ''' <summary>
    ''' Pointers for the premium split and reissue columns.
    ''' </summary>
    Private _splitPrem As Integer = 0
    Private _shopped As Integer = 0
    Private _reissuePrm As Integer = 0
    Private _reissueRmt As Integer = 0

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Opens nothing here; the table is opened per call, so a bad path only shows up as a False or
    ''' Nothing result from the later methods.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub ' New

#End Region

#Region " Private Methods "


    ''' <summary>
    ''' Builds an entity with empty strings, zero amounts and -1 for every time field, as the
    ''' starting point for reads. Dates, the file number and STATUS are not set here. Because the
    ''' numbers get real values instead of staying null, an entity sent straight to Set_Field_Values
    ''' writes zeros and -1 times rather than leaving those columns untouched.
    ''' </summary>
    Public Function Initialize_Field_Values() As Tilender
        Dim tiLen As New Tilender
        With tiLen
            .UWCODE = String.Empty
            .UWSTATE = String.Empty
            .UWAREA = String.Empty
            .POLICYNO = String.Empty
            .ESTATETYP = String.Empty
            .COVERAGE = 0
            .PREMIUM = 0
            .REMITTANCE = 0
            .ISSUETIME = -1
            .EFFTIME = -1
            .INSTRNAME = String.Empty
            .RECTIME = -1
            .BOOKNO = String.Empty
            .PAGENO = String.Empty
            .SIGNED = String.Empty
            .INFO = String.Empty
            .REISSUEYRS = 0
            .REISSUEAMT = 0
            .SUBSTYRS = 0
            .SUBSTAMT = 0
            .EXTENINC = 0
            .EXTENDIS = 0
            .MTGSECOND = String.Empty
            .LEASEAMT = 0
            .OWN2COVER = 0
            .HOMECOVER = 0
            .HOMEDISCNT = 0
            .RSKPREMIUM = 0
            .CALCTECODE = 0
            .BATCHID = String.Empty
            .AGENTCODE = String.Empty
            .PREVUWAREA = String.Empty
            .INSTRNAME2 = String.Empty
            .ENCUMAMT2 = 0
            .RECTIME2 = -1
            .BOOKNO2 = String.Empty
            .PAGENO2 = String.Empty
            .INSTRNAME3 = String.Empty
            .ENCUMAMT3 = 0
            .RECTIME3 = -1
            .BOOKNO3 = String.Empty
            .PAGENO3 = String.Empty
            .SPLITPREM = 0
            .SHOPPED = 0
            .REISSUEPRM = 0
            .REISSUERMT = 0
        End With

        Return tiLen
    End Function

    ''' <summary>
    ''' Looks each column up by name against the current handle, so it must run after a successful
    ''' open; OpenDatabase calls it every time. If any lookup throws, the exception is swallowed and
    ''' the later pointers keep their previous values, which are 0 on a fresh instance.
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
    End Sub ' Set_Field_Pointers

    ''' <summary>
    ''' Copies every column of the engine's current record into a new entity, converting Double
    ''' amounts to Decimal and date text to nullable Date.
    ''' </summary>
    Private Function Get_Field_Values() As EDMX.Models.Tilender
        ' Any failing engine call, conversion or parse skips only its own statement, so that
        ' property keeps the value set by Initialize_Field_Values and the function does not throw.
        On Error Resume Next
        ' Defaults come first so that a skipped read still leaves a defined value, for example -1
        ' for a time column that could not be read.
        Get_Field_Values = Initialize_Field_Values()

        ' Scratch holder reused for every date column; each date is checked for empty text before
        ' it is parsed.
        Dim dataString As String = String.Empty
        With Get_Field_Values
            ' VB names are case-insensitive, so this is the same file-number property that
            ' Set_Field_Values writes from its fileNo argument.
            .fileNo = _dbEngine.GetFieldValue_String(_fileNo)
            .UWCODE = _dbEngine.GetFieldValue_String(_uwCode)
            .UWSTATE = _dbEngine.GetFieldValue_String(_uwState)
            .UWAREA = _dbEngine.GetFieldValue_String(_uwArea)
            .POLICYNO = _dbEngine.GetFieldValue_String(_policyNo)
            .ESTATETYP = _dbEngine.GetFieldValue_String(_estateTyp)
            ' CDec turns the engine's Double into Decimal; a Double outside Decimal's range would
            ' raise an overflow, which the resume-next handler skips, leaving 0.
            .COVERAGE = CDec(_dbEngine.GetFieldValue_Double(_coverage))
            .PREMIUM = CDec(_dbEngine.GetFieldValue_Double(_premium))
            .REMITTANCE = CDec(_dbEngine.GetFieldValue_Double(_remittance))

            ' An empty date string means a blank date, and the property stays null. Otherwise the
            ' month-first text is parsed with the invariant culture; if that fails, the date stays null.
            dataString = _dbEngine.GetFieldValue_Date(_issueDate)
            If dataString <> String.Empty Then .ISSUEDATE = Date.Parse(dataString, Globalization.CultureInfo.InvariantCulture)

            ' Time columns are read as plain integers, in the same HHmmss form
            ' UpdatePolicyInformation writes.
            .ISSUETIME = _dbEngine.GetFieldValue_Integer(_issueTime)

            dataString = _dbEngine.GetFieldValue_Date(_effDate)
            If dataString <> String.Empty Then .EFFDATE = Date.Parse(dataString, Globalization.CultureInfo.InvariantCulture)

            .EFFTIME = _dbEngine.GetFieldValue_Integer(_effTime)


            .INSTRNAME = _dbEngine.GetFieldValue_String(_instrName)

            dataString = _dbEngine.GetFieldValue_Date(_instrDate)
            If dataString <> String.Empty Then .INSTRDATE = Date.Parse(dataString, Globalization.CultureInfo.InvariantCulture)

            dataString = _dbEngine.GetFieldValue_Date(_recDate)
            If dataString <> String.Empty Then .RECDATE = Date.Parse(dataString, Globalization.CultureInfo.InvariantCulture)

            .RECTIME = _dbEngine.GetFieldValue_Integer(_recTime)
            .BOOKNO = _dbEngine.GetFieldValue_String(_bookNo)
            .PAGENO = _dbEngine.GetFieldValue_String(_pageNo)
            ' SIGNED, INFO and MTGSECOND are memo columns and are read with the memo getter,
            ' matching the EIsMemo writes in Set_Field_Values.
            .SIGNED = _dbEngine.GetFieldValue_Memo(_signed)
            .INFO = _dbEngine.GetFieldValue_Memo(_info)
            .REISSUEYRS = _dbEngine.GetFieldValue_Integer(_reissueYrs)
            .REISSUEAMT = CDec(_dbEngine.GetFieldValue_Double(_reissueAmt))
            .SUBSTYRS = _dbEngine.GetFieldValue_Integer(_substYrs)
            .SUBSTAMT = CDec(_dbEngine.GetFieldValue_Double(_substAmt))
            .EXTENINC = CDec(_dbEngine.GetFieldValue_Double(_extenInc))
            .EXTENDIS = _dbEngine.GetFieldValue_Integer(_extenDis)
            .MTGSECOND = _dbEngine.GetFieldValue_Memo(_mtgSecond)
            .LEASEAMT = CDec(_dbEngine.GetFieldValue_Double(_leaseAmt))
            .OWN2COVER = CDec(_dbEngine.GetFieldValue_Double(_own2Cover))
            .HOMECOVER = CDec(_dbEngine.GetFieldValue_Double(_homeCover))
            .HOMEDISCNT = CDec(_dbEngine.GetFieldValue_Double(_homeDiscnt))
            .STATUS = _dbEngine.GetFieldValue_String(_status)
            .RSKPREMIUM = CDec(_dbEngine.GetFieldValue_Double(_rskPremium))
            .CALCTECODE = _dbEngine.GetFieldValue_Integer(_calcTeCode)
            .BATCHID = _dbEngine.GetFieldValue_String(_batchId)
            .AGENTCODE = _dbEngine.GetFieldValue_String(_agentCode)
            .PREVUWAREA = _dbEngine.GetFieldValue_String(_prevUwArea)

            ' The second and third instrument sets are read the same way as the first: string
            ' name, Double amount as Decimal, optional dates and integer recording time.
            .INSTRNAME2 = _dbEngine.GetFieldValue_String(_instrName2)
            .ENCUMAMT2 = CDec(_dbEngine.GetFieldValue_Double(_encumAmt2))

            dataString = _dbEngine.GetFieldValue_Date(_instrDate2)
            If dataString <> String.Empty Then .INSTRDATE2 = Date.Parse(dataString, Globalization.CultureInfo.InvariantCulture)

            dataString = _dbEngine.GetFieldValue_Date(_recDate2)
            If dataString <> String.Empty Then .RECDATE2 = Date.Parse(dataString, Globalization.CultureInfo.InvariantCulture)

            .RECTIME2 = _dbEngine.GetFieldValue_Integer(_recTime2)
            .BOOKNO2 = _dbEngine.GetFieldValue_String(_bookNo2)
            .PAGENO2 = _dbEngine.GetFieldValue_String(_pageNo2)
            .INSTRNAME3 = _dbEngine.GetFieldValue_String(_instrName3)
            .ENCUMAMT3 = CDec(_dbEngine.GetFieldValue_Double(_encumAmt3))

            dataString = _dbEngine.GetFieldValue_Date(_instrDate3)
            If dataString <> String.Empty Then .INSTRDATE3 = Date.Parse(dataString, Globalization.CultureInfo.InvariantCulture)

            dataString = _dbEngine.GetFieldValue_Date(_recDate3)
            If dataString <> String.Empty Then .RECDATE3 = Date.Parse(dataString, Globalization.CultureInfo.InvariantCulture)

            .RECTIME3 = _dbEngine.GetFieldValue_Integer(_recTime3)
            .BOOKNO3 = _dbEngine.GetFieldValue_String(_bookNo3)
            .PAGENO3 = _dbEngine.GetFieldValue_String(_pageNo3)

            ' Split premium and the reissue amounts follow the same Double-to-Decimal path as the
            ' other money columns.
            .SPLITPREM = CDec(_dbEngine.GetFieldValue_Double(_splitPrem))
            .SHOPPED = _dbEngine.GetFieldValue_Integer(_shopped)
            .REISSUEPRM = CDec(_dbEngine.GetFieldValue_Double(_reissuePrm))
            .REISSUERMT = CDec(_dbEngine.GetFieldValue_Double(_reissueRmt))
        End With

    End Function ' Get_Field_Values

    ''' <summary>
    ''' Writes into whatever record the engine currently has positioned, so the caller must already
    ''' have called AddRecordStart or locked the record. Strings and memos are always written, even
    ''' when empty. Nullable numbers and dates are written only when they have a value, so a null
    ''' leaves the field as it was. Errors are shown in a message box and then rethrown, so the
    ''' caller does not report success for a partly written record.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As Tilender, ByVal fileNo As String)
        ' Each column is written in order; if one write throws, the columns before it are already
        ' set on the record and the rest are not.
        Try
            ' fileNo must not be Nothing; ToUpper would throw here and the error would be
            ' shown in a message box and rethrown.
            fileNo = fileNo.ToUpper
            With entItem
                ' An empty file number skips the key write, so the positioned record keeps the key
                ' it already has.
                If fileNo <> String.Empty Then _dbEngine.SetFieldValue(_fileNo, fileNo)
                _dbEngine.SetFieldValue(_uwCode, .UWCODE)
                _dbEngine.SetFieldValue(_uwState, .UWSTATE)
                _dbEngine.SetFieldValue(_uwArea, .UWAREA)
                _dbEngine.SetFieldValue(_policyNo, .POLICYNO)
                _dbEngine.SetFieldValue(_estateTyp, .ESTATETYP)
                ' Decimals are converted to Double for the engine, so amounts are stored with
                ' Double precision.
                If .COVERAGE.HasValue Then _dbEngine.SetFieldValue(_coverage, CDbl(.COVERAGE.Value))
                If .PREMIUM.HasValue Then _dbEngine.SetFieldValue(_premium, CDbl(.PREMIUM.Value))
                If .REMITTANCE.HasValue Then _dbEngine.SetFieldValue(_remittance, CDbl(.REMITTANCE.Value))
                ' Dates are sent as month-first text with the EIsDate type, the same shape
                ' Get_Field_Values parses back.
                If .ISSUEDATE.HasValue Then _dbEngine.SetFieldValue(_issueDate, .ISSUEDATE.Value.ToString("MM/dd/yyyy"), DataType.EIsDate)
                If .ISSUETIME.HasValue Then _dbEngine.SetFieldValue(_issueTime, .ISSUETIME.Value)
                If .EFFDATE.HasValue Then _dbEngine.SetFieldValue(_effDate, .EFFDATE.Value.ToString("MM/dd/yyyy"), DataType.EIsDate)

                If .EFFTIME.HasValue Then _dbEngine.SetFieldValue(_effTime, .EFFTIME.Value)

                _dbEngine.SetFieldValue(_instrName, .INSTRNAME)
                If .INSTRDATE.HasValue Then _dbEngine.SetFieldValue(_instrDate, .INSTRDATE.Value.ToString("MM/dd/yyyy"), DataType.EIsDate)
                If .RECDATE.HasValue Then _dbEngine.SetFieldValue(_recDate, .RECDATE.Value.ToString("MM/dd/yyyy"), DataType.EIsDate)
                If .RECTIME.HasValue Then _dbEngine.SetFieldValue(_recTime, .RECTIME.Value)
                _dbEngine.SetFieldValue(_bookNo, .BOOKNO)
                _dbEngine.SetFieldValue(_pageNo, .PAGENO)
                ' Memo columns are written with the EIsMemo type; the other string columns use the
                ' default type.
                _dbEngine.SetFieldValue(_signed, .SIGNED, DataType.EIsMemo)
                _dbEngine.SetFieldValue(_info, .INFO, DataType.EIsMemo)
                If .REISSUEYRS.HasValue Then _dbEngine.SetFieldValue(_reissueYrs, .REISSUEYRS.Value)
                If .REISSUEAMT.HasValue Then _dbEngine.SetFieldValue(_reissueAmt, CDbl(.REISSUEAMT.Value))
                If .SUBSTYRS.HasValue Then _dbEngine.SetFieldValue(_substYrs, .SUBSTYRS.Value)
                If .SUBSTAMT.HasValue Then _dbEngine.SetFieldValue(_substAmt, CDbl(.SUBSTAMT.Value))
                If .EXTENINC.HasValue Then _dbEngine.SetFieldValue(_extenInc, CDbl(.EXTENINC.Value))
                If .EXTENDIS.HasValue Then _dbEngine.SetFieldValue(_extenDis, .EXTENDIS.Value)
                _dbEngine.SetFieldValue(_mtgSecond, .MTGSECOND, DataType.EIsMemo)
                If .LEASEAMT.HasValue Then _dbEngine.SetFieldValue(_leaseAmt, CDbl(.LEASEAMT.Value))
                If .OWN2COVER.HasValue Then _dbEngine.SetFieldValue(_own2Cover, CDbl(.OWN2COVER.Value))
                If .HOMECOVER.HasValue Then _dbEngine.SetFieldValue(_homeCover, CDbl(.HOMECOVER.Value))
                If .HOMEDISCNT.HasValue Then _dbEngine.SetFieldValue(_homeDiscnt, CDbl(.HOMEDISCNT.Value))
                _dbEngine.SetFieldValue(_status, .STATUS)
                If .RSKPREMIUM.HasValue Then _dbEngine.SetFieldValue(_rskPremium, CDbl(.RSKPREMIUM.Value))
                If .CALCTECODE.HasValue Then _dbEngine.SetFieldValue(_calcTeCode, .CALCTECODE.Value)
                _dbEngine.SetFieldValue(_batchId, .BATCHID)
                _dbEngine.SetFieldValue(_agentCode, .AGENTCODE)
                _dbEngine.SetFieldValue(_prevUwArea, .PREVUWAREA)

                _dbEngine.SetFieldValue(_instrName2, .INSTRNAME2)
                If .ENCUMAMT2.HasValue Then _dbEngine.SetFieldValue(_encumAmt2, CDbl(.ENCUMAMT2.Value))
                If .INSTRDATE2.HasValue Then _dbEngine.SetFieldValue(_instrDate2, .INSTRDATE2.Value.ToString("MM/dd/yyyy"), DataType.EIsDate)
                If .RECDATE2.HasValue Then _dbEngine.SetFieldValue(_recDate2, .RECDATE2.Value.ToString("MM/dd/yyyy"), DataType.EIsDate)
                If .RECTIME2.HasValue Then _dbEngine.SetFieldValue(_recTime2, .RECTIME2.Value)
                _dbEngine.SetFieldValue(_bookNo2, .BOOKNO2)
                _dbEngine.SetFieldValue(_pageNo2, .PAGENO2)
                _dbEngine.SetFieldValue(_instrName3, .INSTRNAME3)
                If .ENCUMAMT3.HasValue Then _dbEngine.SetFieldValue(_encumAmt3, CDbl(.ENCUMAMT3.Value))
                If .INSTRDATE3.HasValue Then _dbEngine.SetFieldValue(_instrDate3, .INSTRDATE3.Value.ToString("MM/dd/yyyy"), DataType.EIsDate)
                If .RECDATE3.HasValue Then _dbEngine.SetFieldValue(_recDate3, .RECDATE3.Value.ToString("MM/dd/yyyy"), DataType.EIsDate)
                If .RECTIME3.HasValue Then _dbEngine.SetFieldValue(_recTime3, .RECTIME3.Value)
                _dbEngine.SetFieldValue(_bookNo3, .BOOKNO3)
                _dbEngine.SetFieldValue(_pageNo3, .PAGENO3)

                If .SPLITPREM.HasValue Then _dbEngine.SetFieldValue(_splitPrem, CDbl(.SPLITPREM.Value))
                If .SHOPPED.HasValue Then _dbEngine.SetFieldValue(_shopped, CDbl(.SHOPPED.Value))
                If .REISSUEPRM.HasValue Then _dbEngine.SetFieldValue(_reissuePrm, CDbl(.REISSUEPRM.Value))
                If .REISSUERMT.HasValue Then _dbEngine.SetFieldValue(_reissueRmt, CDbl(.REISSUERMT.Value))
            End With
        Catch ex As Exception
            ' The inner exception is shown when there is one, since it usually carries the
            ' engine's underlying error.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString)
            Else
                MsgBox(ex.ToString)
            End If
            ' A bare Throw keeps the original stack trace for the public method's own rethrow.
            Throw
        End Try
    End Sub ' Set_Field_Values

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Appends a new row built from entItem; returns True only when AddRecordFinish reports
    ''' Success, and False when the table cannot be opened.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As Tilender, ByVal fileNo As String) As Boolean
        AddRecord = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                ' The return code of AddRecordStart is overwritten without being checked, so the
                ' field writes and finish run regardless.
                _retCode = _dbEngine.AddRecordStart(_tiLenders)
                ' If this throws, AddRecordFinish is never reached and the exception passes
                ' through the Finally, which still closes the table.
                Set_Field_Values(entItem, fileNo)
                _retCode = _dbEngine.AddRecordFinish(_tiLenders)
                If _retCode = DbRoutines.RetCode.Success Then AddRecord = True
            End If

        Catch ex As Exception
            Throw
        Finally
            ' The table is closed whether the add succeeded, failed or threw, so no handle leaks
            ' to the next call.
            If _tiLenders <> 0 Then CloseDatabase()
        End Try

        Return AddRecord
    End Function

    ''' <summary>
    ''' Finds the row by file number alone; returns Nothing when the table cannot be opened or no
    ''' row matches.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String) As Tilender
        GetRecord = Nothing

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                ' The FILENO tag must be selected before FindDatabase so the key is compared
                ' against that index.
                _dbEngine.SelectTag(_tiLenders, "FILENO")
                ' PadSearch builds the key from the FILENO column's pointer and the uppercased
                ' value; for example "ab12" is searched as "AB12".
                Dim keyValue As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_tiLenders, keyValue)

                ' Only on Success is the engine positioned on the match, so only then are its
                ' columns copied out.
                If _retCode = DbRoutines.RetCode.Success Then GetRecord = Get_Field_Values()
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiLenders <> 0 Then CloseDatabase()
        End Try

    End Function


    ''' <summary>
    ''' Finds the row by file number, underwriter code and policy number together using the UWPOLNO
    ''' tag.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String, ByVal UWCode As String, ByVal PolicyNo As String) As Tilender
        GetRecord = Nothing

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_tiLenders, "UWPOLNO")
                ' The three parts are joined in file number, underwriter code, policy number order
                ' to match that tag's key; only the file number is uppercased, so the other two
                ' must already be in stored case.
                Dim keyValue As String = _dbEngine.PadSearch(_fileNo, fileNo) _
                        & _dbEngine.PadSearch(_uwCode, UWCode) _
                        & _dbEngine.PadSearch(_policyNo, PolicyNo)
                _retCode = _dbEngine.FindDatabase(_tiLenders, keyValue)

                If _retCode = DbRoutines.RetCode.Success Then GetRecord = Get_Field_Values()
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiLenders <> 0 Then CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Writes entItem over the row with this file number, or appends a new row when none exists, so
    ''' it acts as add-or-update.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As Tilender, ByVal fileNo As String) As Boolean
        UpdateRecord = False

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_tiLenders, "FILENO")
                ' SeekDatabase takes the column pointer and raw value rather than a key built with
                ' PadSearch, unlike the FindDatabase lookups elsewhere.
                _retCode = _dbEngine.SeekDatabase(_tiLenders, _fileNo, fileNo)
                If _retCode = DbRoutines.RetCode.Success Then    ' Record found.
                    ' When the lock is refused, nothing is written and the method returns False.
                    If _dbEngine.LockTheRecord(_tiLenders) = True Then
                        Set_Field_Values(entItem, fileNo)
                        ' The record is written to the table through the unlock call, so its
                        ' return code decides the result.
                        _retCode = _dbEngine.UnlockTheRecord(_tiLenders)
                        If _retCode = DbRoutines.RetCode.Success Then UpdateRecord = True
                    End If
                Else
                    ' Not found leads to an insert with the same field values, so callers cannot
                    ' tell an add from an update by the result.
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
    ''' Sets the policy number and, when a date is given, the effective date and time on the row
    ''' with this file number. A missing row or a refused lock changes nothing and raises no error,
    ''' so the caller gets no sign of either.
    ''' </summary>
    Public Sub UpdatePolicyInformation(ByVal fileNo As String, ByVal policyNo As String, ByVal effectiveDate As Date?)
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_tiLenders, "FILENO")
                Dim keyValue As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_tiLenders, keyValue)
                If _retCode = DbRoutines.RetCode.Success Then
                    If _dbEngine.LockTheRecord(_tiLenders) Then
                        ' The policy number is written on every successful lock, even when no
                        ' effective date is passed.
                        _dbEngine.SetFieldValue(_policyNo, policyNo)
                        If effectiveDate.HasValue Then
                            Dim eff As Date = effectiveDate.Value
                            _dbEngine.SetFieldValue(_effDate, eff.ToString("MM/dd/yyyy"), DataType.EIsDate)
                            ' The time of day becomes an HHmmss integer, for example 2:05:09 PM
                            ' gives "140509" and so 140509, and midnight gives 0.
                            _dbEngine.SetFieldValue(_effTime, CInt(eff.ToString("HHmmss")))
                        End If

                        ' The unlock's return code is kept but not reported, since this is a Sub.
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
    ''' Ensures a row exists for the file number and sets its underwriter code, state, area, agent
    ''' code and batch id. Every other column is kept on an existing row and taken from a blank new
    ''' record otherwise. Returns True only when the final finish or unlock call succeeds.
    ''' </summary>
    Public Function AddUpdateRecord(ByVal fileNo As String, ByVal uwCode As String, ByVal uwState As String, ByVal uwArea As String, ByVal UWAgentCode As String, ByVal BatchID As String) As Boolean
        AddUpdateRecord = False

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_tiLenders, "FILENO")
                ' The seek only decides between the insert and update branches; the update branch
                ' positions the record again with its own find.
                _retCode = _dbEngine.SeekDatabase(_tiLenders, _fileNo, fileNo)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_tiLenders)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Dim p As Tilender
                        ' Reading right after AddRecordStart captures the new record's blank
                        ' values. Empty dates come back null, so Set_Field_Values skips them,
                        ' while numbers and strings are written back as read.
                        p = Get_Field_Values()
                        p.UWAREA = uwArea
                        p.UWCODE = uwCode
                        p.UWSTATE = uwState
                        p.AGENTCODE = UWAgentCode
                        p.BATCHID = BatchID

                        Set_Field_Values(p, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_tiLenders)
                        If _retCode = DbRoutines.RetCode.Success Then AddUpdateRecord = True

                    End If
                Else
                    ' The record is found again with a padded key so it is positioned through the
                    ' same FindDatabase path that GetRecord uses.
                    _dbEngine.SelectTag(_tiLenders, "FILENO")
                    Dim keyValue As String = _dbEngine.PadSearch(_fileNo, fileNo)
                    _retCode = _dbEngine.FindDatabase(_tiLenders, keyValue)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Dim p As Tilender
                        ' The current values are read before locking so that the write-back
                        ' reproduces every column except the five replaced below.
                        p = Get_Field_Values()
                        If _dbEngine.LockTheRecord(_tiLenders) = True Then
                            p.UWAREA = uwArea
                            p.UWCODE = uwCode
                            p.UWSTATE = uwState
                            p.AGENTCODE = UWAgentCode
                            p.BATCHID = BatchID

                            ' Set_Field_Values rewrites all columns from p, so any column whose
                            ' read failed goes back as its Initialize_Field_Values default rather
                            ' than its stored value.
                            Set_Field_Values(p, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_tiLenders)
                            If _retCode = DbRoutines.RetCode.Success Then AddUpdateRecord = True
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiLenders <> 0 Then CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when the engine hands back a nonzero handle, and then refreshes every
    ''' column pointer for that handle.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        ' The file name is appended directly to _dataPath, so, for example, a path ending in a
        ' backslash yields that folder's TILENDERS.DBF.
        _tiLenders = _dbEngine.OpenDatabase(_dataPath & "TILENDERS.DBF")
        If _tiLenders = 0 Then
            OpenDatabase = False
        Else
            Set_Field_Pointers()
            OpenDatabase = True
        End If
    End Function 'OpenDatabase

    ''' <summary>
    ''' Resetting the handle to 0 marks the table as closed, so repeated calls are harmless and the
    ''' Finally blocks skip closing again.
    ''' </summary>
    Private Sub CloseDatabase()
        If _tiLenders <> 0 Then _dbEngine.CloseDatabase(_tiLenders)
        _tiLenders = 0
    End Sub ' CloseDatabase

#End Region

End Class ' TiLendersDAL
