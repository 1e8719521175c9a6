''' <summary>
''' Reads and writes card group records in the CARDGROUPS.DBF table through a DbRoutines engine.
''' Each public operation opens the table, seeks or scans by tag, moves data, and closes the table
''' again in its Finally block, so no handle stays open between calls. Get_Field_Values and
''' Set_Field_Values copy between the current record and CardGroup objects. They rely on the field
''' pointers that OpenDatabase resolves through Set_Field_Pointers, so they only work between an
''' open and a close. Engine exceptions are rethrown to the caller, and status codes become Boolean
''' or Nothing results.
''' </summary>
Public Class CardGroupsDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from the engine. Zero means closed, and the Finally blocks test it as a
    ''' Boolean, where any non-zero value counts as open.
    ''' </summary>
    Private _cardGroups As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine status. Most branches compare it against DbRoutines.RetCode.Success.
    ''' </summary>
    Private _retCode As Short = 0

    ' Cardgroups.dbf file pointers
    Private _crdGrpId As Integer = 0
    ''' <summary>
    ''' These pointers are looked up again on every open, because they are resolved against the
    ''' current handle.
    ''' </summary>
    Private _crdGrpName As Integer = 0

    ''' <summary>
    ''' A Nothing engine is replaced by a new DbRoutines. dataPath is prefixed directly to the file
    ''' name, so it needs a trailing separator: "C:\data\" gives "C:\data\CARDGROUPS.DBF".
    ''' </summary>
    Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines()
        Else
            _dbEngine = dbEngine
        End If
    End Sub

    Public Function Initialize_Field_Values() As CardGroup
        Dim entItem As CardGroup = New CardGroup
        With entItem
            .crdGrpId = 0
            .crdGrpName = String.Empty
        End With
        Return entItem
    End Function

    Private Sub Set_Field_Pointers()
        _crdGrpId = _dbEngine.GetFieldPointer(_cardGroups, "CRDGRPID")
        _crdGrpName = _dbEngine.GetFieldPointer(_cardGroups, "CRDGRPNAME")
    End Sub

    Private Function Get_Field_Values() As CardGroup
        ' Starts from defaults so that if a read throws, the swallowed exception leaves the unread
        ' fields at 0 or empty. A partly filled item is still returned and never Nothing.
        Dim entItem As CardGroup = Initialize_Field_Values()
        Try
            entItem.crdGrpId = _dbEngine.GetFieldValue_Integer(_crdGrpId)
            entItem.crdGrpName = _dbEngine.GetFieldValue_String(_crdGrpName)
        Catch ex As Exception

        End Try
        Return entItem
    End Function

    ''' <summary>
    ''' Write errors are passed on to the caller, so a record is not finished with only some fields set.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As CardGroup)
        Try
            With entItem
                _dbEngine.SetFieldValue(_crdGrpId, .crdGrpId)
                _dbEngine.SetFieldValue(_crdGrpName, .crdGrpName, DbRoutines.GetStringMethodTypes.StringType)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function AddRecord(ByVal entItem As CardGroup) As Boolean
        AddRecord = False
        Try
            If (OpenDatabase()) Then
                If (entItem.crdGrpId <= 0) Then
                    ' A new id is the last CRDGRPID tag value plus one: a last value of "41" gives
                    ' 42. Val of an empty or non-numeric string is 0, so an empty table starts at
                    ' 1.
                    entItem.crdGrpId = CLng(Val(_dbEngine.GetLastTagValue(_cardGroups, "CRDGRPID")) + 1)
                End If
                ' Fields are written only between AddRecordStart and AddRecordFinish, and True is
                ' returned only when both report Success.
                _retCode = _dbEngine.AddRecordStart(_cardGroups)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_cardGroups)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        AddRecord = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Runs after exceptions too, so the table is closed before a rethrow reaches the
            ' caller.
            If _cardGroups Then CloseDatabase()
        End Try
    End Function

    Public Function DeleteRecord(ByVal groupId As Long) As Boolean
        DeleteRecord = False
        Try
            If (OpenDatabase()) Then
                _dbEngine.SelectTag(_cardGroups, "CRPGRPID")
                ' Only a Success seek leads to the delete. True is returned without checking the
                ' result of the engine's DeleteRecord.
                _retCode = _dbEngine.SeekDatabase(_cardGroups, groupId)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    _dbEngine.DeleteRecord(_cardGroups)
                    DeleteRecord = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cardGroups Then CloseDatabase()
        End Try
    End Function

    Public Function GetRecord(ByVal groupId As Long) As CardGroup
        GetRecord = Nothing
        Try
            If (OpenDatabase()) Then
                _dbEngine.SelectTag(_cardGroups, "CRPGRPID")
                _retCode = _dbEngine.SeekDatabase(_cardGroups, groupId)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    GetRecord = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cardGroups Then CloseDatabase()
        End Try
    End Function

    Public Function GetRecord(ByVal groupName As String) As CardGroup
        GetRecord = Nothing
        Try
            If (OpenDatabase()) Then
                _dbEngine.SelectTag(_cardGroups, "CRDGRPNAME")
                ' The name seek also passes the name field pointer along with the value.
                _retCode = _dbEngine.SeekDatabase(_cardGroups, _crdGrpName, groupName)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    GetRecord = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cardGroups Then CloseDatabase()
        End Try
    End Function

    ''' <summary>
    ''' Returns every record in CRDGRPNAME tag order. If the open fails or the table is empty, the
    ''' result is an empty list rather than Nothing.
    ''' </summary>
    Public Function GetRecord() As List(Of CardGroup)
        GetRecord = New List(Of CardGroup)
        Try
            If (OpenDatabase()) Then
                _dbEngine.SelectTag(_cardGroups, "CRDGRPNAME")
                _retCode = _dbEngine.TopDatabase(_cardGroups)
                ' Stops at the first non-Success status from TopDatabase or SkipDatabase, such as
                ' the end of the table.
                Do While (_retCode = DbRoutines.RetCode.Success)
                    Dim groupItem As CardGroup = Get_Field_Values()
                    If (groupItem IsNot Nothing) Then
                        GetRecord.Add(groupItem)
                    End If
                    _retCode = _dbEngine.SkipDatabase(_cardGroups)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cardGroups Then CloseDatabase()
        End Try
    End Function

    Public Function UpdateRecord(ByVal entItem As CardGroup) As Boolean
        UpdateRecord = False
        Try
            If (OpenDatabase()) Then
                ' Ids of zero or less get the next id the same way AddRecord assigns it.
                If (entItem.crdGrpId <= 0) Then
                    entItem.crdGrpId = CLng(Val(_dbEngine.GetLastTagValue(_cardGroups, "CRDGRPID")) + 1)
                End If
                _dbEngine.SelectTag(_cardGroups, "CRPGRPID")
                _retCode = _dbEngine.SeekDatabase(_cardGroups, entItem.crdGrpId)
                ' The status is used as a Boolean here. Any non-zero seek result takes the add
                ' path, and zero takes the lock-and-overwrite path.
                If (_retCode) Then
                    _retCode = _dbEngine.AddRecordStart(_cardGroups)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_cardGroups)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            UpdateRecord = True
                        End If
                    End If
                ElseIf (_dbEngine.LockTheRecord(_cardGroups)) Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.UnlockTheRecord(_cardGroups)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        UpdateRecord = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cardGroups Then CloseDatabase()
        End Try
    End Function

    Public Function OpenDatabase() As Boolean
        _cardGroups = _dbEngine.OpenDatabase(String.Format("{0}CARDGROUPS.DBF", _dataPath))
        ' A non-zero handle means the table opened. Pointers are resolved at once because every
        ' field read and write uses them.
        If (_cardGroups) Then
            Set_Field_Pointers()
            OpenDatabase = True
        Else
            OpenDatabase = False
        End If
    End Function

    Private Sub CloseDatabase()
        If _cardGroups Then
            _dbEngine.CloseDatabase(_cardGroups)
        End If
        ' Resetting the handle to zero makes later "If _cardGroups" checks skip a second close.
        _cardGroups = 0
    End Sub

End Class
