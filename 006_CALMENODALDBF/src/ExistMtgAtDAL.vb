' Reads and deletes records of EXISTMTGAT.DBF through the DbRoutines engine, searching on the
' EMTGAID index tag. Each public method opens the file, which also resolves the field pointers the
' readers use, works on the shared handle and closes it in Finally. GetExistMtgAt collects every
' record found for an id, skipping any that fail to read, while DeleteRecord removes the first
' match. Per-record read errors go to a message box; search and delete errors reach the caller.
Imports CALMENO.DAL.EDMX
Public Class ExistMtgAtDAL

#Region "Private Class Variables"
    Private _dbEngine As DbRoutines = Nothing
    Private _existMtgAt As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0
    ''' <summary>
    ''' Field pointers resolved from the open handle by Set_Field_Pointers and used by
    ''' Get_Field_Values and PadSearch.
    ''' </summary>
    Private _emtgAId As Integer = 0
    Private _emtgADesc As Integer = 0

#End Region

#Region "Constructor/Destructor"
    Public Sub New(ByVal dataPath As String,
                   ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub


#End Region
#Region "Private Methods"
    Private Function Initialize_Field_Values() As EDMX.EXISTMTGAT
        ' Starting values, overwritten by a successful read in Get_Field_Values.
        Return New EXISTMTGAT With {.ExistMtgAtID = -1,
                                            .EMTGADESC = String.Empty}
    End Function
    Private Sub Set_Field_Pointers()
        Try
            ' The pointers come from the current handle, so they must be looked up again after
            ' every open; a failed lookup reaches the caller of OpenDatabase unchanged.
            _emtgAId = _dbEngine.GetFieldPointer(_existMtgAt, "EMTGAID")
            _emtgADesc = _dbEngine.GetFieldPointer(_existMtgAt, "EMTGADESC")

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Function Get_Field_Values() As EDMX.EXISTMTGAT
        Dim emtgat = Initialize_Field_Values()

        Try
            ' Reads the record the caller has positioned on with FindDatabase or FindDatabaseNext.
            emtgat.ExistMtgAtID = _dbEngine.GetFieldValue_Integer(_emtgAId)
            emtgat.EMTGADESC = _dbEngine.GetFieldValue_String(_emtgADesc)

        Catch ex As Exception
            ' Errors are shown, not thrown, and Nothing is returned so a partly read record
            ' is not added to the list.
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.ToString)
            Else
                MsgBox(ex.Message)
            End If
            emtgat = Nothing
        End Try
        Return emtgat
    End Function
    Private Function Get_Field_Values(ByVal id As Integer) As List(Of EXISTMTGAT)
        Dim existingMortgageList = New List(Of EXISTMTGAT)()
        Try

            ' The tag must be selected first so both searches match on EMTGAID; the loop stops at
            ' the first non-Success code, giving an empty list when nothing matches.
            _dbEngine.SelectTag(_existMtgAt, "EMTGAID")
            _retCode = _dbEngine.FindDatabase(_existMtgAt, id)
            Do While _retCode = DbRoutines.RetCode.Success
                Dim existingMortgage = Get_Field_Values()
                If existingMortgage IsNot Nothing Then
                    existingMortgageList.Add(existingMortgage)
                End If

                _retCode = _dbEngine.FindDatabaseNext(_existMtgAt, id)
            Loop

        Catch ex As Exception
            Throw
        End Try

        Return existingMortgageList
    End Function

#End Region
#Region "Public Methods"
    Public Function GetExistMtgAt(ByVal id As Integer) As List(Of EDMX.EXISTMTGAT)
        Dim existingMortgageList As List(Of EDMX.EXISTMTGAT)
        Try
            OpenDatabase()

            existingMortgageList = Get_Field_Values(id)
        Finally
            ' CloseDatabase ignores a 0 handle, so this runs even when the open failed.
            CloseDatabase()
        End Try

        Return (existingMortgageList)
    End Function
    Public Function DeleteRecord(ByVal EMTGAID As Integer) As Boolean

        ' Set to True only when a matching record was deleted; otherwise False, or it throws.
        Dim isSuccessful = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_existMtgAt, "EMTGAID")
                ' Unlike the list search, the key goes through PadSearch with the EMTGAID field
                ' pointer before FindDatabase.
                Dim searchVal = _dbEngine.PadSearch(_emtgAId, EMTGAID)
                _retCode = _dbEngine.FindDatabase(_existMtgAt, searchVal)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    isSuccessful = _dbEngine.DeleteRecord(_existMtgAt)
                End If
            End If

        Catch ex As Exception
            ' Wraps the failure with the id being deleted and keeps the original as the inner
            ' exception.
            Throw New Exception("Error deleting ExistingMortgageAt Record for EMTGAID -" & EMTGAID, ex)
        Finally
            If _existMtgAt <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return isSuccessful
    End Function
#End Region
#Region "Private Class Methods"
    Private Function OpenDatabase() As Boolean
        _existMtgAt = _dbEngine.OpenDatabase(_dataPath & "EXISTMTGAT.DBF")

        If _existMtgAt = 0 Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If

    End Function
    Private Sub CloseDatabase()

        If _existMtgAt <> 0 Then
            _dbEngine.CloseDatabase(_existMtgAt)
        End If
        ' Reset to 0 so the Finally guards know no file is open.
        _existMtgAt = 0

    End Sub
#End Region

End Class
