' Reads and writes owner-policy records in the TIOWNERS.DBF table through a shared DbRoutines
' engine, with each row mapped to a TIOwner entity and found by an upper-cased FILENO key. Each
' public method opens the table with OpenDatabase, works on one record, and closes the table in a
' Finally block. OpenDatabase also resolves every column pointer through Set_Field_Pointers. Reads
' go through Get_Field_Values, which fills an entity first defaulted by Initialize_Field_Values.
' Writes go through Set_Field_Values, which is called only after AddRecordStart or after a
' successful LockTheRecord. The table handle and pointers are instance fields that each open
' overwrites, so overlapping calls on one instance would share them.
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem

Imports CALMENO.DAL.EDMX.Models

Public Class TiOwnersDAL

  ''' <summary>
  ''' Engine supplied by the constructor; every open, seek, read, write, lock and close in this
  ''' class goes through it.
  ''' </summary>
  Private _dbEngine As DbRoutines = Nothing

  ''' <summary>
  ''' Table handle returned by the engine; zero means the table is not open, and both CloseDatabase
  ''' and every Finally block test for that before closing.
  ''' </summary>
  Private _tiOwners As Integer = 0
  Private _dataPath As String = String.Empty
  ''' <summary>
  ''' Holds the code of the most recent engine call. Each step overwrites it, and only the code from
  ''' the step that decides the result is compared with DbRoutines.RetCode.Success.
  ''' </summary>
  Private _retCode As Short = 0

  ''' <summary>
  ''' Column pointers resolved by Set_Field_Pointers for the current handle. They stay zero until
  ''' the table has been opened once, and they are passed back to the engine's getters and setters
  ''' to name a column.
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
  ''' dataPath is joined directly to "TIOWNERS.DBF" in OpenDatabase, so it must already end with a
  ''' path separator; for example, "data\" gives "data\TIOWNERS.DBF", while "data" would give
  ''' "dataTIOWNERS.DBF".
  ''' </summary>
  Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
    _dataPath = dataPath
    _dbEngine = dbEngine
  End Sub

  ''' <summary>
  ''' Builds the blank entity used for new records and as the starting point for reads. Text columns
  ''' get empty strings, amounts get 0.0, counts get 0 and time columns get -1. The date columns,
  ''' fileNo and status are not assigned here.
  ''' </summary>
  Public Function Initialize_Field_Values() As TIOwner
    Dim entItem As New TIOwner

    entItem.uwCode = String.Empty
    entItem.uwState = String.Empty
    entItem.uwArea = String.Empty
    entItem.policyNo = String.Empty
    entItem.estateTyp = String.Empty
    entItem.coverage = 0.0
    entItem.premium = 0.0
    entItem.remittance = 0.0
    ' Time columns are set to -1 rather than left unset. Set_Field_Values writes any time value
    ' that HasValue, so a default entity stores -1 in ISSUETIME while an unassigned ISSUEDATE is
    ' skipped.
    entItem.issueTime = -1
    entItem.effTime = -1
    entItem.instrName = String.Empty
    entItem.recTime = -1
    entItem.bookNo = String.Empty
    entItem.pageNo = String.Empty
    entItem.signed = String.Empty
    entItem.info = String.Empty
    entItem.reissueYrs = 0
    entItem.reissueAmt = 0.0
    entItem.own2Cover = 0.0
    entItem.homeCover = 0.0
    entItem.homeDiscnt = 0.0
    entItem.rskPremium = 0.0
    entItem.calcTeCode = 0
    entItem.batchID = String.Empty
    entItem.agentCode = String.Empty
    entItem.prevUwArea = String.Empty

    entItem.instrName2 = String.Empty
    entItem.encumAmt2 = 0.0
    entItem.recTime2 = -1
    entItem.bookNo2 = String.Empty
    entItem.pageNo2 = String.Empty

    entItem.instrName3 = String.Empty
    entItem.encumAmt3 = 0.0
    entItem.recTime3 = -1
    entItem.bookNo3 = String.Empty
    entItem.pageNo3 = String.Empty

    entItem.splitPrem = 0.0
    entItem.reissuePrm = 0.0
    entItem.reissueRmt = 0.0
    Return entItem
  End Function

  ''' <summary>
  ''' Looks up each column by name on the currently open handle, so it only works after OpenDatabase
  ''' has set _tiOwners to a nonzero value. Any exception is rethrown unchanged; the calling public
  ''' method then closes the table in its Finally block.
  ''' </summary>
  Private Sub Set_Field_Pointers()
    Try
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
  ''' Copies the engine's current record into a new entity. The record may have been positioned by
  ''' FindDatabase, or it may be a fresh buffer after AddRecordStart. Because of On Error Resume
  ''' Next, a getter or Date.Parse that throws only skips that one assignment. The property then
  ''' keeps its Initialize_Field_Values default, and reading continues with the next column.
  ''' </summary>
  Private Function Get_Field_Values() As TIOwner
    On Error Resume Next
    Dim itemTiOwner As TIOwner = Initialize_Field_Values()
    With itemTiOwner
      .fileNo = _dbEngine.GetFieldValue_String(_fileNo)
      .uwCode = _dbEngine.GetFieldValue_String(_uwCode)
      .uwState = _dbEngine.GetFieldValue_String(_uwState)
      .uwArea = _dbEngine.GetFieldValue_String(_uwArea)
      .policyNo = _dbEngine.GetFieldValue_String(_policyNo)
      .estateTyp = _dbEngine.GetFieldValue_String(_estateTyp)
      .coverage = _dbEngine.GetFieldValue_Double(_coverage)
      .premium = _dbEngine.GetFieldValue_Double(_premium)
      .remittance = _dbEngine.GetFieldValue_Double(_remittance)

      ' The date getter returns text. An empty string leaves the date property unset. Any other
      ' value is parsed with the invariant culture, so "03/15/2021" becomes 15 March 2021, which
      ' matches the MM/dd/yyyy text that Set_Field_Values writes.
      Dim fieldDateString As String = _dbEngine.GetFieldValue_Date(_issueDate)
      If fieldDateString <> String.Empty Then
        .issueDate = Date.Parse(fieldDateString, Globalization.CultureInfo.InvariantCulture)
      End If
      ' Times are read as integers, so a value stored from UpdatePolicyInformation, such as
      ' 140509, comes back as that number and not as a time of day.
      .issueTime = _dbEngine.GetFieldValue_Integer(_issueTime)
      fieldDateString = _dbEngine.GetFieldValue_Date(_effDate)
      If fieldDateString <> String.Empty Then
        .effDate = Date.Parse(fieldDateString, Globalization.CultureInfo.InvariantCulture)
      End If
      .effTime = _dbEngine.GetFieldValue_Integer(_effTime)
      .instrName = _dbEngine.GetFieldValue_String(_instrName)
      fieldDateString = _dbEngine.GetFieldValue_Date(_instrDate)
      If fieldDateString <> String.Empty Then
        .instrDate = Date.Parse(fieldDateString, Globalization.CultureInfo.InvariantCulture)
      End If
      fieldDateString = _dbEngine.GetFieldValue_Date(_recDate)
      If fieldDateString <> String.Empty Then
        .recDate = Date.Parse(fieldDateString, Globalization.CultureInfo.InvariantCulture)
      End If
      .recTime = _dbEngine.GetFieldValue_Integer(_recTime)
      .bookNo = _dbEngine.GetFieldValue_String(_bookNo)
      .pageNo = _dbEngine.GetFieldValue_String(_pageNo)
      ' SIGNED and INFO are memo columns, so they are read with the memo getter rather than the
      ' character getter used for other text.
      .signed = _dbEngine.GetFieldValue_Memo(_signed)
      .info = _dbEngine.GetFieldValue_Memo(_info)
      .reissueYrs = _dbEngine.GetFieldValue_Integer(_reissueYrs)
      .reissueAmt = _dbEngine.GetFieldValue_Double(_reissueAmt)
      .own2Cover = _dbEngine.GetFieldValue_Double(_own2Cover)
      .homeCover = _dbEngine.GetFieldValue_Double(_homeCover)
      .homeDiscnt = _dbEngine.GetFieldValue_Double(_homeDiscnt)
      .status = _dbEngine.GetFieldValue_String(_status)
      .rskPremium = _dbEngine.GetFieldValue_Double(_rskPremium)
      .calcTeCode = _dbEngine.GetFieldValue_Integer(_calcTeCode)
      .batchID = _dbEngine.GetFieldValue_String(_batchId)
      .agentCode = _dbEngine.GetFieldValue_String(_agentCode)
      .prevUwArea = _dbEngine.GetFieldValue_String(_prevUwArea)
      .instrName2 = _dbEngine.GetFieldValue_String(_instrName2)
      .encumAmt2 = _dbEngine.GetFieldValue_Double(_encumAmt2)
      fieldDateString = _dbEngine.GetFieldValue_Date(_instrDate2)
      If fieldDateString <> String.Empty Then
        .instrDate2 = Date.Parse(fieldDateString, Globalization.CultureInfo.InvariantCulture)
      End If
      fieldDateString = _dbEngine.GetFieldValue_Date(_recDate2)
      If fieldDateString <> String.Empty Then
        .recDate2 = Date.Parse(fieldDateString, Globalization.CultureInfo.InvariantCulture)
      End If
      .recTime2 = _dbEngine.GetFieldValue_Integer(_recTime2)
      .bookNo2 = _dbEngine.GetFieldValue_String(_bookNo2)
      .pageNo2 = _dbEngine.GetFieldValue_String(_pageNo2)
      .instrName3 = _dbEngine.GetFieldValue_String(_instrName3)
      .encumAmt3 = _dbEngine.GetFieldValue_Double(_encumAmt3)
      fieldDateString = _dbEngine.GetFieldValue_Date(_instrDate3)
      If fieldDateString <> String.Empty Then
        .instrDate3 = Date.Parse(fieldDateString, Globalization.CultureInfo.InvariantCulture)
      End If
      fieldDateString = _dbEngine.GetFieldValue_Date(_recDate3)
      If fieldDateString <> String.Empty Then
        .recDate3 = Date.Parse(fieldDateString, Globalization.CultureInfo.InvariantCulture)
      End If
      .recTime3 = _dbEngine.GetFieldValue_Integer(_recTime3)
      .bookNo3 = _dbEngine.GetFieldValue_String(_bookNo3)
      .pageNo3 = _dbEngine.GetFieldValue_String(_pageNo3)
      .splitPrem = _dbEngine.GetFieldValue_Double(_splitPrem)
      .reissuePrm = _dbEngine.GetFieldValue_Double(_reissuePrm)
      .reissueRmt = _dbEngine.GetFieldValue_Double(_reissueRmt)
    End With
    Return itemTiOwner
  End Function

  ''' <summary>
  ''' Writes the entity into the engine's current record buffer. The caller must already have
  ''' started an add or locked a found record. Character and memo values are always written, even
  ''' when empty. Nullable numbers, times and dates are written only when they have a value, so
  ''' Nothing leaves the stored column as it was.
  ''' </summary>
  Private Sub Set_Field_Values(ByVal entTiowner As TIOwner, ByVal fileNo As String)
    Try
      ' A Nothing fileNo throws a NullReferenceException here, which the Catch rethrows.
      ' Upper-casing keeps stored keys consistent with the upper-cased keys used for searching.
      fileNo = fileNo.ToUpper
      With entTiowner
        ' FILENO is written only for a non-empty key, so an empty fileNo leaves the record's
        ' existing key unchanged.
        If fileNo <> String.Empty Then
          _dbEngine.SetFieldValue(_fileNo, fileNo, FieldType.Character)
        End If
        _dbEngine.SetFieldValue(_uwCode, .uwCode, FieldType.Character)
        _dbEngine.SetFieldValue(_uwState, .uwState, FieldType.Character)
        _dbEngine.SetFieldValue(_uwArea, .uwArea, FieldType.Character)
        _dbEngine.SetFieldValue(_policyNo, .policyNo, FieldType.Character)
        _dbEngine.SetFieldValue(_estateTyp, .estateTyp, FieldType.Character)
        If .coverage.HasValue Then _dbEngine.SetFieldValue(_coverage, .coverage.Value)
        If .premium.HasValue Then _dbEngine.SetFieldValue(_premium, .premium.Value)
        If .remittance.HasValue Then _dbEngine.SetFieldValue(_remittance, .remittance.Value)
        ' Dates are stored as MM/dd/yyyy text with the Dates field type; for example, 15 March
        ' 2021 is written as "03/15/2021".
        If .issueDate.HasValue Then _dbEngine.SetFieldValue(_issueDate, .issueDate.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
        If .issueTime.HasValue Then _dbEngine.SetFieldValue(_issueTime, .issueTime.Value)
        If .effDate.HasValue Then _dbEngine.SetFieldValue(_effDate, .effDate.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
        If .effTime.HasValue Then _dbEngine.SetFieldValue(_effTime, .effTime.Value)
        _dbEngine.SetFieldValue(_instrName, .instrName, FieldType.Character)
        If .instrDate.HasValue Then _dbEngine.SetFieldValue(_instrDate, .instrDate.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
        If .recDate.HasValue Then _dbEngine.SetFieldValue(_recDate, .recDate.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
        If .recTime.HasValue Then _dbEngine.SetFieldValue(_recTime, .recTime.Value)
        _dbEngine.SetFieldValue(_bookNo, .bookNo, FieldType.Character)
        _dbEngine.SetFieldValue(_pageNo, .pageNo, FieldType.Character)
        _dbEngine.SetFieldValue(_signed, .signed, FieldType.Memo)
        _dbEngine.SetFieldValue(_info, .info, FieldType.Memo)
        If .own2cover.HasValue Then _dbEngine.SetFieldValue(_own2Cover, .own2Cover.Value)
        If .homeCover.HasValue Then _dbEngine.SetFieldValue(_homeCover, .homeCover.Value)
        If .homeDiscnt.HasValue Then _dbEngine.SetFieldValue(_homeDiscnt, .homeDiscnt.Value)
        _dbEngine.SetFieldValue(_status, .status, FieldType.Character)
        If .rskPremium.HasValue Then _dbEngine.SetFieldValue(_rskPremium, .rskPremium.Value)
        If .calcTeCode.HasValue Then _dbEngine.SetFieldValue(_calcTeCode, .calcTeCode.Value)
        _dbEngine.SetFieldValue(_batchId, .batchID, FieldType.Character)
        _dbEngine.SetFieldValue(_agentCode, .agentCode, FieldType.Character)
        If .reissueYrs.HasValue Then _dbEngine.SetFieldValue(_reissueYrs, .reissueYrs.Value)
        If .reissueAmt.HasValue Then _dbEngine.SetFieldValue(_reissueAmt, .reissueAmt.Value)
        _dbEngine.SetFieldValue(_prevUwArea, .prevUwArea, FieldType.Character)
        _dbEngine.SetFieldValue(_instrName2, .instrName2, FieldType.Character)
        If .encumAmt2.HasValue Then _dbEngine.SetFieldValue(_encumAmt2, .encumAmt2.Value)
        If .instrDate2.HasValue Then _dbEngine.SetFieldValue(_instrDate2, .instrDate2.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
        If .recDate2.HasValue Then _dbEngine.SetFieldValue(_recDate2, .recDate2.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
        If .recTime2.HasValue Then _dbEngine.SetFieldValue(_recTime2, .recTime2.Value)
        _dbEngine.SetFieldValue(_bookNo2, .bookNo2, FieldType.Character)
        _dbEngine.SetFieldValue(_pageNo2, .pageNo2, FieldType.Character)
        _dbEngine.SetFieldValue(_instrName3, .instrName3, FieldType.Character)
        If .encumAmt3.HasValue Then _dbEngine.SetFieldValue(_encumAmt3, .encumAmt3.Value)
        If .instrDate3.HasValue Then _dbEngine.SetFieldValue(_instrDate3, .instrDate3.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
        If .recDate3.HasValue Then _dbEngine.SetFieldValue(_recDate3, .recDate3.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
        If .recTime3.HasValue Then _dbEngine.SetFieldValue(_recTime3, .recTime3.Value)
        _dbEngine.SetFieldValue(_bookNo3, .bookNo3, FieldType.Character)
        _dbEngine.SetFieldValue(_pageNo3, .pageNo3, FieldType.Character)
        If .splitPrem.HasValue Then _dbEngine.SetFieldValue(_splitPrem, .splitPrem.Value)
        If .reissuePrm.HasValue Then _dbEngine.SetFieldValue(_reissuePrm, .reissuePrm.Value)
        If .reissueRmt.HasValue Then _dbEngine.SetFieldValue(_reissueRmt, .reissueRmt.Value)
      End With
    Catch ex As Exception
      Throw
    End Try
  End Sub

  ''' <summary>
  ''' Appends a new record: it opens the table, starts the add, writes the entity's fields, then
  ''' finishes the add. Only the code from AddRecordFinish decides the result, so the method returns
  ''' True just when that step reports success. It returns False if the table cannot be opened.
  ''' </summary>
  Public Function AddRecord(ByVal entItem As TIOwner, ByVal fileNo As String) As Boolean
    Dim success As Boolean = False
    Try
      fileNo = fileNo.ToUpper
      If OpenDatabase() Then
        _retCode = _dbEngine.AddRecordStart(_tiOwners)
        Set_Field_Values(entItem, fileNo)
        _retCode = _dbEngine.AddRecordFinish(_tiOwners)
        If (_retCode = DbRoutines.RetCode.Success) Then
          success = True
        End If
      End If
    Catch ex As Exception
      Throw
    Finally
      ' Closing in Finally releases the table both on a normal return and when an exception is
      ' rethrown. The zero test skips the close when the open failed.
      If _tiOwners <> 0 Then CloseDatabase()
    End Try
    Return success
  End Function

  ''' <summary>
  ''' Looks up the record whose FILENO tag matches the upper-cased key built by PadSearch. It
  ''' returns Nothing when the table cannot be opened or no record matches, and a filled entity
  ''' otherwise.
  ''' </summary>
  Public Function GetRecord(ByVal fileNo As String) As TIOwner
    Dim itemTiOwner As TIOwner = Nothing
    Try
      fileNo = fileNo.ToUpper
      If OpenDatabase() Then
        _dbEngine.SelectTag(_tiOwners, "FILENO")
        Dim tagSearch As String = _dbEngine.PadSearch(_fileNo, fileNo)
        _retCode = _dbEngine.FindDatabase(_tiOwners, tagSearch)
        If _retCode = DbRoutines.RetCode.Success Then
          itemTiOwner = Get_Field_Values()
        End If
      End If
    Catch ex As Exception
      Throw
    Finally
      If _tiOwners <> 0 Then CloseDatabase()
    End Try
    Return itemTiOwner
  End Function

  ''' <summary>
  ''' Works as an upsert. If SeekDatabase finds the key, the record is locked, overwritten and
  ''' unlocked, and success depends on the unlock code; if the lock fails, nothing is written and
  ''' the result is False. If no record is found, a new one is appended, just as AddRecord does.
  ''' </summary>
  Public Function UpdateRecord(ByVal entItem As TIOwner, ByVal fileNo As String) As Boolean
    Dim success As Boolean = False
    Try
      fileNo = fileNo.ToUpper
      If OpenDatabase() Then
        _dbEngine.SelectTag(_tiOwners, "FILENO")
        _retCode = _dbEngine.SeekDatabase(_tiOwners, _fileNo, fileNo)
        If _retCode = DbRoutines.RetCode.Success Then
          If _dbEngine.LockTheRecord(_tiOwners) Then
            Set_Field_Values(entItem, fileNo)
            _retCode = _dbEngine.UnlockTheRecord(_tiOwners)
            If (_retCode = DbRoutines.RetCode.Success) Then
              success = True
            End If
          End If
        Else
          ' When the key is not found, this path appends the entity as a new record, with FILENO
          ' taken from fileNo.
          _retCode = _dbEngine.AddRecordStart(_tiOwners)
          Set_Field_Values(entItem, fileNo)
          _retCode = _dbEngine.AddRecordFinish(_tiOwners)
          If (_retCode = DbRoutines.RetCode.Success) Then
            success = True
          End If
        End If
      End If
    Catch ex As Exception
      Throw
    Finally
      If _tiOwners <> 0 Then CloseDatabase()
    End Try
    Return success
  End Function

  ''' <summary>
  ''' Changes only POLICYNO and, when effectiveDate is given, EFFDATE and EFFTIME on an existing
  ''' record. It returns no result, so a missing record, a failed lock or a failed unlock goes
  ''' unreported.
  ''' </summary>
  Public Sub UpdatePolicyInformation(ByVal fileNo As String, ByVal policyNo As String, ByVal effectiveDate As DateTime?)
    Try
      fileNo = fileNo.ToUpper
      If OpenDatabase() Then
        _dbEngine.SelectTag(_tiOwners, "FILENO")
        Dim tagSearch As String = _dbEngine.PadSearch(_fileNo, fileNo)
        _retCode = _dbEngine.FindDatabase(_tiOwners, tagSearch)
        If _retCode = DbRoutines.RetCode.Success Then
          If _dbEngine.LockTheRecord(_tiOwners) Then
            _dbEngine.SetFieldValue(_policyNo, policyNo, FieldType.Character)
            If effectiveDate.HasValue Then
              With effectiveDate.Value
                _dbEngine.SetFieldValue(_effDate, .ToString("MM/dd/yyyy"), FieldType.Dates)
                ' The time is stored as an HHmmss integer. For example, 14:05:09 becomes "140509",
                ' which is 140509, and 09:05:00 becomes "090500", which CInt turns into 90500.
                _dbEngine.SetFieldValue(_effTime, CInt(.ToString("HHmmss")))
              End With
            End If
            _retCode = _dbEngine.UnlockTheRecord(_tiOwners)
          End If
        End If
      End If
    Catch ex As Exception
      Throw
    Finally
      If _tiOwners <> 0 Then CloseDatabase()
    End Try
  End Sub

  ''' <summary>
  ''' Sets only the underwriter code, state, area, agent code and batch ID for a FILENO. It does
  ''' this by reading the whole record into an entity, changing those five properties and writing
  ''' every column back. Untouched columns are therefore rewritten with the values just read, and
  ''' dates go through the MM/dd/yyyy round trip.
  ''' </summary>
  Public Function AddUpdateRecord(ByVal fileNo As String, ByVal uwCode As String, ByVal uwState As String, ByVal uwArea As String, ByVal UWAgentCode As String,
                                  ByVal BatchID As String) As Boolean
    Dim success As Boolean = False
    Try
      fileNo = fileNo.ToUpper
      If OpenDatabase() Then
        _dbEngine.SelectTag(_tiOwners, "FILENO")
        _retCode = _dbEngine.SeekDatabase(_tiOwners, _fileNo, fileNo)
        If _retCode <> DbRoutines.RetCode.Success Then ' NOT FOUND THEN ADD IT
          _retCode = _dbEngine.AddRecordStart(_tiOwners)
          If _retCode = DbRoutines.RetCode.Success Then
            ' Reads the blank buffer of the record being added, so that Set_Field_Values writes
            ' back what the new row already holds for every column except the five set below.
            Dim itemTiOwner As TIOwner = Get_Field_Values()
            itemTiOwner.uwArea = uwArea
            itemTiOwner.uwCode = uwCode
            itemTiOwner.uwState = uwState
            itemTiOwner.agentCode = UWAgentCode
            itemTiOwner.batchID = BatchID
            Set_Field_Values(itemTiOwner, fileNo)
            _retCode = _dbEngine.AddRecordFinish(_tiOwners)
            If (_retCode = DbRoutines.RetCode.Success) Then
              success = True
            End If
          End If
        Else
          ' After a successful seek, the record is located again with PadSearch and FindDatabase
          ' before it is read and locked.
          _dbEngine.SelectTag(_tiOwners, "FILENO")
          Dim tagSearch As String = _dbEngine.PadSearch(_fileNo, fileNo)
          _retCode = _dbEngine.FindDatabase(_tiOwners, tagSearch)
          If _retCode = DbRoutines.RetCode.Success Then  ' FOUND THEN LOCK AND UPDATE IT
            ' The record is read before it is locked, and the values read here are what
            ' Set_Field_Values writes back for every column not reassigned below.
            Dim itemTiOwner As TIOwner = Get_Field_Values()
            If _dbEngine.LockTheRecord(_tiOwners) Then
              itemTiOwner.uwArea = uwArea
              itemTiOwner.uwCode = uwCode
              itemTiOwner.uwState = uwState
              itemTiOwner.agentCode = UWAgentCode
              itemTiOwner.batchID = BatchID
              Set_Field_Values(itemTiOwner, fileNo)
              _retCode = _dbEngine.UnlockTheRecord(_tiOwners)
              If (_retCode = DbRoutines.RetCode.Success) Then
                success = True
              End If
            End If
          End If
        End If
      End If
    Catch ex As Exception
      Throw
    Finally
      If _tiOwners <> 0 Then CloseDatabase()
    End Try
    Return success
  End Function

  ''' <summary>
  ''' Opens TIOWNERS.DBF under _dataPath. A zero handle means failure, so the method returns False
  ''' without resolving pointers. Otherwise it re-resolves every column pointer, because
  ''' GetFieldPointer takes the handle returned by this open.
  ''' </summary>
  Private Function OpenDatabase() As Boolean
    _tiOwners = _dbEngine.OpenDatabase(_dataPath & "TIOWNERS.DBF")
    If (_tiOwners = 0) Then
      Return False
    End If
    Set_Field_Pointers()
    Return True
  End Function

  ''' <summary>
  ''' Resetting the handle to zero lets the Finally blocks and later calls see that the table is
  ''' closed; calling this again when already closed only resets the zero.
  ''' </summary>
  Private Sub CloseDatabase()
    If (_tiOwners <> 0) Then
      _dbEngine.CloseDatabase(_tiOwners)
    End If
    _tiOwners = 0
  End Sub

End Class
