' Two data-access classes read and write dBase files through a shared DbRoutines engine:
' TemplatesDAL works on TEMPLATES.DBF and TiCommitsDAL works on TICOMMITS.DBF. Every public method
' opens its file, looks up each field pointer for that handle, positions by an index tag, reads or
' writes through the pointers, and closes the file in Finally. The handle and pointers are
' instance fields that every method of the instance reuses, so they are valid only between
' OpenDatabase and CloseDatabase. TemplatesDAL shows errors in a message box and returns empty
' results. TiCommitsDAL rethrows its errors.
Imports System.Collections.Generic
Imports CALMENO.DAL.EDMX.Models
Imports System.Windows.Forms

Public Class TemplatesDAL
#Region "Constructor"

    ''' <summary>
    ''' Engine supplied by the caller; this class never creates or disposes it.
    ''' </summary>
    Dim _dbEngine As DbRoutines = Nothing
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)

        Me._dataPath = dataPath
        Me._dbEngine = dbEngine
    End Sub

    ' ----------------------------------------------------------------------
    ' Filename and field names
    ' ----------------------------------------------------------------------
    Dim _templates As Integer = 0
    ''' <summary>
    ''' Joined to the file name with no separator added, so it must end with one: "C:\data\" gives
    ''' "C:\data\TEMPLATES.DBF".
    ''' </summary>
    Dim _dataPath As String = String.Empty
    Dim _retCode As Short = 0

    ' ----------------------------------------------------------------------
    ' Field pointers
    ' ----------------------------------------------------------------------
    Dim _id As Integer = 0
    Dim _name As Integer = 0
    Dim _type As Integer = 0
    Dim _text As Integer = 0


#End Region


#Region "Fields populate and Initialize"

    Private Function Initialize_Field_Values() As Templates
        Dim template As New Templates
        With template
            .ID = 0
            .NAME = String.Empty
            .TEXT = String.Empty
            .TYPE = String.Empty
        End With
        Return template
    End Function

    ''' <summary>
    ''' Pointers belong to the current handle, so OpenDatabase calls this again on every open and
    ''' never reuses old pointers.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _id = _dbEngine.GetFieldPointer(_templates, "ID")
            _name = _dbEngine.GetFieldPointer(_templates, "NAME")
            _text = _dbEngine.GetFieldPointer(_templates, "TEXT")
            _type = _dbEngine.GetFieldPointer(_templates, "TYPE")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the record under the cursor. Any property the engine fails to read throws, so a partly
    ''' filled object is never returned.
    ''' </summary>
    Private Function Get_Field_Values() As Templates
        Dim obj As Templates = Initialize_Field_Values()
        Try
            obj.ID = _dbEngine.GetFieldValue_Integer(_id)
            obj.Name = _dbEngine.GetFieldValue_String(_name)
            obj.TEXT = _dbEngine.GetFieldValue_Memo(_text)
            obj.Type = _dbEngine.GetFieldValue_String(_type)
        Catch ex As Exception
            Throw
        End Try
        Return obj
    End Function

#End Region


