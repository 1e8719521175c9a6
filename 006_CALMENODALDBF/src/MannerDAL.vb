''' <summary>
''' Reads every row of MANNER.DBF into a list of MANNER entities, through a DbRoutines engine
''' supplied to the constructor. The table has a single MANNER column. GetRecord opens the table,
''' which stores the handle in _manner and resolves the column pointer. It then walks the rows in
''' the order of the Manner tag and closes the table in its Finally block, so nothing stays open
''' between calls.
''' </summary>
Public Class MannerDAL
    Private ReadOnly _dbEngine As DbRoutines = Nothing
    Private _manner As Integer = 0
    Private ReadOnly _dataPath As String = String.Empty
    Private _retCode As Short = 0
    ''' <summary>
    ''' Pointer to the MANNER column, valid only for the handle Set_Field_Pointers ran with. The
    ''' entity property that holds it is MANNER1.
    ''' </summary>
    Private _manner1 As Integer = 0

    ''' <summary>
    ''' Instantiate new instance of a manner DAL object
    ''' </summary>
    ''' <param name="dataPath">Physically location of the dbf file.</param>
    Sub New(dataPath As String, dbEngine As DbRoutines)
        Me._dataPath = dataPath
        Me._dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Default entity with an empty MANNER1, which Get_Field_Values overwrites.
    ''' </summary>
    Private Function Initialize_Field_Values() As EDMX.MANNER
        Return New EDMX.MANNER With {
            .MANNER1 = String.Empty
        }
    End Function

    ''' <summary>
    ''' Set the field pointers.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            '  Set the pointers of the table we are working with.
            _manner1 = _dbEngine.GetFieldPointer(_manner, "MANNER")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Function Get_Field_Values() As EDMX.MANNER
        Dim objManner As EDMX.MANNER = Initialize_Field_Values()

        Try
            objManner.MANNER1 = _dbEngine.GetFieldValue_String(_manner1)
        Catch ex As Exception
            Throw
        End Try
        Return objManner
    End Function

    Private Function Set_Field_Values(entManner As EDMX.MANNER) As Integer
        Try
            _dbEngine.SetFieldValue(_manner1, entManner.MANNER1, FieldType.Character)
        Catch ex As Exception

        End Try
        Return 0
    End Function


    ''' <summary>
    ''' Return all records.
    ''' </summary>
    Public Function GetRecord() As List(Of EDMX.MANNER)
        Dim objManners As New List(Of EDMX.MANNER)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_manner, "Manner")
                ' TopDatabase moves to the first record in tag order, and each SkipDatabase by 1
                ' advances until a non-success code ends the loop. An empty table or a failed open
                ' yields an empty list.
                _retCode = _dbEngine.TopDatabase(_manner)
                While _retCode = DbRoutines.RetCode.Success
                    Dim objManner As EDMX.MANNER = Get_Field_Values()
                    If (objManner IsNot Nothing) Then objManners.Add(objManner)
                    _retCode = _dbEngine.SkipDatabase(_manner, 1)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            ' The check skips the close when the open failed and the handle is still 0.
            If (_manner <> 0) Then CloseDatabase()
        End Try
        Return objManners
    End Function


    ''' <summary>
    ''' Open the database.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        ' The file name is appended directly to _dataPath. A zero handle makes the open report
        ' failure.
        _manner = _dbEngine.OpenDatabase(_dataPath & "MANNER.DBF")
        If _manner = 0 Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    Private Sub CloseDatabase()
        If _manner <> 0 Then
            _dbEngine.CloseDatabase(_manner)
        End If
        ' False converts to 0, so the handle reads as closed afterwards.
        _manner = False
    End Sub

End Class
