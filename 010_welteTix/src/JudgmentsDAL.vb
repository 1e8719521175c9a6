' Reads, deletes and appends rows of the JUDGMENTS.DBF table through a DbRoutines engine, always
' selecting by an upper-cased file number. Each public method opens the table, which stores its
' handle and resolves every field pointer, then works on the records and closes it again, so the
' pointers are valid only between those two calls. The engine is either passed in, and so may be
' shared with other tables, or created here. Reads walk a tag search and copy each current record
' into a JUDGMENT. Writes set each field by pointer between AddRecordStart and AddRecordFinish.
Imports welteTix.ccLink

Public Class JudgmentsDAL
    ''' <summary>
    ''' Engine that owns the table cursor; every field read and write goes through it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open table, or 0 when it is closed. Several methods declare a local of the
    ''' same name, which hides this field inside those methods.
    ''' </summary>
    Private _judgments As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last code returned by the engine; AddNewRecords hands it back to the caller.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' True only when the constructor made the engine itself, which allows OpenDatabase to close
    ''' all of its tables.
    ''' </summary>
    Private _ownsEngine As Boolean = False

    'Judgments Database
    Private _judgFileNo As Integer = 0
    ''' <summary>
    ''' Field pointers filled by Set_Field_Pointers on each open; they stay 0 until the table has
    ''' been opened once.
    ''' </summary>
    Private _judgIdent As Integer = 0
    Private _judgPlain As Integer = 0
    Private _judgDefend As Integer = 0
    Private _judgType As Integer = 0
    Private _judgAmount As Integer = 0
    Private _judgBkPg As Integer = 0
    Private _judgDate As Integer = 0
    Private _judgRecDat As Integer = 0
    Private _judgNumber As Integer = 0
    Private _judgInfo As Integer = 0
    Private _judgPage As Integer = 0

    ''' <summary>
    ''' dataPath is joined straight to "JUDGMENTS.DBF", so it must already end with a path
    ''' separator. Passing Nothing makes this class create and own its engine.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath

        'Create a new instance
        If (dbEngine Is Nothing) Then
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    'Judgments Database
    Private Function Initialize_Field_Values() As JUDGMENT
        ' Defaults for a record. A field that a read does not set keeps its value here, so an
        ' empty date stays Nothing.
        Dim _judgments As JUDGMENT = New JUDGMENT With {.JUDGIDENT = -1, .JUDGPLAIN = String.Empty, .JUDGDEFEND = String.Empty, .JUDGTYPE = String.Empty, .JUDGAMOUNT = 0D, _
            .JUDGBKPG = String.Empty, .JUDGDATE = Nothing, .JUDGRECDAT = Nothing, .JUDGNUMBER = String.Empty, .JUDGINFO = String.Empty, .JUDGPAGE = String.Empty}

        Return _judgments
    End Function

    ''' <summary>
    ''' Looks up each column by name against the current handle, so it must run after a successful
    ''' open. The rethrow passes a lookup failure on to the caller.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _judgFileNo = _dbEngine.GetFieldPointer(_judgments, "JUDGFILENO")
            _judgIdent = _dbEngine.GetFieldPointer(_judgments, "JUDGIDENT")
            _judgPlain = _dbEngine.GetFieldPointer(_judgments, "JUDGPLAIN")
            _judgDefend = _dbEngine.GetFieldPointer(_judgments, "JUDGDEFEND")
            _judgType = _dbEngine.GetFieldPointer(_judgments, "JUDGTYPE")
            _judgAmount = _dbEngine.GetFieldPointer(_judgments, "JUDGAMOUNT")
            _judgBkPg = _dbEngine.GetFieldPointer(_judgments, "JUDGBKPG")
            _judgDate = _dbEngine.GetFieldPointer(_judgments, "JUDGDATE")
            _judgRecDat = _dbEngine.GetFieldPointer(_judgments, "JUDGRECDAT")
            _judgNumber = _dbEngine.GetFieldPointer(_judgments, "JUDGNUMBER")
            _judgInfo = _dbEngine.GetFieldPointer(_judgments, "JUDGINFO")
            _judgPage = _dbEngine.GetFieldPointer(_judgments, "JUDGPAGE")

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Copies whatever record the engine is positioned on, so it depends on a prior FindDatabase or
    ''' FindDatabaseNext. The Double amount is converted to a nullable Decimal.
    ''' </summary>
    Private Function Get_Field_Values() As JUDGMENT
        Dim _judgments As JUDGMENT = Initialize_Field_Values()
        Dim _putDate As String = String.Empty

        Try
            With _judgments
                .JUDGIDENT = _dbEngine.GetFieldValue_Integer(_judgIdent)
                .JUDGPLAIN = _dbEngine.GetFieldValue_Memo(_judgPlain)
                .JUDGDEFEND = _dbEngine.GetFieldValue_Memo(_judgDefend)
                .JUDGTYPE = _dbEngine.GetFieldValue_String(_judgType)
                .JUDGAMOUNT = CType(_dbEngine.GetFieldValue_Double(_judgAmount), Decimal?)
                .JUDGBKPG = _dbEngine.GetFieldValue_String(_judgBkPg)
                _putDate = _dbEngine.GetFieldValue_Date(_judgDate)
                ' Dates come back as text. An empty string leaves the date null; otherwise the
                ' month-first text is parsed with the invariant culture.
                If (_putDate <> String.Empty) Then .JUDGDATE = Date.Parse(_putDate, Globalization.CultureInfo.InvariantCulture)
                _putDate = _dbEngine.GetFieldValue_Date(_judgRecDat)
                If (_putDate <> String.Empty) Then .JUDGRECDAT = Date.Parse(_putDate, Globalization.CultureInfo.InvariantCulture)
                .JUDGNUMBER = _dbEngine.GetFieldValue_String(_judgNumber)
                .JUDGINFO = _dbEngine.GetFieldValue_Memo(_judgInfo)
                .JUDGPAGE = _dbEngine.GetFieldValue_String(_judgPage)
            End With

        Catch ex As Exception
            Throw
        End Try

        Return _judgments
    End Function

    ''' <summary>
    ''' Selects the JUDGFILEDT tag, pads the file number through PadSearch, then steps through
    ''' matches until the engine stops returning Success. With two matching records the loop adds
    ''' two items and ends on the third lookup. An error is shown in a message box, and the records
    ''' collected so far are still returned.
    ''' </summary>
    Private Function Get_Field_Values(ByVal fileNo As String) As List(Of JUDGMENT)
        Dim _judgmentList As New List(Of JUDGMENT)
        Dim _recToAdd As JUDGMENT

        Try
            fileNo = fileNo.ToUpper

            _dbEngine.SelectTag(_judgments, "JUDGFILEDT")
            Dim _searchData As String = _dbEngine.PadSearch(_judgFileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_judgments, _searchData)
            While (_retCode = DbRoutines.RetCode.Success)
                _recToAdd = Get_Field_Values()
                If (_recToAdd IsNot Nothing) Then _judgmentList.Add(_recToAdd)
                _retCode = _dbEngine.FindDatabaseNext(_judgments, _searchData)
            End While

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return _judgmentList
    End Function

    ''' <summary>
    ''' Returns an empty list when the table cannot be opened. Otherwise it returns every record for
    ''' the file number.
    ''' </summary>
    Public Function GetJudgments(ByVal fileNo As String) As List(Of JUDGMENT)
        Dim _judgments As New List(Of JUDGMENT)

        Try
            fileNo = fileNo.ToUpper
            If Not OpenDatabase() Then Return _judgments
            _judgments = Get_Field_Values(fileNo)
            CloseDatabase()

        Catch ex As Exception
            Throw
        End Try

        Return _judgments
    End Function

    ''' <summary>
    ''' Searches on the FILEPROPDT tag, not the tag that the read uses. AndAlso means a delete is
    ''' tried only after the lock succeeds.
    ''' </summary>
    Public Sub DeleteAllRecords(ByVal fileNo As String)
        fileNo = fileNo.ToUpper
        OpenDatabase()
        _dbEngine.SelectTag(_judgments, "FILEPROPDT")
        Dim _searchData As String = _dbEngine.PadSearch(_judgFileNo, fileNo)
        _retCode = _dbEngine.FindDatabase(_judgments, _searchData)
        While (_retCode = DbRoutines.RetCode.Success)
            If Not (_dbEngine.LockTheRecord(_judgments) AndAlso _dbEngine.DeleteRecord(_judgments)) Then Exit While
            ' The search starts again from the first match, because the current record has just
            ' been deleted. A record that cannot be locked or deleted ends the loop.
            _retCode = _dbEngine.FindDatabase(_judgments, _searchData)
        End While

        CloseDatabase()
    End Sub

    Public Function AddNewRecords(ByVal judgments As List(Of JUDGMENT), ByVal fileNo As String) As Short
        ' A failing statement ends the call with its error, after the table is closed. The return
        ' value is the code of the last record only, so earlier failures go unreported.
        Try

        OpenDatabase()

        fileNo = fileNo.ToUpper
        For Each judgment As JUDGMENT In judgments
            ' Reads the last JUDGIDENT tag value before each add, so each new record gets the next
            ' number. If the last value is "41", the new record gets 42. Val of a non-numeric
            ' value gives 0, so the new record then gets 1.
            Dim _judgId As Integer = Val(_dbEngine.GetLastTagValue(_judgments, "JUDGIDENT")) + 1

            ' When the add cannot start, this record is skipped and the loop moves on to the next
            ' judgment.
            _retCode = _dbEngine.AddRecordStart(_judgments)
            If (_retCode = DbRoutines.RetCode.Success) Then
                ' The file number is stored upper-cased, matching the ToUpper that the read and
                ' delete apply before searching.
                _dbEngine.SetFieldValue(_judgFileNo, fileNo, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_judgIdent, _judgId)
                _dbEngine.SetFieldValue(_judgPlain, judgment.JUDGPLAIN, Enums.FieldType.Memo)
                _dbEngine.SetFieldValue(_judgDefend, judgment.JUDGDEFEND, Enums.FieldType.Memo)
                _dbEngine.SetFieldValue(_judgType, judgment.JUDGTYPE, Enums.FieldType.Character)
                ' An amount with no value is not written.
                If (judgment.JUDGAMOUNT.HasValue) Then _dbEngine.SetFieldValue(_judgAmount, CDbl(judgment.JUDGAMOUNT.Value))
                _dbEngine.SetFieldValue(_judgBkPg, judgment.JUDGBKPG, Enums.FieldType.Character)
                ' Dates are written as MM/dd/yyyy text, the month-first form that Get_Field_Values
                ' parses back with the invariant culture.
                If (judgment.JUDGDATE.HasValue) Then _dbEngine.SetFieldValue(_judgDate, judgment.JUDGDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                If (judgment.JUDGRECDAT.HasValue) Then _dbEngine.SetFieldValue(_judgRecDat, judgment.JUDGRECDAT.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
                _dbEngine.SetFieldValue(_judgNumber, judgment.JUDGNUMBER, Enums.FieldType.Character)
                _dbEngine.SetFieldValue(_judgInfo, judgment.JUDGINFO, Enums.FieldType.Memo)
                _dbEngine.SetFieldValue(_judgPage, judgment.JUDGPAGE, Enums.FieldType.Character)
                ' This overwrites _retCode, so only the outcome of the last record survives the
                ' loop.
                _retCode = _dbEngine.AddRecordFinish(_judgments)
            End If
        Next

        Finally
        CloseDatabase()
        End Try

        Return _retCode
    End Function

#Region "Open/Close Database"

    ''' <summary>
    ''' Sets the shared handle and, on success, refreshes every field pointer for that handle.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _judgments = _dbEngine.OpenDatabase(_dataPath & "JUDGMENTS.DBF")
        ' A zero handle means the open failed, and then all open tables of an engine this class
        ' made are closed.
        If (_judgments = 0) Then
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Closes only this table and resets the handle, so a second call does nothing.
    ''' </summary>
    Private Sub CloseDatabase()
        If (_judgments <> 0) Then _dbEngine.CloseDatabase(_judgments)
        _judgments = 0
    End Sub

#End Region

End Class
