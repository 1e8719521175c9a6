''' <summary>
''' Reads the MANNER.DBF table from the data path into a list of Manner objects. GetRecord opens the
''' table through OpenDatabase, which also looks up the MANNER field pointer. It then walks every
''' row from TopDatabase through SkipDatabase with the MANNER tag selected, and closes the table in
''' its Finally block. The table handle is kept in _mannerDb and is zero whenever the table is
''' closed. Field reads go through one DbRoutines engine, using the pointer from the latest open.
''' </summary>
Public Class MannerDAL
    '************************************************************
    '*  Class Name:     MannerDAL.vb                            *
    '*  Written:        06/09/22                                *
    '*  Purpose:        MANNER data access database method class*
    '*                                                          *
    '*                                                          *
    '************************************************************
    Dim _dbEngine As DbRoutines = Nothing
    Dim _mannerDb As Integer = 0
    Dim _dataPath As String = String.Empty
    Dim _retCode As Short = 0
    Dim _manner As Integer = 0
    ''' <summary>
    ''' With no engine given, the class makes its own DbRoutines; otherwise it works through the
    ''' caller's engine.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines
        Else
            _dbEngine = dbEngine
        End If
    End Sub
    Public Function Initialize_Field_Values() As Manner
        Return New Manner With {.manner = String.Empty}
    End Function
    Private Sub Set_Field_Pointers()
        _manner = _dbEngine.GetFieldPointer(_mannerDb, "MANNER")
    End Sub
    Private Function Get_Field_Values() As Manner
        Dim entItem As Manner = Initialize_Field_Values()
        ' A read failure is swallowed, so the returned entry keeps its empty manner and GetRecord
        ' then leaves it out.
        Try
            entItem.manner = _dbEngine.GetFieldValue_String(_manner)
        Catch ex As Exception
        End Try

        Return entItem
    End Function
    Private Sub Set_Field_Values(ByVal entItem As Manner)
        Try
            With entItem
                _dbEngine.SetFieldValue(_manner, .manner, Enums.FieldType.Character)
            End With
        Catch ex As Exception
        End Try
    End Sub
    Public Function GetRecord() As List(Of Manner)
        Dim entity As List(Of Manner) = New List(Of Manner)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_mannerDb, "MANNER")
                _retCode = _dbEngine.TopDatabase(_mannerDb)
                While (_retCode = DbRoutines.RetCode.Success)
                    Dim dbItem As Manner = Get_Field_Values()
                    ' Rows whose manner reads empty, whether blank in the file or failed to read,
                    ' are not added.
                    If dbItem.manner <> String.Empty Then entity.Add(dbItem)
                    _retCode = _dbEngine.SkipDatabase(_mannerDb)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Closes only when the open succeeded; CloseDatabase also puts the handle back to
            ' zero.
            If _mannerDb <> 0 Then CloseDatabase()
        End Try
        Return entity
    End Function
    Public Function OpenDatabase() As Boolean
        ' The file name is appended directly, so _dataPath must already end with a separator:
        ' "data\" gives "data\MANNER.DBF". Zero from the engine means the open failed.
        _mannerDb = _dbEngine.OpenDatabase(String.Format("{0}MANNER.DBF", _dataPath))
        If _mannerDb = 0 Then
            Return False
        End If
        Set_Field_Pointers()
        Return True
    End Function
    Private Sub CloseDatabase()
        If _mannerDb <> 0 Then _dbEngine.CloseDatabase(_mannerDb)
        _mannerDb = 0
    End Sub
End Class