#Region "Get Functions"

    ''' <summary>
    ''' Selecting the NAME tag before TopDatabase makes the loop walk records in NAME index order,
    ''' stepping with SkipDatabase until any non-success code ends the list.
    ''' </summary>
    Public Function GetRecord() As List(Of Templates)
        Dim objList As New List(Of Templates)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_templates, "NAME")
                _retCode = _dbEngine.TopDatabase(_templates)
                While _retCode = DbRoutines.RetCode.Success
                    ' Get_Field_Values is called a second time for the value that is stored, so
                    ' each record is read twice.
                    If Get_Field_Values() IsNot Nothing Then objList.Add(Get_Field_Values())
                    _retCode = _dbEngine.SkipDatabase(_templates)
                End While
            End If
        Catch ex As Exception
            ' On an error the message is shown and the records collected so far are still
            ' returned.
            MsgBox(ex.Message.ToString)
        Finally
            If _templates <> 0 Then CloseDatabase()
        End Try
        Return objList
    End Function
    ''' <summary>
    ''' Returns an empty string when the file cannot be opened, the name is not found, or an error
    ''' occurs.
    ''' </summary>
    Public Function GetTypeByName(ByVal Name As String) As String
        Dim [Type] As String = ""
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_templates, "NAME")
                ' The search key is built by PadSearch from the NAME field pointer, and must match
                ' the tag selected just above.
                Dim key As String = _dbEngine.PadSearch(_name, Name)
                _retCode = _dbEngine.FindDatabase(_templates, key)
                If _retCode = DbRoutines.RetCode.Success Then
                    [Type] = Get_Field_Values().Type
                End If
                _retCode = _dbEngine.FindDatabaseNext(_templates, key)
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _templates <> 0 Then CloseDatabase()
        End Try
        Return [Type]
    End Function
    ''' <summary>
    ''' Returns Nothing when the file cannot be opened or no record matches the name.
    ''' </summary>
    Public Function GetRecordByName(ByVal Name As String) As Templates
        Dim obj As Templates = Nothing
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_templates, "NAME")
                Dim key As String = _dbEngine.PadSearch(_name, Name)
                _retCode = _dbEngine.FindDatabase(_templates, key)
                If _retCode = DbRoutines.RetCode.Success Then
                    obj = Get_Field_Values()
                End If
                _retCode = _dbEngine.FindDatabaseNext(_templates, key)
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _templates <> 0 Then CloseDatabase()
        End Try
        Return obj
    End Function

#End Region


#Region "OpenClose Database"

    Private Function OpenDatabase() As Boolean
        ' A handle of 0 is the engine's failure value. It also makes the Finally checks in callers
        ' skip CloseDatabase.
        _templates = _dbEngine.OpenDatabase(_DataPath & "TEMPLATES.DBF")
        If _templates = 0 Then
            OpenDatabase = False
            Exit Function
        End If
        Call Set_Field_Pointers()
        OpenDatabase = True
    End Function

    Private Sub CloseDatabase()
        ' Any nonzero handle converts to True here, so only an open file is closed. Resetting to 0
        ' afterwards marks the instance as closed.
        If _templates Then _dbEngine.CloseDatabase(_templates)
        _templates = 0
    End Sub

#End Region

End Class
Public Class TiCommitsDAL
#Region "Constructor"

    Dim _dbEngine As DbRoutines = Nothing
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)

        Me._dataPath = dataPath
        Me._dbEngine = dbEngine
    End Sub

    ' ----------------------------------------------------------------------
    ' Filename and field names
    ' ----------------------------------------------------------------------
    Dim _tiCommit As Integer = 0
    Dim _dataPath As String = String.Empty
    Dim _retCode As Short = 0

    ' ----------------------------------------------------------------------
    ' Field pointers
    ' ----------------------------------------------------------------------
    Dim _fileNo As Integer = 0
    Dim _uwCode As Integer = 0
    Dim _uwState As Integer = 0
    Dim _uwArea As Integer = 0
    Dim _commitNo As Integer = 0
    Dim _issueDate As Integer = 0
    Dim _issueTime As Integer = 0
    Dim _effDate As Integer = 0
    Dim _effTime As Integer = 0
    Dim _status As Integer = 0


#End Region

#Region "Fields populate and Initialize"

    ''' <summary>
    ''' Text fields start empty and both time fields start at -1, while the two dates stay without a
    ''' value. Because -1 has a value, Set_Field_Values writes -1 for a time that was never set, but
    ''' it skips an unset date.
    ''' </summary>
    Public Function Initialize_Field_Values() As Ticommits
        Dim TiCommitEntity As New Ticommits
        With TiCommitEntity
            .UWCODE = "" : .UWSTATE = "" : .UWAREA = "" : .COMMITNO = ""
            .ISSUETIME = -1 : .EFFTIME = -1
        End With
        Return TiCommitEntity
    End Function

    Private Sub Set_Field_Pointers()
        Try
            _fileNo = _dbEngine.GetFieldPointer(_tiCommit, "FILENO")
            _uwCode = _dbEngine.GetFieldPointer(_tiCommit, "UWCODE")
            _uwState = _dbEngine.GetFieldPointer(_tiCommit, "UWSTATE")
            _uwArea = _dbEngine.GetFieldPointer(_tiCommit, "UWAREA")
            _commitNo = _dbEngine.GetFieldPointer(_tiCommit, "COMMITNO")
            _issueDate = _dbEngine.GetFieldPointer(_tiCommit, "ISSUEDATE")
            _issueTime = _dbEngine.GetFieldPointer(_tiCommit, "ISSUETIME")
            _effDate = _dbEngine.GetFieldPointer(_tiCommit, "EFFDATE")
            _effTime = _dbEngine.GetFieldPointer(_tiCommit, "EFFTIME")
            _status = _dbEngine.GetFieldPointer(_tiCommit, "STATUS")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Function Get_Field_Values() As Ticommits
        ' With On Error Resume Next, a failed read leaves that property at its initialized value
        ' and the next field is read. A bad FILENO read therefore leaves fileNo unset rather than
        ' aborting the record.
        On Error Resume Next
        Dim TiCommitEntity As Ticommits = Initialize_Field_Values()
        With TiCommitEntity
            TiCommitEntity.fileNo = _dbEngine.GetFieldValue_String(_fileNo).Trim
            .UWCODE = _dbEngine.GetFieldValue_String(_uwCode).Trim
            .UWSTATE = _dbEngine.GetFieldValue_String(_uwState).Trim
            .UWAREA = _dbEngine.GetFieldValue_String(_uwArea).Trim
            .COMMITNO = _dbEngine.GetFieldValue_String(_commitNo).Trim

            Dim dateVal As String = _dbEngine.GetFieldValue_Date(_issueDate)
            ' An empty date field leaves the property without a value. Otherwise the text is
            ' parsed with the invariant culture, so month-first strings such as "03/05/..." read
            ' as March 5.
            If dateVal <> String.Empty Then .ISSUEDATE = Date.Parse(dateVal, Globalization.CultureInfo.InvariantCulture)
            .ISSUETIME = _dbEngine.GetFieldValue_Integer(_issueTime)

            dateVal = _dbEngine.GetFieldValue_Date(_EffDate)
            If dateVal <> String.Empty Then .EFFDATE = Date.Parse(dateVal, Globalization.CultureInfo.InvariantCulture)
            .EFFTIME = _dbEngine.GetFieldValue_Integer(_effTime)

            .STATUS = _dbEngine.GetFieldValue_String(_status).Trim
        End With

        Return TiCommitEntity
    End Function

    ''' <summary>
    ''' Writes every column into the record under the cursor. The caller must first have started an
    ''' add or locked the record, and finishes or unlocks it afterwards.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entTicommit As Ticommits, ByVal fileNo As String)
        Try
            fileNo = fileNo.ToUpper
            With entTicommit
                ' An empty file number skips the FILENO write, so an existing key is left
                ' unchanged.
                If fileNo <> String.Empty Then _dbEngine.SetFieldValue(_fileNo, fileNo, FieldType.Character)
                _dbEngine.SetFieldValue(_uwCode, .UWCODE, FieldType.Character)
                _dbEngine.SetFieldValue(_uwState, .UWSTATE, FieldType.Character)
                _dbEngine.SetFieldValue(_uwArea, .UWAREA, FieldType.Character)
                _dbEngine.SetFieldValue(_commitNo, .COMMITNO, FieldType.Character)

                If .ISSUEDATE.HasValue Then
                    ' Dates are written as MM/dd/yyyy text. This is the same month-first order
                    ' Get_Field_Values parses back.
                    _dbEngine.SetFieldValue(_issueDate, .ISSUEDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                End If

                If .ISSUETIME.HasValue Then
                    _dbEngine.SetFieldValue(_issueTime, .ISSUETIME.Value)
                End If

                If .EFFDATE.HasValue Then
                    _dbEngine.SetFieldValue(_effDate, .EFFDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
                End If

                If .EFFTIME.HasValue Then
                    _dbEngine.SetFieldValue(_effTime, .EFFTIME.Value)
                End If

                _dbEngine.SetFieldValue(_status, .STATUS, FieldType.Character)
            End With

        Catch ex As Exception
            ' Errors are shown here and then rethrown, so the caller does not go on to
            ' AddRecordFinish or UnlockTheRecord and report success.
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.Message.ToString))
            Throw
        End Try
    End Sub

#End Region


#Region "Add Functions"

    ''' <summary>
    ''' Appends a record without checking for an existing FILENO, so calling it twice with one
    ''' number stores two records.
    ''' </summary>
    Public Function AddRecord(entItem As Ticommits, fileNo As String) As Boolean
        AddRecord = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _retCode = _dbEngine.AddRecordStart(_tiCommit)
                If _retCode = DbRoutines.RetCode.Success Then

                    Call Set_Field_Values(entItem, fileNo)

                    _retCode = _dbEngine.AddRecordFinish(_tiCommit)
                    If _retCode = DbRoutines.RetCode.Success Then AddRecord = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiCommit <> 0 Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Upserts only the three underwriter fields for a file number. A new record gets the remaining
    ''' fields from whatever Get_Field_Values reads on the freshly started record. An existing
    ''' record keeps all its other fields, because it is read first and then written back.
    ''' </summary>
    Public Function AddUpdateRecord(fileNo As String, uwCode As String, uwState As String, uwArea As String) As Boolean
        AddUpdateRecord = False
        Try
            fileNo = fileNo.ToUpper

            If OpenDatabase() Then
                _dbEngine.SelectTag(_tiCommit, "FILENO")
                ' SeekDatabase here only decides between adding and updating. The update branch
                ' repositions itself with FindDatabase and a padded key.
                _retCode = _dbEngine.SeekDatabase(_tiCommit, _fileNo, fileNo)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_tiCommit)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Dim entTicommit As Ticommits = Get_Field_Values()
                        entTicommit.UWAREA = uwArea
                        entTicommit.UWCODE = uwCode
                        entTicommit.UWSTATE = uwState

                        Call Set_Field_Values(entTicommit, fileNo)

                        _retCode = _dbEngine.AddRecordFinish(_tiCommit)
                        If _retCode = DbRoutines.RetCode.Success Then AddUpdateRecord = True
                    End If
                Else
                    _dbEngine.SelectTag(_tiCommit, "FILENO")
                    Dim key As String = _dbEngine.PadSearch(_fileNo, fileNo)
                    _retCode = _dbEngine.FindDatabase(_tiCommit, key)
                    If _retCode = DbRoutines.RetCode.Success Then
                        ' If the lock fails, nothing is written and the method returns False.
                        If _dbEngine.LockTheRecord(_tiCommit) Then
                            Dim entTicommit As Ticommits = Get_Field_Values()
                            entTicommit.UWAREA = uwArea
                            entTicommit.UWCODE = uwCode
                            entTicommit.UWSTATE = uwState

                            Call Set_Field_Values(entTicommit, fileNo)

                            _retCode = _dbEngine.UnlockTheRecord(_tiCommit)
                            If _retCode = DbRoutines.RetCode.Success Then AddUpdateRecord = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiCommit <> 0 Then CloseDatabase()
        End Try
    End Function

