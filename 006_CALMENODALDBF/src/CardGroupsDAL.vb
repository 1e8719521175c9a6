' Reads and writes card group records in a DBF file through the supplied DbRoutines engine, and
' maps each record to a CARDGROUP entity. Every public operation opens the file, selects a tag,
' seeks or walks records, and closes the file in its Finally block. OpenDatabase stores the file
' handle in _cardGroups and resolves the field pointers, so the private field helpers work only
' between an open and the matching close. The handle, the pointers and _retCode are instance
' fields shared by all calls.
Imports CALMENO.DAL.EDMX

Public Class CardGroupsDAL
    ''' <summary>
    ''' The caller supplies the engine, and all file access goes through it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Holds the handle returned by the engine's OpenDatabase. Zero means no file is open, and
    ''' CloseDatabase sets it back to zero.
    ''' </summary>
    Private _cardGroups As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    ''' <summary>
    ''' Field pointers are resolved again on every open. They only mean something while the handle
    ''' they were resolved for is open.
    ''' </summary>
    Private _crdGrpId As Integer = 0
    Private _crdGrpName As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Returns a blank entity with ID 0 and an empty name. Get_Field_Values also starts from this
    ''' entity.
    ''' </summary>
    Public Function Initialize_Field_Values() As CALMENO.DAL.EDMX.CARDGROUP
        Dim cardGroup As New CALMENO.DAL.EDMX.CARDGROUP()
        cardGroup.CRDGRPID = 0
        cardGroup.CRDGRPNAME = String.Empty
        Return cardGroup
    End Function

    Private Sub Set_Field_Pointers()
        _crdGrpId = _dbEngine.GetFieldPointer(_cardGroups, "CRDGRPID")
        _crdGrpName = _dbEngine.GetFieldPointer(_cardGroups, "CRDGRPNAME")
    End Sub

    ''' <summary>
    ''' Reads the current record into an entity. If a read throws, the exception is caught and the
    ''' unread fields keep their defaults, so a failing name read gives the real ID with an empty
    ''' name.
    ''' </summary>
    Private Function Get_Field_Values() As CALMENO.DAL.EDMX.CARDGROUP
        Dim cardGroup As CALMENO.DAL.EDMX.CARDGROUP = Initialize_Field_Values()

        Try
            cardGroup.CRDGRPID = _dbEngine.GetFieldValue_Integer(_crdGrpId)
            cardGroup.CRDGRPNAME = _dbEngine.GetFieldValue_String(_crdGrpName)
        Catch ex As Exception
        End Try

        Return cardGroup
    End Function

    Private Sub Set_Field_Values(entItem As CALMENO.DAL.EDMX.CARDGROUP)
        Try
            With entItem
                ' The ID is widened to Long before it is written. Exceptions are rethrown, so the
                ' caller's Finally still closes the file.
                _dbEngine.SetFieldValue(_crdGrpId, CLng(.CRDGRPID))
                _dbEngine.SetFieldValue(_crdGrpName, .CRDGRPNAME, FieldType.Character)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function AddRecord(entItem As CALMENO.DAL.EDMX.CARDGROUP) As Boolean
        Dim result As Boolean = False

        Try
            If OpenDatabase() Then
                'Get Record Number
                If entItem.CRDGRPID <= 0 Then
                    entItem.CRDGRPID = CInt(Val(_dbEngine.GetLastTagValue(_cardGroups, "CRDGRPID")) + 1)
                End If

                ' Fields must be written between AddRecordStart and AddRecordFinish. The result is
                ' True only when both steps return Success.
                _retCode = _dbEngine.AddRecordStart(_cardGroups)

                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem)

                    _retCode = _dbEngine.AddRecordFinish(_cardGroups)

                    If _retCode = DbRoutines.RetCode.Success Then result = True
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' This runs even when an exception is rethrown. The zero check skips the close when
            ' the open failed.
            If _cardGroups <> 0 Then CloseDatabase()
        End Try

        Return result
    End Function

    Public Function DeleteRecord(groupId As Long) As Boolean
        Dim result As Boolean = False

        Try
            If OpenDatabase() Then
                ' The tag is selected before the seek so that the key is matched against that
                ' index.
                _dbEngine.SelectTag(_cardGroups, "CRPGRPID")

                ' The result stays False when the open fails or no record matches.
                _retCode = _dbEngine.SeekDatabase(_cardGroups, groupId)

                If _retCode = DbRoutines.RetCode.Success Then
                    result = _dbEngine.DeleteRecord(_cardGroups)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cardGroups <> 0 Then CloseDatabase()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Returns Nothing when the file cannot be opened or no record matches.
    ''' </summary>
    Public Function GetRecord(groupId As Long) As CALMENO.DAL.EDMX.CARDGROUP
        Dim cardGroup As CALMENO.DAL.EDMX.CARDGROUP = Nothing

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_cardGroups, "CRPGRPID")

                _retCode = _dbEngine.SeekDatabase(_cardGroups, groupId)

                If _retCode = DbRoutines.RetCode.Success Then
                    cardGroup = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cardGroups <> 0 Then CloseDatabase()
        End Try

        Return cardGroup
    End Function

    Public Function GetRecord(groupName As String) As CALMENO.DAL.EDMX.CARDGROUP
        Dim cardGroup As CALMENO.DAL.EDMX.CARDGROUP = Nothing

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_cardGroups, "CRDGRPNAME")

                ' Unlike the numeric overload, the name seek passes the field pointer along with
                ' the value.
                _retCode = _dbEngine.SeekDatabase(_cardGroups, _crdGrpName, groupName)

                If _retCode = DbRoutines.RetCode.Success Then
                    cardGroup = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cardGroups <> 0 Then CloseDatabase()
        End Try

        Return cardGroup
    End Function

    ''' <summary>
    ''' Walks every record in name-tag order, from TopDatabase through SkipDatabase, until the
    ''' return code is no longer Success. An empty file or a failed open gives an empty list.
    ''' </summary>
    Public Function GetRecord() As List(Of CALMENO.DAL.EDMX.CARDGROUP)
        Dim arr As New List(Of CALMENO.DAL.EDMX.CARDGROUP)
        Dim cardGroup As CALMENO.DAL.EDMX.CARDGROUP

        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_cardGroups, "CRDGRPNAME")

                _retCode = _dbEngine.TopDatabase(_cardGroups)

                While _retCode = DbRoutines.RetCode.Success
                    cardGroup = Get_Field_Values()
                    If cardGroup IsNot Nothing Then arr.Add(cardGroup)

                    _retCode = _dbEngine.SkipDatabase(_cardGroups)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cardGroups <> 0 Then CloseDatabase()
        End Try

        Return arr
    End Function

    ''' <summary>
    ''' Seeks by ID. If no record matches, it appends one the same way AddRecord does. If one is
    ''' found, it locks the record, overwrites its fields and unlocks it. The result is False when
    ''' the lock cannot be taken.
    ''' </summary>
    Public Function UpdateRecord(entItem As CALMENO.DAL.EDMX.CARDGROUP) As Boolean
        Dim result As Boolean = False

        Try
            If OpenDatabase Then
                ' A freshly numbered ID matches no record, so the add branch runs.
                If entItem.CRDGRPID <= 0 Then
                    entItem.CRDGRPID = CInt(Val(_dbEngine.GetLastTagValue(_cardGroups, "CRDGRPID")) + 1)
                End If

                _dbEngine.SelectTag(_cardGroups, "CRPGRPID")

                _retCode = _dbEngine.SeekDatabase(_cardGroups, entItem.CRDGRPID)

                If _retCode <> DbRoutines.RetCode.Success Then
                    _retCode = _dbEngine.AddRecordStart(_cardGroups)

                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(entItem)

                        _retCode = _dbEngine.AddRecordFinish(_cardGroups)

                        If _retCode = DbRoutines.RetCode.Success Then result = True
                    End If
                Else
                    If _dbEngine.LockTheRecord(_cardGroups) Then
                        Set_Field_Values(entItem)

                        _retCode = _dbEngine.UnlockTheRecord(_cardGroups)

                        If _retCode = DbRoutines.RetCode.Success Then result = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _cardGroups <> 0 Then CloseDatabase()
        End Try

        Return result
    End Function


    ''' <summary>
    ''' The path is built by plain concatenation, so _dataPath needs a trailing separator: "data\"
    ''' gives "data\CARDGROUPS.DBF". The field pointers are resolved only after a successful open.
    ''' </summary>
    Public Function OpenDatabase() As Boolean
        Dim result As Boolean = False

        _cardGroups = _dbEngine.OpenDatabase($"{_dataPath}CARDGROUPS.DBF")

        If _cardGroups = 0 Then
            result = False
        Else
            Set_Field_Pointers()
            result = True
        End If

        Return result
    End Function

    Private Sub CloseDatabase()
        If _cardGroups <> 0 Then _dbEngine.CloseDatabase(_cardGroups)
        ' Resetting the handle to zero makes later zero checks skip a second close.
        _cardGroups = 0
    End Sub

End Class
