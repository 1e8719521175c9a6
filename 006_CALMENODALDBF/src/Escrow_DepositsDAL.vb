' Counts or deletes one per-bank DBF file, whose name is built from a fixed prefix and the bank
' code, through the DbRoutines engine passed to the constructor. Each public call first opens the
' file into the shared handle field and then works on that handle, where 0 means no file is open.
' Errors are shown in a message box rather than thrown, so callers only ever see 0 or False.
Imports CALMENO.DAL.EDMX
Public Class Escrow_DepositsDAL
#Region "Private Class Variables"
    Private _dbEngine As DbRoutines = Nothing
    Private _escrowDeposits As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0
#End Region
#Region "Constructor/Destructor"
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub
#End Region
#Region "Public Methods"
    ''' <summary>
    ''' A result of 0 can mean an empty file, a file that could not be opened, or an exception, so 0
    ''' alone does not prove the file is empty.
    ''' </summary>
    Public Function GetCount(ByVal BankCode As String) As Integer
        GetCount = 0

        Try

            If OpenDatabase(BankCode) = True Then
                GetCount = _dbEngine.RecordCount(_escrowDeposits)
            End If

        Catch generatedExceptionName As Exception
            MsgBox(generatedExceptionName.Message)
        Finally
            ' The handle stays 0 when the open failed, so there is nothing to close then.
            If _escrowDeposits <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function

    Public Function DeleteDatabase(ByVal bankCode As String) As Boolean
        Try
            If OpenDatabase(bankCode) Then
                ' The engine signals a successful removal with 0; any other code gives False.
                If (_dbEngine.RemoveDatabase(_escrowDeposits) = 0) Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            MsgBox("Error Deleting Escrow Deposits for BankCode : " & bankCode & " - " & ex.Message)
        End Try

        Return False
    End Function
#End Region
#Region "Private Methods"
    Private Function OpenDatabase(ByVal bankCode As String) As Boolean
        ' dataPath is joined with no separator, so it must end with one; e.g. "data\" and bank
        ' "07" open data\ESCROW_DEPOSITS_07.DBF.
        _escrowDeposits = _dbEngine.OpenDatabase(_dataPath & "ESCROW_DEPOSITS_" & bankCode & ".DBF")

        If _escrowDeposits = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub CloseDatabase()
        If _escrowDeposits <> 0 Then
            _dbEngine.CloseDatabase(_escrowDeposits)
        End If
        _escrowDeposits = 0
    End Sub
#End Region

End Class
