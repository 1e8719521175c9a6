Imports welteTix

''' <summary>
''' Reads and writes staff groups in TsGroups.DBF. Each public operation opens the file and closes
''' it again before returning, so no handle is held between calls.
''' </summary>
Public Class TsGroupsDAL
    Private _dbEngine As DbRoutines = Nothing
    Private _tsGroups As Integer = 0

    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    Private _tsGrpIdent As Integer = 0
    Private _tsGrpName As Integer = 0

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = New DbRoutines
        _dbEngine = dbEngine
    End Sub

    Public Function Initialize_Field_Values() As TsGroups
        Dim entItem As New TsGroups With
            {
                 .tsGrpIdent = 0,
                 .tsGrpName = String.Empty
                }

        Return entItem
    End Function

    ''' <summary>
    ''' Field pointers belong to the current open handle, so they are looked up again after every
    ''' successful open.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        _tsGrpIdent = _dbEngine.GetFieldPointer(_tsGroups, "TSGRPIDENT")
        _tsGrpName = _dbEngine.GetFieldPointer(_tsGroups, "TSGRPNAME")
    End Sub

    ''' <summary>
    ''' If a read throws, the error is dropped and the fields keep their defaults (0 and empty), so
    ''' the result is never Nothing.
    ''' </summary>
    Private Function Get_Field_Values() As TsGroups
        Dim entItem As TsGroups = Initialize_Field_Values()

        Try
            entItem.tsGrpIdent = _dbEngine.GetFieldValue_Integer(_tsGrpIdent)
            entItem.tsGrpName = _dbEngine.GetFieldValue_String(_tsGrpName)
        Catch ex As Exception
        End Try

        Return entItem
    End Function

    Private Sub Set_Field_Values(ByVal entItem As TsGroups)
        Try
            With entItem
                _dbEngine.SetFieldValue(_tsGrpIdent, .tsGrpIdent)
                _dbEngine.SetFieldValue(_tsGrpName, .tsGrpName)
            End With
        Catch ex As Exception
            'rethrow the error for the Service Layer to deal with it
            Throw
        End Try
    End Sub

    Public Function AddRecord(ByVal entItem As TsGroups) As Boolean
        Dim blnReturnValue As Boolean = False

        Try
            'open the database here
            If OpenDatabase() = True Then
                'increment the key value
                If entItem.tsGrpIdent <= 0 Then
                    ' A zero or negative ident means a new group and gets the next number. For
                    ' example, a last index value of "41" gives 42. TsGroups is a class, so the
                    ' caller's object receives the new ident.
                    entItem.tsGrpIdent = Val(_dbEngine.GetLastTagValue(_tsGroups, "TSGRPIDENT")) + 1
                End If
                'start
                _retCode = _dbEngine.AddRecordStart(_tsGroups)
                ' Field values may only be written between a successful AddRecordStart and
                ' AddRecordFinish. True is returned only when both succeed.
                If _retCode = DbRetCode.Success Then
                    Set_Field_Values(entItem)
                    'finish
                    _retCode = _dbEngine.AddRecordFinish(_tsGroups)
                    If _retCode = DbRetCode.Success Then
                        blnReturnValue = True
                    End If
                End If
            End If
        Catch ex As Exception
            'rethrow the error for the Service Layer to deal with it
            Throw
        Finally
            ' A nonzero handle means the file is open. Closing in Finally also runs when an error
            ' is rethrown.
            If _tsGroups Then
                'close the database if it's open
                CloseDatabase()
            End If
        End Try

        Return blnReturnValue
    End Function

    Public Function DeleteRecord(ByVal actId As Long) As Boolean
        Dim blnReturnValue As Boolean = False

        Try
            'open the database here
            If OpenDatabase() = True Then
                'set the relevant tag
                _dbEngine.SelectTag(_tsGroups, "TSGRPIDENT")
                ' The ident tag is selected first so the seek matches on the ident rather than on
                ' the name.
                _retCode = _dbEngine.SeekDatabase(_tsGroups, actId)
                If _retCode = DbRetCode.Success Then
                    ' A missing record or a failed lock returns False.
                    If _dbEngine.LockTheRecord(_tsGroups) = True Then
                        _dbEngine.DeleteRecord(_tsGroups)
                        'return a success code
                        blnReturnValue = True
                    End If
                End If
            End If
        Catch ex As Exception
            'rethrow the error for the Service Layer to deal with it
            Throw
        Finally
            If _tsGroups Then
                'close the database if it's open
                CloseDatabase()
            End If
        End Try

        Return blnReturnValue
    End Function

    Public Function GetRecord(ByVal actId As Long) As TsGroups
        Dim entItem As TsGroups = Nothing

        Try
            'open the database here
            If OpenDatabase() = True Then
                'set the relevant tag
                _dbEngine.SelectTag(_tsGroups, "TSGRPIDENT")
                _retCode = _dbEngine.SeekDatabase(_tsGroups, actId)
                ' Returns Nothing when no group has this ident.
                If _retCode = DbRetCode.Success Then
                    entItem = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            'rethrow the error for the Service Layer to deal with it
            Throw
        Finally
            If _tsGroups Then
                'close the database if it's open
                CloseDatabase()
            End If
        End Try

        Return entItem
    End Function

    ''' <summary>
    ''' All groups in name order. An empty or unopenable file gives an empty list, not Nothing.
    ''' </summary>
    Public Function GetRecord() As List(Of TsGroups)
        Dim entItem As TsGroups
        Dim entList As New List(Of TsGroups)

        Try
            'open the database here
            If OpenDatabase() = True Then
                'set the relevant tag
                _dbEngine.SelectTag(_tsGroups, "TSGRPNAME")
                _retCode = _dbEngine.TopDatabase(_tsGroups)
                While _retCode = DbRetCode.Success
                    entItem = Get_Field_Values()
                    If entItem IsNot Nothing Then
                        entList.Add(entItem)
                    End If
                    ' The loop stops at the first non-success result, which ends the scan past the
                    ' last record.
                    _retCode = _dbEngine.SkipDatabase(_tsGroups)
                End While
            End If
        Catch ex As Exception
            'rethrow the error for the Service Layer to deal with it
            Throw
        Finally
            If _tsGroups Then
                'close the database if it's open
                CloseDatabase()
            End If
        End Try

        Return entList
    End Function

    Public Function UpdateRecord(ByVal entItem As TsGroups) As Boolean
        Dim blnReturnValue As Boolean = False

        Try
            'open the database here
            If OpenDatabase() = True Then
                'increment the key value
                If entItem.tsGrpIdent <= 0 Then
                    entItem.tsGrpIdent = Val(_dbEngine.GetLastTagValue(_tsGroups, "TSGRPIDENT")) + 1
                End If
                'set the relevant tag
                _dbEngine.SelectTag(_tsGroups, "TSGRPIDENT")
                _retCode = _dbEngine.SeekDatabase(_tsGroups, entItem.tsGrpIdent)
                If _retCode <> DbRetCode.Success Then
                    'start
                    _retCode = _dbEngine.AddRecordStart(_tsGroups)
                    If _retCode = DbRetCode.Success Then
                        Set_Field_Values(entItem)
                        'finish
                        _retCode = _dbEngine.AddRecordFinish(_tsGroups)
                        If _retCode = DbRetCode.Success Then
                            blnReturnValue = True
                        End If
                    End If
                Else
                    'the record exists, update it then
                    If _dbEngine.LockTheRecord(_tsGroups) = True Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_tsGroups)
                        If _retCode = DbRetCode.Success Then
                            blnReturnValue = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            'rethrow the error for the Service Layer to deal with it
            Throw
        Finally
            If _tsGroups Then
                'close the database if it's open
                CloseDatabase()
            End If
        End Try

        Return blnReturnValue
    End Function

    Public Function OpenDatabase() As Boolean
        ' The path is joined without a separator, so dataPath must end with one.
        _tsGroups = _dbEngine.OpenDatabase($"{_dataPath}TsGroups.DBF")
        If _tsGroups = 0 Then
            ' A failed open closes every database held by the engine, not only this file.
            _dbEngine.CloseDatabasesAll()
            OpenDatabase = False
        Else
            Set_Field_Pointers()
            OpenDatabase = True
        End If
    End Function

    Private Sub CloseDatabase()
        If _tsGroups Then _dbEngine.CloseDatabase(_tsGroups)
        ' The handle is reset to 0 so the Finally checks see the file as closed.
        _tsGroups = 0
    End Sub

End Class
