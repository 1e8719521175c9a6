''' <summary>
''' Keeps a one-column list of joining names in JOINING.DBF through a shared DbRoutines engine. Each
''' public method opens the table, which also resolves the JOINING1 pointer, works either through
''' the JOINING tag or by walking the table from the top, and closes the table in its Finally block.
''' Lookups pass the name through PadSearch and call FindDatabase. Writes use
''' AddRecordStart/AddRecordFinish for new rows and LockTheRecord/UnlockTheRecord for an existing
''' one. Write and delete methods rethrow exceptions, while both GetRecord overloads show a message
''' box and return what they have so far.
''' </summary>
Public Class JoiningDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle. Zero means closed, and CloseDatabase resets it to zero.
    ''' </summary>
    Private _joinings As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Int16 = 0

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Blank entity with JOINING1 empty instead of Nothing. Get_Field_Values fills it from the
    ''' current record.
    ''' </summary>
    Private Function Initialize_Field_Values() As EDMX.JOINING
        Dim rec As EDMX.JOINING = New EDMX.JOINING

        With rec
            .JOINING1 = String.Empty
        End With

        Return rec
    End Function
    ''' <summary>
    ''' Pointer to the JOINING1 column, belonging to the handle that was open when
    ''' Set_Field_Pointers ran.
    ''' </summary>
    Private _joining As Integer = 0

    Private Sub Set_Field_Pointers()
        Try
            _joining = _dbEngine.GetFieldPointer(_joinings, "JOINING1")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Function Get_Field_Values() As EDMX.JOINING
        Dim rec As EDMX.JOINING = Initialize_Field_Values()
        Try
            With rec
                .JOINING1 = _dbEngine.GetFieldValue_String(_joining)
            End With
        Catch ex As Exception
            Throw
        End Try

        Return rec
    End Function

    Private Sub Set_Field_Values(ByVal entItem As EDMX.JOINING)
        Try
            With entItem
                _dbEngine.SetFieldValue(_joining, .JOINING1)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds each item while the table is opened once. An item whose AddRecordStart fails is
    ''' skipped. Result turns True on the first finished item and stays True, so True means at least
    ''' one name was added, and an empty list returns False.
    ''' </summary>
    Public Function AddRecord(ByVal entItems As List(Of EDMX.JOINING)) As Boolean
        Dim Result As Boolean = False
        Try
            If OpenDatabase() Then
                For Each item As EDMX.JOINING In entItems
                    _retCode = _dbEngine.AddRecordStart(_joinings)

                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(item)

                        _retCode = _dbEngine.AddRecordFinish(_joinings)

                        If _retCode = DbRoutines.RetCode.Success Then Result = True
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _joinings <> 0 Then CloseDatabase()
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Returns True only when both AddRecordStart and AddRecordFinish report Success.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As EDMX.JOINING) As Boolean
        Dim Result As Boolean = False
        Try
            If OpenDatabase() Then

                _retCode = _dbEngine.AddRecordStart(_joinings)

                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem)

                    _retCode = _dbEngine.AddRecordFinish(_joinings)

                    If _retCode = DbRoutines.RetCode.Success Then Result = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _joinings <> 0 Then CloseDatabase()
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Deletes the first record that matches the name passed through PadSearch. Returns False when
    ''' the table does not open or the name is not found; otherwise it returns the engine's delete
    ''' result.
    ''' </summary>
    Public Function DeleteRecord(ByVal joiningName As String) As Boolean
        Dim Result As Boolean = False
        Try
            If OpenDatabase() Then
                Dim searchKey As String
                _dbEngine.SelectTag(_joinings, "JOINING")
                searchKey = _dbEngine.PadSearch(_joining, joiningName)

                _retCode = _dbEngine.FindDatabase(_joinings, searchKey)

                If _retCode = DbRoutines.RetCode.Success Then Result = _dbEngine.DeleteRecord(_joinings)
            End If
        Catch ex As Exception
            Throw
        Finally
            If _joinings <> 0 Then CloseDatabase()
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Walks the whole table in JOINING tag order: TopDatabase moves to the first record, and
    ''' SkipDatabase advances until it stops returning Success. If an exception occurs, a message
    ''' box is shown and the names read so far are still returned.
    ''' </summary>
    Public Function GetRecord() As List(Of EDMX.JOINING)
        Dim entItems As List(Of EDMX.JOINING) = New List(Of EDMX.JOINING)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_joinings, "JOINING")
                _retCode = _dbEngine.TopDatabase(_joinings)

                While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As EDMX.JOINING = Get_Field_Values()

                    If entItem IsNot Nothing Then entItems.Add(entItem)

                    _retCode = _dbEngine.SkipDatabase(_joinings)
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _joinings <> 0 Then CloseDatabase()
        End Try

        Return entItems
    End Function

    ''' <summary>
    ''' Returns Nothing when the table does not open, the name is not found, or an exception occurs,
    ''' in which case a message box is shown first.
    ''' </summary>
    Public Function GetRecord(name As String) As EDMX.JOINING
        Dim entItem As EDMX.JOINING = Nothing
        Try
            If OpenDatabase() Then
                Dim searchKey As String
                _dbEngine.SelectTag(_joinings, "JOINING")
                searchKey = _dbEngine.PadSearch(_joining, name)

                _retCode = _dbEngine.FindDatabase(_joinings, searchKey)

                If _retCode = DbRoutines.RetCode.Success Then entItem = Get_Field_Values()
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            If _joinings <> 0 Then CloseDatabase()
        End Try

        Return entItem
    End Function

    ''' <summary>
    ''' Looks the name up first. If it is not found, a new record is added. Otherwise the found
    ''' record is locked and rewritten with the same name. Result stays False when the add fails or
    ''' the lock cannot be taken.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItem As EDMX.JOINING) As Boolean
        Dim Result As Boolean = False
        Try
            If OpenDatabase() Then
                Dim searchKey As String
                _dbEngine.SelectTag(_joinings, "JOINING")
                searchKey = _dbEngine.PadSearch(_joining, entItem.JOINING1)

                _retCode = _dbEngine.FindDatabase(_joinings, searchKey)
                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_joinings)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)

                        _retCode = _dbEngine.AddRecordFinish(_joinings)

                        If _retCode = DbRoutines.RetCode.Success Then Result = True
                    End If
                Else
                    If _dbEngine.LockTheRecord(_joinings) Then
                        Set_Field_Values(entItem)

                        _retCode = _dbEngine.UnlockTheRecord(_joinings)

                        If _retCode = DbRoutines.RetCode.Success Then Result = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _joinings <> 0 Then CloseDatabase()
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Opens JOINING.DBF under _dataPath, and resolves the field pointer only for a non-zero
    ''' handle.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _joinings = _dbEngine.OpenDatabase(_dataPath & "JOINING.DBF")
        If _joinings = 0 Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    Private Sub CloseDatabase()
        If _joinings <> 0 Then _dbEngine.CloseDatabase(_joinings)
        _joinings = 0
    End Sub

    ''' <summary>
    ''' Only "T" or "t" gives True and any other text gives False. A Nothing value throws on
    ''' ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As String) As Boolean
        If value.ToUpper = "T" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Any non-zero value, negative ones included, gives True.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As Integer) As Boolean
        If value = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
End Class
