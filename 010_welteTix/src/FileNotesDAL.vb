' Stores and reads free-text notes attached to a file number in FILENOTES.DBF through a DbRoutines
' engine, mapped to ccLink.FILENOTE entities. Each public call opens the table, which reloads the
' field pointers, and closes it in a Finally block, so the handle is released even when an
' exception is thrown. Adds call Set_Field_Values between AddRecordStart and AddRecordFinish.
' Reads find the first match on the FILENO tag, step through the rest with FindDatabaseNext, and
' copy each record through Get_Field_Values.
Imports System.IO
Imports System.Runtime.InteropServices.Marshal

Public Class FileNotesDAL

    ''' <summary>
    ''' Either the caller's shared engine or one created here when Nothing is passed; _ownsEngine
    ''' records which.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle; 0 means not open, and CloseDatabase sets it back to 0.
    ''' </summary>
    Private _fileNotes As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0
    Private _ownsEngine As Boolean = False

    ' File Notes Field Pointers
    Private _fileNo As Integer = 0
    Private _noteType As Integer = 0
    Private _key As Integer = 0
    Private _noteDesc As Integer = 0
    Private _text As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    ''' <summary>
    ''' The four text fields start empty; the file number is not part of the entity that is read.
    ''' </summary>
    Private Function Initialize_Field_Values() As ccLink.FILENOTE
        ' Sets values to null to insure that no value is
        ' passed to the database during an Add, which will
        ' override the default value set in the database.
        Dim fieldValues As New ccLink.FILENOTE With {
            .NOTETYPE = String.Empty,
            .KEY = String.Empty,
            .NOTEDESC = String.Empty,
            .TEXT = String.Empty
        }
        Initialize_Field_Values = fieldValues
    End Function

    Private Sub Set_Field_Pointers()
        ' Gets the pointer (column no) of each field. This is used
        ' instead of the field names for performance reasons.
        Try
            _fileNo = _dbEngine.GetFieldPointer(_fileNotes, "FILENO")
            _noteType = _dbEngine.GetFieldPointer(_fileNotes, "NOTETYPE")
            _key = _dbEngine.GetFieldPointer(_fileNotes, "KEY")
            _noteDesc = _dbEngine.GetFieldPointer(_fileNotes, "NOTEDESC")
            _text = _dbEngine.GetFieldPointer(_fileNotes, "TEXT")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' On an error the message is shown and the entity is still returned, holding the fields read
    ''' so far with the rest left empty, so callers get a partly filled note rather than Nothing.
    ''' </summary>
    Private Function Get_Field_Values() As ccLink.FILENOTE
        ' Gets the values of each field at the record pointer
        ' of the provided table.
        Dim entItem As ccLink.FILENOTE

        entItem = Initialize_Field_Values()

        Try
            entItem.NOTETYPE = _dbEngine.GetFieldValue_String(_noteType)
            entItem.KEY = _dbEngine.GetFieldValue_String(_key)
            entItem.NOTEDESC = _dbEngine.GetFieldValue_String(_noteDesc)
            entItem.TEXT = _dbEngine.GetFieldValue_Memo(_text)
        Catch ex As Exception
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.ToString))
        End Try

        Get_Field_Values = entItem
    End Function

    ''' <summary>
    ''' Errors are passed on to the caller, so the add is not finished with a partly written
    ''' record. An empty file number leaves FILENO unwritten.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As ccLink.FILENOTE, fileNo As String)
        Try
            With entItem
                fileNo = fileNo.ToUpper
                If fileNo <> String.Empty Then _dbEngine.SetFieldValue(_fileNo, fileNo)
                _dbEngine.SetFieldValue(_noteType, .NOTETYPE)
                _dbEngine.SetFieldValue(_key, .KEY)
                _dbEngine.SetFieldValue(_noteDesc, .NOTEDESC)
                ' The note text is written as a memo, and the other three fields as plain values.
                _dbEngine.SetFieldValue(_text, .TEXT, DbRoutines.GetStringMethodTypes.MemoType)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when AddRecordFinish succeeds; returns False when the open fails or either
    ''' add step fails.
    ''' </summary>
    Public Function AddRecord(entItem As ccLink.FILENOTE, fileNo As String) As Boolean
        ' Adds a new record to the File Notes table.

        AddRecord = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _retCode = _dbEngine.AddRecordStart(_fileNotes)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem, fileNo)
                    _retCode = _dbEngine.AddRecordFinish(_fileNotes)
                    If _retCode = DbRoutines.RetCode.Success Then AddRecord = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' The Finally closes the table after success, failure or an exception; the handle
            ' check skips the close when the open failed.
            If _fileNotes <> 0 Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one note is finished successfully, so a later failure does not
    ''' turn it back to False; an empty list returns False. An exception stops the loop, and the
    ''' notes added before it stay in the table.
    ''' </summary>
    Public Function AddRecord(entItem As List(Of ccLink.FILENOTE), fileNo As String) As Boolean
        ' Adds new records to the File Notes table.

        AddRecord = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                For Each item In entItem
                    _retCode = _dbEngine.AddRecordStart(_fileNotes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(item, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_fileNotes)
                        If _retCode = DbRoutines.RetCode.Success Then AddRecord = True
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _fileNotes <> 0 Then CloseDatabase()
        End Try
    End Function

    Public Function GetRecord(fileNo As String) As List(Of ccLink.FILENOTE)

        Dim item As ccLink.FILENOTE
        Dim items As New List(Of ccLink.FILENOTE)
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                ' The upper-cased file number is used as the search key on the FILENO tag, and the
                ' same key drives FindDatabaseNext until a code other than Success.
                _dbEngine.SelectTag(_fileNotes, "FILENO")
                _retCode = _dbEngine.FindDatabase(_fileNotes, fileNo)
                Do While _retCode = DbRoutines.RetCode.Success
                    item = Get_Field_Values()
                    If item IsNot Nothing Then items.Add(item)
                    _retCode = _dbEngine.FindDatabaseNext(_fileNotes, fileNo)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _fileNotes <> 0 Then CloseDatabase()
        End Try
        GetRecord = items
    End Function

    ''' <summary>
    ''' Runs the same search as the one-argument overload, then filters in memory: noteType is
    ''' upper-cased and compared exactly with the stored NOTETYPE, so e.g. "gen" matches a stored
    ''' "GEN" but not a stored "Gen".
    ''' </summary>
    Public Function GetRecord(fileNo As String, noteType As String) As List(Of ccLink.FILENOTE)

        Dim item As ccLink.FILENOTE
        Dim items As New List(Of ccLink.FILENOTE)
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_fileNotes, "FILENO")
                _retCode = _dbEngine.FindDatabase(_fileNotes, fileNo)
                Do While _retCode = DbRoutines.RetCode.Success
                    item = Get_Field_Values()
                    If item IsNot Nothing AndAlso item.NOTETYPE = noteType.ToUpper Then items.Add(item)
                    _retCode = _dbEngine.FindDatabaseNext(_fileNotes, fileNo)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _fileNotes <> 0 Then CloseDatabase()
        End Try
        GetRecord = items
    End Function

    ''' <summary>
    ''' A failed open closes every table on an engine this class made, not just this one.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        ' _dataPath must end with a path separator, because the file name is appended directly to
        ' it.
        _fileNotes = _dbEngine.OpenDatabase(_dataPath & "FILENOTES.DBF")
        If _fileNotes = 0 Then
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            OpenDatabase = False
        Else
            ' Pointers are read only after a successful open, for the handle just returned.
            Set_Field_Pointers()
            OpenDatabase = True
        End If
    End Function

    Private Sub CloseDatabase()
        If _fileNotes <> 0 Then _dbEngine.CloseDatabase(_fileNotes)
        _fileNotes = 0
    End Sub

End Class
