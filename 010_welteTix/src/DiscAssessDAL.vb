''' <summary>
''' Loads ccLink.DISCASSESS rows for one file number from DISCASSESS.DBF through a DbRoutines engine
''' that is either passed in or created and owned here. GetRecord opens the table, which resolves
''' the field pointers, finds the first match of a padded key on the FILENO tag, reads each match
''' with FindDatabaseNext, and closes the table in Finally. Errors while reading or writing a record
''' are shown in a message box instead of thrown, so callers get whatever records were collected.
''' Set_Field_Values writes a DISCASSESS into the current record using the same pointers.
''' </summary>
Public Class DiscAssessDAL
    Dim _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle; zero means closed or a failed open.
    ''' </summary>
    Dim _discAssess As Int32 = 0
    Dim _dataPath As String = String.Empty
    Dim _retCode As Int16 = 0
    Dim _ownsEngine As Boolean = False

    ''' <summary>
    ''' Field pointers resolved by Set_Field_Pointers and only valid while the current handle is
    ''' open.
    ''' </summary>
    Dim _id As Int32 = 0 : Dim _fileNo As Int32 = 0 : Dim _assessName As Int32 = 0 : Dim _assessKey As Int32 = 0
    Dim _isEscrow As Int32 = 0 : Dim _isSome As Int32 = 0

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
    ''' Defaults used for any field not read: ID -1, empty name and key, and both flags True.
    ''' </summary>
    Private Function Initialize_Field_Values() As ccLink.DISCASSESS
        Return New ccLink.DISCASSESS With
            {
             .ID = -1,
             .ASSESSNAME = String.Empty,
             .ASSESSKEY = String.Empty,
             .ISESCROW = True,
             .ISSOME = True
            }
    End Function
    Private Sub Set_Field_Pointers()
        Try
            _fileNo = _dbEngine.GetFieldPointer(_discAssess, "FILENO")
            _id = _dbEngine.GetFieldPointer(_discAssess, "ID")
            _assessName = _dbEngine.GetFieldPointer(_discAssess, "ASSESSNAME")
            _assessKey = _dbEngine.GetFieldPointer(_discAssess, "ASSESSKEY")
            _isEscrow = _dbEngine.GetFieldPointer(_discAssess, "ISESCROW")
            _isSome = _dbEngine.GetFieldPointer(_discAssess, "ISSOME")
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Reads the positioned record. If a read throws, the message box shows the inner exception
    ''' when there is one, and the partly filled object is still returned, with its later fields
    ''' left at their defaults.
    ''' </summary>
    Private Function Get_Field_Values() As ccLink.DISCASSESS
        Dim dscAssess As ccLink.DISCASSESS = Initialize_Field_Values()
        Try
            dscAssess.ID = _dbEngine.GetFieldValue_Integer(_id)
            dscAssess.ASSESSNAME = _dbEngine.GetFieldValue_String(_assessName)
            dscAssess.ASSESSKEY = _dbEngine.GetFieldValue_String(_assessKey)
            dscAssess.ISESCROW = _dbEngine.GetFieldValue_Integer(_isEscrow)
            dscAssess.ISSOME = _dbEngine.GetFieldValue_Integer(_isSome)
        Catch ex As Exception
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ex.Message.ToString()))
        End Try
        Return dscAssess
    End Function
    ''' <summary>
    ''' FILENO is written upper-cased and only when non-empty. ID is narrowed with CInt, and each
    ''' flag is written only when it has a value. Errors are shown, not thrown.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As ccLink.DISCASSESS, fileNo As String)
        Try
            fileNo = fileNo.ToUpper()
            With entItem
                If fileNo <> String.Empty Then _dbEngine.SetFieldValue(_fileNo, fileNo)
                If .ID.HasValue Then _dbEngine.SetFieldValue(_id, CInt(.ID.Value))
                _dbEngine.SetFieldValue(_assessName, .ASSESSNAME)
                _dbEngine.SetFieldValue(_assessKey, .ASSESSKEY)
                If entItem.ISESCROW.HasValue Then _dbEngine.SetFieldValue(_isEscrow, entItem.ISESCROW.Value)
                If entItem.ISSOME.HasValue Then _dbEngine.SetFieldValue(_isSome, entItem.ISSOME.Value)
            End With
        Catch ex As Exception
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), ex.Message.ToString()))
        End Try
    End Sub
    ''' <summary>
    ''' Key is the upper-cased file number padded by PadSearch for FILENO. No matches or a failed
    ''' open yields an empty list; a Nothing fileNo lands in the catch and also returns an empty
    ''' list.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As List(Of ccLink.DISCASSESS)
        Dim entItems As New List(Of ccLink.DISCASSESS)
        Try
            fileNo = fileNo.ToUpper()
            If OpenDatabase() Then
                _dbEngine.SelectTag(_discAssess, "FILENO")
                Dim searchKey As String = _dbEngine.PadSearch(_fileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_discAssess, searchKey)
                While _retCode = DbRoutines.RetCode.Success
                    Dim entItem As ccLink.DISCASSESS = Get_Field_Values()
                    If entItem IsNot Nothing Then entItems.Add(entItem)
                    _retCode = _dbEngine.FindDatabaseNext(_discAssess, searchKey)
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
        Finally
            If _discAssess <> 0 Then CloseDatabase()
        End Try
        Return entItems
    End Function

    Private Function OpenDatabase() As Boolean
        _discAssess = _dbEngine.OpenDatabase(_dataPath & "DISCASSESS.DBF")
        ' A zero handle means the open failed, and every table in an engine this class made is then closed.
        If _discAssess = 0 Then
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        Else
            ' Pointers are resolved again for each new handle.
            Set_Field_Pointers()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Resets the handle to zero so repeated closes do nothing.
    ''' </summary>
    Private Sub CloseDatabase()
        If _discAssess <> 0 Then _dbEngine.CloseDatabase(_discAssess)
        _discAssess = 0
    End Sub
End Class
