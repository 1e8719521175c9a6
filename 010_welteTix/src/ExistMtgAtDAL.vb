' Reads the EXISTMTGAT.DBF records whose EMTGAID matches a given id and returns them as EXISTMTGAT
' objects holding the id and description. GetExistMtgAt opens the table, resolves the two field
' pointers, searches the EMTGAID tag, maps each hit and closes the table in a Finally block. The
' handle and field pointers are instance state used by those steps in that order.
Imports welteTix.ccLink

Public Class ExistMtgAtDAL

#Region "Class Variables"

    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase; 0 while the table is not open.
    ''' </summary>
    Private _existMtgAt As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0
    Private _ownsEngine As Boolean = False

    Private _emtgAId As Integer = 0
    Private _emtgADesc As Integer = 0

#End Region

#Region "Constructor"

    ''' <summary>
    ''' A Nothing engine makes this instance create and own one; a passed engine is used as is, and
    ''' its other tables are never closed from here.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        If (dbEngine Is Nothing) Then
            _dbEngine = New DbRoutines()
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If
    End Sub

#End Region

#Region "Database Functions"

    ''' <summary>
    ''' Defaults are -1 for the id and an empty description, and both are overwritten when the read
    ''' succeeds.
    ''' </summary>
    Private Function Initialize_Field_Values() As EXISTMTGAT
        Dim existMtg As New EXISTMTGAT() With {
            .ExistMtgAtID = -1,
            .EMTGADESC = String.Empty
        }

        Return existMtg
    End Function

    Private Sub Set_Field_Pointers()
        Try
            _emtgAId = _dbEngine.GetFieldPointer(_existMtgAt, "EMTGAID")
            _emtgADesc = _dbEngine.GetFieldPointer(_existMtgAt, "EMTGADESC")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Errors are shown in a message box, and Nothing is returned so a partly read record is not
    ''' added to the list.
    ''' </summary>
    Private Function Get_Field_Values() As EXISTMTGAT
        Dim existMtgAt As EXISTMTGAT = Initialize_Field_Values()

        Try
            existMtgAt.ExistMtgAtID = _dbEngine.GetFieldValue_Integer(_emtgAId)
            existMtgAt.EMTGADESC = _dbEngine.GetFieldValue_String(_emtgADesc)
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString())
            existMtgAt = Nothing
        End Try

        Return existMtgAt
    End Function

    ''' <summary>
    ''' The integer id is passed as is to FindDatabase and FindDatabaseNext on the EMTGAID tag.
    ''' Records that fail mapping are skipped, and no match yields an empty list.
    ''' </summary>
    Private Function Get_Field_Values(ByVal id As Integer) As List(Of EXISTMTGAT)
        Dim existMtgAt As List(Of EXISTMTGAT) = New List(Of EXISTMTGAT)()

        Try
            _dbEngine.SelectTag(_existMtgAt, "EMTGAID")
            _retCode = _dbEngine.FindDatabase(_existMtgAt, id)

            While (_retCode = DbRoutines.RetCode.Success)
                Dim existMtg As EXISTMTGAT = Get_Field_Values()
                If (existMtg IsNot Nothing) Then
                    existMtgAt.Add(existMtg)
                End If

                _retCode = _dbEngine.FindDatabaseNext(_existMtgAt, id)
            End While
        Catch ex As Exception
            Throw
        End Try

        Return existMtgAt
    End Function

#End Region

#Region "Public Functions"

    Public Function GetExistMtgAt(ByVal id As Integer) As List(Of EXISTMTGAT)
        Dim elistMtgAt As List(Of EXISTMTGAT)
        Try
            ' Returning here still runs the Finally, where CloseDatabase finds a 0 handle and only
            ' resets it.
            If Not OpenDatabase() Then Return New List(Of EXISTMTGAT)()
            elistMtgAt = Get_Field_Values(id)
        Finally
            CloseDatabase()
        End Try

        Return elistMtgAt
    End Function

#End Region

#Region "Database Level Functions"

    Private Function OpenDatabase() As Boolean
        ' The file name is appended straight to the data path, which must therefore already end
        ' with a separator.
        _existMtgAt = _dbEngine.OpenDatabase(_dataPath & "EXISTMTGAT.DBF")
        If (_existMtgAt = 0) Then
            ' Every table is closed only on an engine this class made, not on a caller's.
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        End If

        Set_Field_Pointers()
        Return True
    End Function

    Private Sub CloseDatabase()
        If (_existMtgAt <> 0) Then
            _dbEngine.CloseDatabase(_existMtgAt)
        End If

        _existMtgAt = 0
    End Sub

#End Region

End Class
