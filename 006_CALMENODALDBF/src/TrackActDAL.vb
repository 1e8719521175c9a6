' Reads and writes two dBASE-style tables through a shared DbRoutines engine. TRACKACT holds
' activity rows keyed by file number and activity code, and TRACKMSTR holds track rows keyed by
' code. Each public call opens its table from the data path, which also refreshes the field
' pointers. It then selects an index tag, moves to a record with a padded search key or a
' top-and-skip walk, reads or writes that record, and closes the table in a Finally. The table
' handle, field pointers and last return code are instance fields, so calls on one instance must
' not overlap.
Imports CALMENO.DAL.EDMX

Public Class TrackActDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open TRACKACT table; 0 means not open, and every Finally tests it before
    ''' closing.
    ''' </summary>
    Private _trackAct As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last code returned by the engine; the read and delete loops go on only while it equals
    ''' DbRoutines.RetCode.Success.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Field pointers are only valid for the handle they were fetched with, so Set_Field_Pointers
    ''' refills them after every open.
    ''' </summary>
    Private _tactFileNo As Integer = 0 'TACTFILENO char(10)
    Private _tactCode As Integer = 0 'TACTCODE char(8)
    Private _tactOper As Integer = 0 'TACTOPER numeric(4)
    Private _tactStDate As Integer = 0 'TACTSTDATE date ' DBF and APP DATE MM-DD-YYYY
    Private _tactStTime As Integer = 0 'TACTSTTIME numeric(6)
    Private _tactEdDate As Integer = 0 'TACTEDDATE date ' DBF and APP DATE MM-DD-YYYY
    Private _tactEdTime As Integer = 0 'TACTEDTIME numeric(6)
    Private _tactElapsd As Integer = 0 'TACTELAPSD char(15)
    Private _tactManger As Integer = 0 'TACTMANGER numeric(3)
    Private _tactNdDate As Integer = 0 'TACTNDDATE date ' DBF and APP DATE MM-DD-YYYY
    Private _tactNdTime As Integer = 0 'TACTNDTIME numeric(6)
    Private _tactNotes As Integer = 0 'TACTNOTES memo

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Builds a blank TRACKACT in which the three time fields start at -1 and the dates are left
    ''' unset. Get_Field_Values overwrites every non-date field it reads, so after a successful read
    ''' only an unset date keeps its starting value.
    ''' </summary>
    Private Function Initialize_Field_Values() As TRACKACT
        Dim actRec As New TRACKACT
        actRec.TACTCODE = String.Empty
        actRec.TACTOPER = 0
        actRec.TACTSTTIME = -1
        actRec.TACTEDTIME = -1
        actRec.TACTELAPSD = String.Empty
        actRec.TACTMANGER = 0
        actRec.TACTNDTIME = -1
        actRec.TACTNOTES = String.Empty

        Return actRec
    End Function

    ''' <summary>
    ''' Resolves each field name to a pointer on the current _trackAct handle. It must run after a
    ''' successful open and before any GetFieldValue or SetFieldValue call, which is why
    ''' OpenDatabase calls it.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _tactFileNo = _dbEngine.GetFieldPointer(_trackAct, "TACTFILENO") 'TACTFILENO char(10)
            _tactCode = _dbEngine.GetFieldPointer(_trackAct, "TACTCODE") 'TACTCODE char(8)
            _tactOper = _dbEngine.GetFieldPointer(_trackAct, "TACTOPER") 'TACTOPER numeric(4)
            _tactStDate = _dbEngine.GetFieldPointer(_trackAct, "TACTSTDATE") 'TACTSTDATE date ' DBF and APP DATE MM-DD-YYYY
            _tactStTime = _dbEngine.GetFieldPointer(_trackAct, "TACTSTTIME") 'TACTSTTIME numeric(6)
            _tactEdDate = _dbEngine.GetFieldPointer(_trackAct, "TACTEDDATE") 'TACTEDDATE date ' DBF and APP DATE MM-DD-YYYY
            _tactEdTime = _dbEngine.GetFieldPointer(_trackAct, "TACTEDTIME") 'TACTEDTIME numeric(6)
            _tactElapsd = _dbEngine.GetFieldPointer(_trackAct, "TACTELAPSD") 'TACTELAPSD char(15)
            _tactManger = _dbEngine.GetFieldPointer(_trackAct, "TACTMANGER") 'TACTMANGER numeric(3)
            _tactNdDate = _dbEngine.GetFieldPointer(_trackAct, "TactNdDate") 'TACTNDDATE date ' DBF and APP DATE MM-DD-YYYY
            _tactNdTime = _dbEngine.GetFieldPointer(_trackAct, "TACTNDTIME") 'TACTNDTIME numeric(6)
            _tactNotes = _dbEngine.GetFieldPointer(_trackAct, "TACTNOTES") 'TACTNOTES memo
        Catch oException As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Copies the record the engine is positioned on into a new TRACKACT. Each date comes back as a
    ''' string and is parsed only when it is not empty, so a blank date stays unset instead of
    ''' failing Date.Parse. The file number is not read back into the entity.
    ''' </summary>
    Private Function Get_Field_Values() As TRACKACT
        Dim actRec As TRACKACT = Initialize_Field_Values()

        Try
            With actRec
                .TACTCODE = _dbEngine.GetFieldValue_String(_tactCode) 'TACTCODE char(8)
                .TACTOPER = _dbEngine.GetFieldValue_Integer(_tactOper) 'TACTOPER numeric(4)

                Dim sDate As String = _dbEngine.GetFieldValue_Date(_tactStDate) 'TACTSTDATE date ' DBF and APP DATE MM-DD-YYYY
                ' The invariant culture keeps the parse month-first whatever the machine's
                ' regional settings, matching the MM-DD-YYYY field format.
                If Not sDate = String.Empty Then .TACTSTDATE = Date.Parse(sDate, Globalization.CultureInfo.InvariantCulture)
                .TACTSTTIME = _dbEngine.GetFieldValue_Integer(_tactStTime) 'TACTSTTIME numeric(6)

                sDate = _dbEngine.GetFieldValue_Date(_tactNdDate) 'TACTNDDATE date ' DBF and APP DATE MM-DD-YYYY
                If Not sDate = String.Empty Then .TACTNDDATE = Date.Parse(sDate, Globalization.CultureInfo.InvariantCulture)
                .TACTNDTIME = _dbEngine.GetFieldValue_Integer(_tactNdTime) 'TACTNDTIME numeric(6)

                sDate = _dbEngine.GetFieldValue_Date(_tactEdDate) 'TACTEDDATE date ' DBF and APP DATE MM-DD-YYYY
                If Not sDate = String.Empty Then .TACTEDDATE = Date.Parse(sDate, Globalization.CultureInfo.InvariantCulture)
                .TACTEDTIME = _dbEngine.GetFieldValue_Integer(_tactEdTime) 'TACTEDTIME numeric(6)
                .TACTELAPSD = _dbEngine.GetFieldValue_String(_tactElapsd) 'TACTELAPSD char(15)
                .TACTMANGER = _dbEngine.GetFieldValue_Integer(_tactManger) 'TACTMANGER numeric(3)
                .TACTNOTES = _dbEngine.GetFieldValue_Memo(_tactNotes) 'TACTNOTES memo
            End With
        Catch oException As Exception
            ' A read error shows a message box and is then passed on, so no partly filled
            ' record is returned.
            MsgBox(If(oException.InnerException, oException).ToString)
            Throw
        End Try

        Return actRec
    End Function

    ''' <summary>
    ''' Collects the activities for one file number. The key holds only the file-number part of the
    ''' compound TACTFILCOD tag, so FindDatabase lands on the first match and FindDatabaseNext is
    ''' repeated until it returns something other than Success. No match gives an empty list.
    ''' </summary>
    Private Function Get_Field_Values(fileNo As String) As List(Of TRACKACT)
        Dim rec As New List(Of TRACKACT)

        Try
            fileNo = fileNo.ToUpper

            ' The tag must be selected before FindDatabase, because the key is compared against
            ' that index; PadSearch shapes the value for its field so the comparison lines up.
            _dbEngine.SelectTag(_trackAct, "TACTFILCOD")
            Dim searchPnt As String = _dbEngine.PadSearch(_tactFileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_trackAct, searchPnt)

            While _retCode = DbRoutines.RetCode.Success
                Dim entRec As TRACKACT = Get_Field_Values()
                If entRec IsNot Nothing Then rec.Add(entRec)
                _retCode = _dbEngine.FindDatabaseNext(_trackAct, searchPnt)
            End While

        Catch oException As Exception
            Throw
        End Try

        Return rec
    End Function

    ''' <summary>
    ''' Finds one activity by file number and code. The key is the padded file number followed by
    ''' the padded code, matching the two parts of the TACTFILCOD tag. Only the file number is
    ''' uppercased, and the result is Nothing when no record matches.
    ''' </summary>
    Private Function Get_Field_Values(fileNo As String, actCode As String) As TRACKACT
        Dim rec As TRACKACT = Nothing

        Try
            fileNo = fileNo.ToUpper

            _dbEngine.SelectTag(_trackAct, "TACTFILCOD")
            Dim searchPnt As String = _dbEngine.PadSearch(_tactFileNo, fileNo) + _dbEngine.PadSearch(_tactCode, actCode)
            _retCode = _dbEngine.FindDatabase(_trackAct, searchPnt)

            If _retCode = DbRoutines.RetCode.Success Then rec = Get_Field_Values()

        Catch oException As Exception
            Throw
        End Try

        Return rec
    End Function

    Public Function GetTrackAct(fileNo As String) As List(Of TRACKACT)
        ' The Finally closes the file even when the read throws. A failed open gives an empty list.
        fileNo = fileNo.ToUpper
        Dim item As New List(Of TRACKACT)
        Try
            If OpenDatabase() Then item = Get_Field_Values(fileNo)
        Finally
            ' A handle still at 0 means the open failed, so there is nothing to close.
            If Not _trackAct = 0 Then CloseDatabase()
        End Try

        Return item
    End Function

    ''' <summary>
    ''' Returns Nothing when the table cannot be opened or no row has this file number and code.
    ''' </summary>
    Public Function GetTrackAct(fileNo As String, actCode As String) As TRACKACT
        fileNo = fileNo.ToUpper
        Dim item As TRACKACT = Nothing
        Try
            If OpenDatabase() Then item = Get_Field_Values(fileNo, actCode)
        Finally
            If Not _trackAct = 0 Then CloseDatabase()
        End Try

        Return item
    End Function

    ''' <summary>
    ''' Lists activities from all files that have no end date. The table is closed in the Finally
    ''' even if the read throws.
    ''' </summary>
    Public Function GetTrackActOpen() As List(Of TRACKACT)
        Dim item As New List(Of TRACKACT)
        Try
            If OpenDatabase() Then item = Get_Field_Values_Open()
        Finally
            If Not _trackAct = 0 Then CloseDatabase()
        End Try

        Return item
    End Function

    ''' <summary>
    ''' Uses the TACTEDDATE tag with a key of eight blanks, which is how a DBF date field stores an
    ''' empty date, so only rows without an end date match. Records flagged as deleted are skipped
    ''' before they are read.
    ''' </summary>
    Private Function Get_Field_Values_Open() As List(Of TRACKACT)
        Dim rec As New List(Of TRACKACT)

        Try
            _dbEngine.SelectTag(_trackAct, "TACTEDDATE")
            _retCode = _dbEngine.FindDatabase(_trackAct, "        ")

            While _retCode = DbRoutines.RetCode.Success
                If Not _dbEngine.IsRecordDeleted(_trackAct) Then
                    Dim entRec As TRACKACT = Get_Field_Values()
                    If entRec IsNot Nothing Then rec.Add(entRec)
                End If
                _retCode = _dbEngine.FindDatabaseNext(_trackAct, "        ")
            End While

        Catch oException As Exception
            Throw
        End Try

        Return rec
    End Function

    ''' <summary>
    ''' Gives the same list as GetTrackAct(fileNo), because the private helper uppercases the file
    ''' number itself.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As List(Of TRACKACT)
        Dim rec As New List(Of TRACKACT)

        Try
            If OpenDatabase() Then rec = Get_Field_Values(fileNo)
        Catch oException As Exception
            Throw
        Finally
            If Not _trackAct = 0 Then CloseDatabase()
        End Try

        Return rec
    End Function

    ''' <summary>
    ''' Writes an entity onto the current record, which must be a freshly appended record or a
    ''' locked existing one. The code and notes are always written. The file number is written only
    ''' when it is not empty, nullable numbers and dates only when they have a value, and the
    ''' elapsed text only when it is not Nothing, so on an update those fields keep their stored
    ''' values.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As TRACKACT, fileNo As String)

        fileNo = fileNo.ToUpper

        Try
            If Not fileNo = String.Empty Then _dbEngine.SetFieldValue(_tactFileNo, fileNo, FieldType.Character) 'TACTFILENO char(10)
            _dbEngine.SetFieldValue(_tactCode, entItem.TACTCODE, FieldType.Character) 'TACTCODE char(8)
            If entItem.TACTOPER.HasValue Then _dbEngine.SetFieldValue(_tactOper, entItem.TACTOPER.Value)

            If entItem.TACTSTDATE.HasValue Then
                ' Dates are sent as month-first MM/dd/yyyy text with FieldType.Dates, the same
                ' order that Get_Field_Values parses back.
                _dbEngine.SetFieldValue(_tactStDate, entItem.TACTSTDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates) 'TACTSTDATE date
            End If

            If entItem.TACTSTTIME.HasValue Then _dbEngine.SetFieldValue(_tactStTime, entItem.TACTSTTIME.Value)

            If entItem.TACTNDDATE.HasValue Then
                _dbEngine.SetFieldValue(_tactNdDate, entItem.TACTNDDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates) 'TACTNDDATE date
            End If

            If entItem.TACTNDTIME.HasValue Then _dbEngine.SetFieldValue(_tactNdTime, entItem.TACTNDTIME.Value)

            If entItem.TACTEDDATE.HasValue Then
                _dbEngine.SetFieldValue(_tactEdDate, entItem.TACTEDDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates) 'TACTEDDATE date
            End If

            If entItem.TACTEDTIME.HasValue Then _dbEngine.SetFieldValue(_tactEdTime, entItem.TACTEDTIME.Value)
            If Not entItem.TACTELAPSD Is Nothing Then _dbEngine.SetFieldValue(_tactElapsd, entItem.TACTELAPSD, FieldType.Character)

            If entItem.TACTMANGER.HasValue Then _dbEngine.SetFieldValue(_tactManger, entItem.TACTMANGER.Value)
            _dbEngine.SetFieldValue(_tactNotes, entItem.TACTNOTES, FieldType.Memo)

        Catch oException As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Appends one activity and returns the engine code. The result is -1 when the table cannot be
    ''' opened, and otherwise the result of AddRecordStart or AddRecordFinish. Fields are set
    ''' between start and finish. No lookup is made first, so a repeated file number and code are
    ''' appended as another row.
    ''' </summary>
    Friend Function AddRecord(entItem As TRACKACT, fileNo As String) As Integer
        fileNo = fileNo.ToUpper
        _retCode = -1

        If OpenDatabase() Then
            Try
                _retCode = _dbEngine.AddRecordStart(_trackAct)

                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem, fileNo)

                    _retCode = _dbEngine.AddRecordFinish(_trackAct)
                End If
            Finally
                CloseDatabase()
            End Try
        End If

        Return _retCode
    End Function

    ''' <summary>
    ''' Inserts or updates by file number and code. When FindDatabase misses, a new record is
    ''' appended and filled; when it hits, the found record is locked, overwritten and unlocked.
    ''' Returns True only when AddRecordFinish or UnlockTheRecord reports Success. A failed lock
    ''' writes nothing and returns False.
    ''' </summary>
    Public Function UpdateRecord(entItem As TRACKACT, fileNo As String) As Boolean
        Dim status As Boolean = False

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then

                _dbEngine.SelectTag(_trackAct, "TACTFILCOD")
                ' The key is built as in GetTrackAct(fileNo, actCode), so an update finds the same
                ' row that read would return.
                Dim searchPnt As String = _dbEngine.PadSearch(_tactFileNo, fileNo) + _dbEngine.PadSearch(_tactCode, entItem.TACTCODE)
                _retCode = _dbEngine.FindDatabase(_trackAct, searchPnt)

                If Not _retCode = DbRoutines.RetCode.Success Then
                    ' New empty record already created when we append a new record
                    _retCode = _dbEngine.AddRecordStart(_trackAct)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_trackAct)
                        'If Unable to post the record...
                        If Not _retCode = DbRoutines.RetCode.Success Then
                        Else
                            status = True
                        End If
                    End If

                Else
                    ' Due to database locking status (exclusive or shared), we may have to get a lock first...
                    If _dbEngine.LockTheRecord(_trackAct) Then
                        Set_Field_Values(entItem, fileNo)
                        ' The unlock result decides the update status, since the field writes
                        ' return nothing here.
                        _retCode = _dbEngine.UnlockTheRecord(_trackAct)
                        If Not _retCode = DbRoutines.RetCode.Success Then
                        Else
                            status = True
                        End If
                    End If
                End If
            End If

        Catch oException As Exception
            Throw
        Finally
            If Not _trackAct = 0 Then CloseDatabase()
        End Try

        Return status
    End Function

    ''' <summary>
    ''' Deletes one activity by code and file number, with the file number used exactly as passed
    ''' rather than uppercased. Returns False when the table does not open, no row matches, or the
    ''' engine delete fails.
    ''' </summary>
    Public Function DeleteRecord(TACTCODE As String, fileNo As String) As Boolean
        Dim status As Boolean = False

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_trackAct, "TACTFILCOD")
                Dim searchPnt As String = _dbEngine.PadSearch(_tactFileNo, fileNo) + _dbEngine.PadSearch(_tactCode, TACTCODE)
                _retCode = _dbEngine.FindDatabase(_trackAct, searchPnt)

                If _retCode = DbRoutines.RetCode.Success Then status = _dbEngine.DeleteRecord(_trackAct)
            End If

        Catch oException As Exception
            Throw
        Finally
            If Not _trackAct = 0 Then CloseDatabase()
        End Try

        Return status
    End Function

    ''' <summary>
    ''' Deletes every activity under one file number; the key holds only the file-number part of the
    ''' compound tag.
    ''' </summary>
    Public Function DeleteRecord(fileNo As String) As Boolean
        Dim status As Boolean = False

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_trackAct, "TACTFILCOD")
                Dim searchPnt As String = _dbEngine.PadSearch(_tactFileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_trackAct, searchPnt)

                ' The search starts again after each delete instead of moving to the next
                ' record, and it stops when the find returns nonzero or a delete fails. status
                ' reflects the last delete only.
                While _retCode = DbRoutines.RetCode.Success
                    status = _dbEngine.DeleteRecord(_trackAct)
                    If Not status Then Exit While
                    _retCode = _dbEngine.FindDatabase(_trackAct, searchPnt)
                End While
            End If
        Catch oException As Exception
            Throw
        Finally
            If Not _trackAct = 0 Then CloseDatabase()
        End Try

        Return status
    End Function

    ''' <summary>
    ''' Opens TRACKACT.DBF by plain concatenation, so _dataPath must end with a path separator. A
    ''' zero handle means failure; on success the field pointers are refreshed for the new handle.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _trackAct = _dbEngine.OpenDatabase(_dataPath & "TRACKACT.DBF")
        If _trackAct = 0 Then Return False

        Set_Field_Pointers()

        Return True
    End Function

    ''' <summary>
    ''' Resetting the handle to 0 makes a second call, or a later Finally check, do nothing.
    ''' </summary>
    Private Sub CloseDatabase()
        If Not _trackAct = 0 Then _dbEngine.CloseDatabase(_trackAct)
        _trackAct = 0
    End Sub
End Class


''' <summary>
''' Uses the same open, work and close pattern as TrackActDAL, applied to TRACKMSTR.DBF with a
''' single-field TRAKCODE key.
''' </summary>
Public Class TrackMstrDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open TRACKMSTR table; 0 means not open.
    ''' </summary>
    Private _trackMstr As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    Private _trakCode As Integer = 0 'TRAKCODE char(10)
    Private _trakName As Integer = 0 'TRAKNAME char(30)
    Private _trakOrder As Integer = 0 'TRAKORDER numeric(1)
    Private _defManager As Integer = 0 'DEFMANGER numeric(1)
    Private _defDays As Integer = 0 'DEFDAYS numeric(3)
    Private _defHours As Integer = 0 'DEFHOURS numeric(3)
    Private _showInf As Integer = 0 'SHOWINF logical

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Starting values for a record before Get_Field_Values fills it; a successful read overwrites
    ''' every field.
    ''' </summary>
    Private Function Initialize_Field_Values() As TRACKMSTR
        Dim track As New TRACKMSTR

        track.TRAKCODE = String.Empty
        track.TRAKNAME = String.Empty
        track.TRAKORDER = 0
        track.DEFMANGER = 0
        track.DEFDAYS = 0
        track.DEFHOURS = 0
        track.SHOWINF = False

        Return track
    End Function

    Private Sub Set_Field_Pointers()
        Try
            _trakCode = _dbEngine.GetFieldPointer(_trackMstr, "TRAKCODE") 'TRAKCODE char(10)
            _trakName = _dbEngine.GetFieldPointer(_trackMstr, "TRAKNAME") 'TRAKNAME char(30)
            _trakOrder = _dbEngine.GetFieldPointer(_trackMstr, "TRAKORDER") 'TRAKORDER numeric(1)
            _defManager = _dbEngine.GetFieldPointer(_trackMstr, "DEFMANGER") 'DEFMANGER numeric(1)
            _defDays = _dbEngine.GetFieldPointer(_trackMstr, "DEFDAYS") 'DEFDAYS numeric(3)
            _defHours = _dbEngine.GetFieldPointer(_trackMstr, "DEFHOURS") 'DEFHOURS numeric(3)
            _showInf = _dbEngine.GetFieldPointer(_trackMstr, "SHOWINF") 'SHOWINF logical
        Catch oException As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes every field of the entity unconditionally, except SHOWINF. That flag is written as 1
    ''' or 0 only when it has a value, so an update without it keeps the stored flag.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As TRACKMSTR)
        Try
            With entItem
                _dbEngine.SetFieldValue(_trakCode, .TRAKCODE, FieldType.Character) 'TRAKCODE char(10)
                _dbEngine.SetFieldValue(_trakName, .TRAKNAME, FieldType.Memo) 'TRAKNAME char(30)
                _dbEngine.SetFieldValue(_trakOrder, .TRAKORDER, FieldType.Character) 'TRAKORDER numeric(1)
                _dbEngine.SetFieldValue(_defDays, .DEFDAYS, FieldType.Character) 'DEFDAYS numeric(3)
                _dbEngine.SetFieldValue(_defHours, .DEFHOURS, FieldType.Character) 'DEFHOURS numeric(3)
                _dbEngine.SetFieldValue(_defManager, .DEFMANGER, FieldType.Character) 'DEFMANGER numeric(1)
                If .SHOWINF.HasValue Then _dbEngine.SetFieldValue(_showInf, If(.SHOWINF.Value, 1, 0)) 'SHOWINF logical
            End With

        Catch oException As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the current record. SHOWINF comes back as an integer, and any nonzero value becomes
    ''' True.
    ''' </summary>
    Private Function Get_Field_Values() As TRACKMSTR
        'Index Order : TRAKCODE, TRAKNAME*

        Dim track As TRACKMSTR = Initialize_Field_Values()

        Try
            With track
                .TRAKCODE = _dbEngine.GetFieldValue_String(_trakCode) 'TRAKCODE char(10)
                .TRAKNAME = _dbEngine.GetFieldValue_String(_trakName) 'TRAKNAME char(30)
                .TRAKORDER = _dbEngine.GetFieldValue_Integer(_trakOrder) 'TRAKORDER numeric(1)
                .DEFMANGER = _dbEngine.GetFieldValue_Integer(_defManager) 'DEFMANGER numeric(1)
                .DEFDAYS = _dbEngine.GetFieldValue_Integer(_defDays)
                .DEFHOURS = _dbEngine.GetFieldValue_Integer(_defHours)
                .SHOWINF = If(_dbEngine.GetFieldValue_Integer(_showInf) = 0, False, True) 'SHOWINF logical
            End With

        Catch oException As Exception
            Throw
        End Try

        Return track
    End Function

    ''' <summary>
    ''' Walks the whole table in TRAKNAME tag order. TopDatabase moves to the first entry and
    ''' SkipDatabase(1) advances one entry at a time until it returns a code other than Success,
    ''' which ends the loop after the last record. An empty table gives an empty list.
    ''' </summary>
    Private Function Get_Field_Values_All() As List(Of TRACKMSTR)
        Dim track As New List(Of TRACKMSTR)

        Try
            _dbEngine.SelectTag(_trackMstr, "TRAKNAME")
            _retCode = _dbEngine.TopDatabase(_trackMstr)

            While _retCode = DbRoutines.RetCode.Success
                Dim entRec As TRACKMSTR = Get_Field_Values()
                If entRec IsNot Nothing Then track.Add(entRec)
                _retCode = _dbEngine.SkipDatabase(_trackMstr, 1)
            End While

        Catch oException As Exception
            Throw
        End Try

        Return track
    End Function

    Public Function GetRecord() As List(Of TRACKMSTR)
        Dim track As New List(Of TRACKMSTR)

        Try
            If OpenDatabase() Then track = Get_Field_Values_All()
        Catch oException As Exception
            Throw
        Finally
            If Not _trackMstr = 0 Then CloseDatabase()
        End Try

        Return track
    End Function

    ''' <summary>
    ''' Looks up one track by code. On a miss, or when the table cannot open, it returns a new
    ''' TRACKMSTR rather than Nothing, so callers cannot test for Nothing to detect a miss.
    ''' </summary>
    Public Function GetRecord(ByVal TrakCode As String) As TRACKMSTR
        Dim track As New TRACKMSTR

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_trackMstr, "TRAKCODE")
                Dim searchPnt As String = _dbEngine.PadSearch(_trakCode, TrakCode)
                _retCode = _dbEngine.FindDatabase(_trackMstr, searchPnt)
                If _retCode = DbRoutines.RetCode.Success Then track = Get_Field_Values()
            End If

        Catch oException As Exception
            Throw
        Finally
            If Not _trackMstr = 0 Then CloseDatabase()
        End Try

        Return track
    End Function

    ''' <summary>
    ''' Deletes the record with this code. Returns False when the table does not open, no code
    ''' matches, or the engine delete fails.
    ''' </summary>
    Public Function DeleteRecord(ByVal TrakCode As String) As Boolean
        Dim Status As Boolean = False

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_trackMstr, "TRAKCODE")
                Dim searchPnt As String = _dbEngine.PadSearch(_trakCode, TrakCode)
                _retCode = _dbEngine.FindDatabase(_trackMstr, searchPnt)

                If _retCode = DbRoutines.RetCode.Success Then Status = _dbEngine.DeleteRecord(_trackMstr)
            End If

        Catch oException As Exception
            Throw
        Finally
            If Not _trackMstr = 0 Then CloseDatabase()
        End Try

        Return Status
    End Function

    ''' <summary>
    ''' Inserts or updates by TRAKCODE with the same steps as TrackActDAL.UpdateRecord: find, then
    ''' append or lock, then write, then finish or unlock. Returns True only on a successful finish
    ''' or unlock.
    ''' </summary>
    Public Function UpdateRecord(entItem As TRACKMSTR) As Boolean
        Dim Status As Boolean = False

        Try
            If OpenDatabase() Then

                _dbEngine.SelectTag(_trackMstr, "TRAKCODE")
                Dim searchPnt As String = _dbEngine.PadSearch(_trakCode, entItem.TRAKCODE)
                _retCode = _dbEngine.FindDatabase(_trackMstr, searchPnt)

                If Not _retCode = DbRoutines.RetCode.Success Then
                    ' New empty record already created when we append a new record
                    _retCode = _dbEngine.AddRecordStart(_trackMstr)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_trackMstr)
                        'If Unable to post the record...
                        If Not _retCode = DbRoutines.RetCode.Success Then
                        Else
                            Status = True
                        End If
                    End If

                Else
                    ' Due to database locking status (exclusive or shared), we may have to get a lock first...
                    If _dbEngine.LockTheRecord(_trackMstr) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_trackMstr)
                        If Not _retCode = DbRoutines.RetCode.Success Then
                        Else
                            Status = True
                        End If
                    End If
                End If
            End If

        Catch oException As Exception
            Throw
        Finally
            If Not _trackMstr = 0 Then CloseDatabase()
        End Try

        Return Status
    End Function

    ''' <summary>
    ''' Opens TRACKMSTR.DBF under _dataPath and refreshes the field pointers for the new handle; a
    ''' zero handle means the open failed.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _trackMstr = _dbEngine.OpenDatabase(_dataPath & "TRACKMSTR.DBF")
        If _trackMstr = 0 Then Return False

        Set_Field_Pointers()
        Return True
    End Function

    Private Sub CloseDatabase()
        If Not _trackMstr = 0 Then _dbEngine.CloseDatabase(_trackMstr)
        _trackMstr = 0
    End Sub
End Class
