' Reads and writes file-note records in FILENOTES.DBF through a shared DbRoutines engine, keyed by
' an upper-cased file number. Each public method opens the table, which also resolves the field
' pointers, does its search or write, and closes the table in its Finally block, so no handle
' stays open between calls. Reads select an index tag, call FindDatabase with a built key, then
' call FindDatabaseNext until the return code stops being Success, copying each current record
' through Get_Field_Values. Writes use AddRecordStart, Set_Field_Values and AddRecordFinish for
' new records, or LockTheRecord, Set_Field_Values and UnlockTheRecord for an existing one.
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models
Public Class FileNotesDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase. Zero means the table is closed or failed to open, and every
    ''' Finally block and CloseDatabase test it before closing.
    ''' </summary>
    Private _fileNotes As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code, shared by all methods. Loops and branches compare it with
    ''' DbRoutines.RetCode.Success.
    ''' </summary>
    Private _retCode As Int16 = 0

    ''' <summary>
    ''' dataPath is joined directly to the table file name in OpenDatabase with no separator added,
    ''' so it has to end with a directory separator for the file to be found.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Gives a record whose string fields are empty rather than Nothing. Get_Field_Values starts
    ''' from it, so any field it does not manage to read stays an empty string.
    ''' </summary>
    Private Function Initialize_Field_Values() As FileNotes
        Dim rec As New FileNotes

        With rec
            .NOTETYPE = String.Empty
            .KEY = String.Empty
            .NOTEDESC = String.Empty
            .TEXT = String.Empty
        End With

        Return rec
    End Function
    ''' <summary>
    ''' Column pointers are resolved by Set_Field_Pointers each time the table opens. They belong to
    ''' the handle in _fileNotes at that moment.
    ''' </summary>
    Private _fileNo As Integer = 0
    Private _noteType As Integer = 0
    Private _key As Integer = 0
    Private _noteDesc As Integer = 0
    Private _text As Integer = 0

    ''' <summary>
    ''' Looks up each column by name on the current handle. OpenDatabase calls it only after getting
    ''' a non-zero handle, and any failure propagates out of OpenDatabase.
    ''' </summary>
    Private Sub Set_Field_Pointers()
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
    ''' Copies the engine's current record into a new FileNotes, reading TEXT as a memo and not
    ''' reading FILENO back. If an exception occurs, it shows a message box and still returns the
    ''' record, with unread fields left empty, so callers never get Nothing from it.
    ''' </summary>
    Private Function Get_Field_Values() As FileNotes
        Dim rec As FileNotes = Initialize_Field_Values()
        Try
            With rec
                .NOTETYPE = _dbEngine.GetFieldValue_String(_noteType)
                .KEY = _dbEngine.GetFieldValue_String(_key)
                .NOTEDESC = _dbEngine.GetFieldValue_String(_noteDesc)
                .TEXT = _dbEngine.GetFieldValue_Memo(_text)
            End With
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try

        Return rec
    End Function

    ''' <summary>
    ''' The current record must already be in add or locked state. fileNo is upper-cased and written
    ''' only when it is non-empty, so an empty value leaves the record's FILENO as it is. TEXT is
    ''' written with FieldType.Memo.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As FileNotes, fileNo As String)
        Try
            With entItem
                fileNo = fileNo.ToUpper
                If fileNo <> String.Empty Then _dbEngine.SetFieldValue(_fileNo, fileNo)
                _dbEngine.SetFieldValue(_noteType, .NOTETYPE)
                _dbEngine.SetFieldValue(_key, .KEY)
                _dbEngine.SetFieldValue(_noteDesc, .NOTEDESC)
                _dbEngine.SetFieldValue(_text, .TEXT, FieldType.Memo)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    <Obsolete(">>All File Notes records will be deleted permanently<<")>
    Public Function DeleteRecord(fileNo As String) As Boolean
        Dim Result As Boolean = False
        Try
            If OpenDatabase() Then
                fileNo = fileNo.ToUpper

                _retCode = _dbEngine.FindDatabase(_fileNotes, fileNo)

            End If
        Catch ex As Exception
            Throw
        Finally
            If _fileNotes <> 0 Then CloseDatabase()
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Appends one record under the upper-cased fileNo. Returns True only when both AddRecordStart
    ''' and AddRecordFinish succeed, and False if the table does not open.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As FileNotes, fileNo As String) As Boolean
        Dim Result As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then

                _retCode = _dbEngine.AddRecordStart(_fileNotes)

                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem, fileNo)

                    _retCode = _dbEngine.AddRecordFinish(_fileNotes)

                    If _retCode = DbRoutines.RetCode.Success Then Result = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _fileNotes <> 0 Then CloseDatabase()
        End Try

        Return Result
    End Function


    ''' <summary>
    ''' Appends one record per item while the table is opened once. An item whose AddRecordStart
    ''' fails is skipped and the loop continues. Result turns True at the first finished item and is
    ''' never reset, so True means at least one item was written, and an empty list returns False.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As List(Of CALMENO.DAL.EDMX.FILENOTE), fileNo As String) As Boolean
        Dim Result As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then

                For Each item As EDMX.FILENOTE In entItem
                    _retCode = _dbEngine.AddRecordStart(_fileNotes)

                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(item, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_fileNotes)

                        If _retCode = DbRoutines.RetCode.Success Then Result = True
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _fileNotes <> 0 Then CloseDatabase()
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' With the FILENO tag selected, FindDatabase positions on the first match and FindDatabaseNext
    ''' moves through the following matches. If nothing matches or the table does not open, the
    ''' result is an empty list, not Nothing.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As List(Of EDMX.FILENOTE)
        Dim entItems As List(Of EDMX.FILENOTE) = New List(Of EDMX.FILENOTE)
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_fileNotes, "FILENO")
                _retCode = _dbEngine.FindDatabase(_fileNotes, fileNo)

                While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As EDMX.FILENOTE = Get_Field_Values()

                    If entItem IsNot Nothing Then entItems.Add(entItem)

                    _retCode = _dbEngine.FindDatabaseNext(_fileNotes, fileNo)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _fileNotes <> 0 Then CloseDatabase()
        End Try

        Return entItems
    End Function

    ''' <summary>
    ''' Searches with the file number followed by the note type. A found record is added only when
    ''' its NOTETYPE equals the upper-cased noteType exactly.
    ''' </summary>
    Public Function GetRecord(fileNo As String, noteType As String) As List(Of FileNotes)
        Dim entItems As List(Of FileNotes) = New List(Of FileNotes)
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_fileNotes, "FILENO")
                ' Each part goes through PadSearch with its own field pointer before
                ' concatenation, giving a key in FILENO-then-NOTETYPE order.
                Dim searchString As String = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_noteType, noteType)

                _retCode = _dbEngine.FindDatabase(_fileNotes, searchString)

                While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As FileNotes = Get_Field_Values()

                    If entItem IsNot Nothing AndAlso entItem.NOTETYPE = noteType.ToUpper Then
                        entItems.Add(entItem)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_fileNotes, searchString)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _fileNotes <> 0 Then CloseDatabase()
        End Try

        Return entItems
    End Function

    ''' <summary>
    ''' Runs the same loop as the two-argument overload, but selects the NOTETYPE tag and extends
    ''' the key with the KEY value passed through PadSearch. The filter inside the loop still checks
    ''' only NOTETYPE.
    ''' </summary>
    Public Function GetRecord(fileNo As String, noteType As String, Key As String) As List(Of FileNotes)
        Dim entItems As List(Of FileNotes) = New List(Of FileNotes)
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_fileNotes, "NOTETYPE")
                Dim searchString As String = _dbEngine.PadSearch(_fileNo, fileNo) &
                    _dbEngine.PadSearch(_noteType, noteType) & _dbEngine.PadSearch(_key, Key)

                _retCode = _dbEngine.FindDatabase(_fileNotes, searchString)

                While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As FileNotes = Get_Field_Values()

                    If entItem IsNot Nothing AndAlso entItem.NOTETYPE = noteType.ToUpper Then
                        entItems.Add(entItem)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_fileNotes, searchString)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _fileNotes <> 0 Then CloseDatabase()
        End Try

        Return entItems
    End Function

    ''' <summary>
    ''' Found by file number, note type and, when given, KEY. If not found and TEXT is non-empty, a
    ''' new record is added. If not found and TEXT is empty, nothing is written and Result stays
    ''' False because _retCode holds the failed search code. If found and TEXT is non-empty, the
    ''' record is overwritten under a lock. If found and TEXT is empty, the record is deleted, so
    ''' clearing a note's text removes the note.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As EDMX.FILENOTE, fileNo As String) As Boolean
        Dim Result As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                _dbEngine.SelectTag(_fileNotes, "NOTETYPE")

                Dim searchString As String = _dbEngine.PadSearch(_fileNo, fileNo) _
                    & _dbEngine.PadSearch(_noteType, entItem.NOTETYPE)

                ' With an empty KEY, the key is only file number plus note type, so the first
                ' record matching those two is the one updated or deleted.
                If entItem.KEY <> String.Empty Then
                    searchString = searchString &
                        (_dbEngine.PadSearch(_key, entItem.KEY))
                End If

                _retCode = _dbEngine.FindDatabase(_fileNotes, searchString)
                If _retCode <> DbRoutines.RetCode.Success Then
                    If entItem.TEXT <> String.Empty Then
                        _retCode = _dbEngine.AddRecordStart(_fileNotes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.AddRecordFinish(_fileNotes)
                        End If
                    End If

                    If _retCode = DbRoutines.RetCode.Success Then Result = True
                Else
                    If entItem.TEXT <> String.Empty Then
                        ' If the lock cannot be taken, no field is written and Result stays False.
                        If _dbEngine.LockTheRecord(_fileNotes) Then
                            Set_Field_Values(entItem, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_fileNotes)

                            If _retCode = DbRoutines.RetCode.Success Then Result = True
                        End If
                    Else
                        ' The engine's delete result becomes the method's result directly.
                        Result = _dbEngine.DeleteRecord(_fileNotes)
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _fileNotes <> 0 Then CloseDatabase()
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Opens FILENOTES.DBF under _dataPath and stores the handle. A zero handle returns False
    ''' without resolving pointers, so each public method skips its work and returns its default
    ''' result.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _fileNotes = _dbEngine.OpenDatabase(_dataPath & "FILENOTES.DBF")
        If _fileNotes = 0 Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Resets the handle to zero after closing, so the Finally checks and the next OpenDatabase
    ''' start from a closed state.
    ''' </summary>
    Private Sub CloseDatabase()
        If _fileNotes <> 0 Then _dbEngine.CloseDatabase(_fileNotes)
        _fileNotes = 0
    End Sub
End Class