#End Region


#Region "Get Functions"

    ''' <summary>
    ''' Returns Nothing when the file cannot be opened or no record has the uppercased file number.
    ''' </summary>
    Function GetRecord(fileNo As String) As Ticommits
        GetRecord = Nothing
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_tiCommit, "FILENO")
                Dim key As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_tiCommit, key)
                If _retCode = DbRoutines.RetCode.Success Then
                    GetRecord = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiCommit <> 0 Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Tells whether another file already uses this underwriter commitment number. fileNoUsed is
    ''' assigned only when the result is True.
    ''' </summary>
    Function UWCommitmentNumberUsed(fileno As String, uwCode As String, uwState As String, CommitNo As String, ByRef fileNoUsed As String) As Boolean
        UWCommitmentNumberUsed = False
        Try
            If OpenDatabase() Then
                Dim bFlag As Boolean = False

                ' The combined UWSUComNo tag is used when it exists, with key code+state+number.
                ' Otherwise UWPOLNO is used with key code+number, so in that case the state plays
                ' no part in the match.
                _retCode = _dbEngine.TagExist(_tiCommit, "UWSUComNo", bFlag)
                Dim key As String = String.Empty
                If bFlag Then
                    _dbEngine.SelectTag(_tiCommit, "UWSUComNo")
                    key = _dbEngine.PadSearch(_uwCode, uwCode) & _dbEngine.PadSearch(_uwState, uwState) & _dbEngine.PadSearch(_commitNo, CommitNo)
                Else
                    _dbEngine.SelectTag(_tiCommit, "UWPOLNO")
                    key = _dbEngine.PadSearch(_uwCode, uwCode) & _dbEngine.PadSearch(_commitNo, CommitNo)
                End If

                _retCode = _dbEngine.FindDatabase(_tiCommit, key)
                ' FindDatabaseNext walks every record that shares the key until a non-success code
                ' ends the loop.
                While _retCode = DbRoutines.RetCode.Success
                    Dim entTicommit As Ticommits = Get_Field_Values()
                    If entTicommit IsNot Nothing Then
                        ' Records of the same file are skipped. The first record from another file
                        ' wins and its number is returned through fileNoUsed. fileno is trimmed
                        ' and uppercased here, like the other methods.
                        If entTicommit.fileNo.Trim <> fileno.Trim.ToUpper Then
                            UWCommitmentNumberUsed = True
                            fileNoUsed = entTicommit.fileNo
                            ' Exit Function inside Try still runs the Finally block, so the file
                            ' is closed on this early return too.
                            Exit Function
                        End If
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_tiCommit, key)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiCommit <> 0 Then CloseDatabase()
        End Try
    End Function

#End Region


#Region "Update Functions"

    ''' <summary>
    ''' Upsert by file number: a missing number adds a new record, and an existing one is locked and
    ''' overwritten with every field of entItem. Unlike AddUpdateRecord, existing values are not
    ''' read first, so the entity should be fully populated.
    ''' </summary>
    Public Function UpdateRecord(entItem As Ticommits, fileNo As String) As Boolean
        UpdateRecord = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_tiCommit, "FILENO")
                _retCode = _dbEngine.SeekDatabase(_tiCommit, _fileNo, fileNo)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_tiCommit)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Call Set_Field_Values(entItem, fileNo)

                        _retCode = _dbEngine.AddRecordFinish(_tiCommit)
                        If _retCode = DbRoutines.RetCode.Success Then UpdateRecord = True
                    End If
                ElseIf _dbEngine.LockTheRecord(_tiCommit) Then
                    Call Set_Field_Values(entItem, fileNo)

                    _retCode = _dbEngine.UnlockTheRecord(_tiCommit)
                    If _retCode = DbRoutines.RetCode.Success Then UpdateRecord = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _tiCommit <> 0 Then CloseDatabase()
        End Try
    End Function

#End Region


#Region "OpenClose Database"

    Private Function OpenDatabase() As Boolean
        ' The handle convention is the same as in TemplatesDAL: 0 means the open failed, and the
        ' Finally blocks check it before closing.
        _tiCommit = _dbEngine.OpenDatabase(_DataPath & "TICOMMITS.DBF")
        If _tiCommit = 0 Then
            OpenDatabase = False
            Exit Function
        End If
        Call Set_Field_Pointers()
        OpenDatabase = True
    End Function

    Private Sub CloseDatabase()
        ' Nonzero handles convert to True, so only an open file is closed. The reset to 0 lets the
        ' next call open the file fresh.
        If _tiCommit Then _dbEngine.CloseDatabase(_tiCommit)
        _tiCommit = 0
    End Sub

#End Region

End Class
