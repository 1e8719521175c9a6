''' <summary>
''' Reads the USERVALUES.DBF records whose FILENO matches a file number. GetUserValues uppercases
''' the number and opens the table at the data path plus the file name, so the path needs its
''' trailing separator. It resolves the field pointers, then walks the FILENOVAR tag with
''' FindDatabase and FindDatabaseNext until the return code is no longer Success, closing the table
''' in a Finally. Each record's integer USERVALUE1 becomes a string. A read error shows a message
''' box, and the record is still added with whatever was read. The class creates and owns a
''' DbRoutines engine only when none is passed in.
''' </summary>
Public Class UserValuesDAL
    Private _dbEngine As DbRoutines = Nothing
    Private _userValues As Int32 = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Int16 = 0
    Private _ownsEngine As Boolean = False
    Private _fileNo As Int32 = 0
    Private _userVar As Int32 = 0
    Private _userValue As Int32 = 0
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines()
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub
    Private Function Initialize_Field_Values() As ccLink.UserValue
        Return New ccLink.UserValue With {
            .USERVAR = String.Empty,
            .USERVALUE1 = String.Empty
        }
    End Function
    Private Sub Set_Field_Pointers()
        Try
            _fileNo = _dbEngine.GetFieldPointer(_userValues, "FILENO")
            _userVar = _dbEngine.GetFieldPointer(_userValues, "USERVAR")
            _userValue = _dbEngine.GetFieldPointer(_userValues, "USERVALUE1")
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Function Get_Field_Values() As ccLink.UserValue
        Dim userValue As ccLink.UserValue = Initialize_Field_Values()
        Try
            userValue.USERVAR = _dbEngine.GetFieldValue_String(_userVar)
            userValue.USERVALUE1 = CStr(_dbEngine.GetFieldValue_Integer(_userValue))
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
        End Try
        Return userValue
    End Function
    Private Function Get_Field_Values(ByVal fileNo As String) As List(Of ccLink.UserValue)
        Dim userValues As New List(Of ccLink.UserValue)
        Try
            fileNo = fileNo.ToUpper()
            _dbEngine.SelectTag(_userValues, "FILENOVAR")
            Dim searchText As String = _dbEngine.PadSearch(_fileNo, fileNo)
            _retCode = _dbEngine.FindDatabase(_userValues, searchText)
            While _retCode = DbRoutines.RetCode.Success
                Dim uv As ccLink.UserValue = Get_Field_Values()
                If Not uv Is Nothing Then userValues.Add(uv)
                ' Get the next one 
                _retCode = _dbEngine.FindDatabaseNext(_userValues, searchText)
            End While
        Catch ex As Exception
            Throw
        End Try
        Return userValues
    End Function
    Public Function GetUserValues(ByVal fileNo As String) As List(Of ccLink.UserValue)
        fileNo = fileNo.ToUpper()
        Try
            OpenDatabase()
            Return Get_Field_Values(fileNo)
        Finally
            CloseDatabase()
        End Try
    End Function
    Private Function OpenDatabase() As Boolean
        _userValues = _dbEngine.OpenDatabase(_dataPath & "USERVALUES.DBF")
        If (_userValues = 0) Then
            ' A failed open closes every table of an engine this class made, not only this one.
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function
    Private Sub CloseDatabase()
        If _userValues <> 0 Then _dbEngine.CloseDatabase(_userValues)
        _userValues = 0
    End Sub
End Class
