Imports CALMENO.DAL.EDMX
''' <summary>
''' Counts and removes the escrow check table of one bank, as its siblings do for deposits, wires,
''' vouchers and transfers (ESCROW_BANKSsDAL and the BLL call it). The open handle is kept in a
''' field, so one instance must not serve two calls at once.
''' </summary>
Public Class Escrow_ChecksDAL
#Region "Private Class Variables"
    Private _dbEngine As DbRoutines = Nothing
    Private _escrowChecks As Integer = 0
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
    Public Function GetCount(ByVal BankCode As String) As Integer
        ' A missing file, a table that cannot be opened, or any error gives zero, so zero does
        ' not prove the table is empty.
        GetCount = 0

        Try

            If OpenDatabase(BankCode) = True Then
                GetCount = _dbEngine.RecordCount(_escrowChecks)
            End If

        Catch generatedExceptionName As Exception
            MsgBox(generatedExceptionName.Message)
        Finally
            ' Only a handle that was actually obtained is released. A failed open leaves zero.
            If _escrowChecks <> 0 Then
                CloseDatabase()
            End If
        End Try

    End Function

    Public Function DeleteDatabase(ByVal bankCode As String) As Boolean
        Try
            If OpenDatabase(bankCode) Then
                ' The engine reports success as zero. Any other code returns False.
                If (_dbEngine.RemoveDatabase(_escrowChecks) = 0) Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            MsgBox("Error Deleting Escrow Checks for BankCode : " & bankCode & " - " & ex.Message)
        End Try

        Return False
    End Function
#End Region
#Region "Private Methods"
    Private Function OpenDatabase(ByVal bankCode As String) As Boolean
        ' The name is appended directly, so dataPath must end with a separator. Bank code 001
        ' gives ESCROW_CHECKS_001.DBF.
        _escrowChecks = _dbEngine.OpenDatabase(_dataPath & "ESCROW_CHECKS_" & bankCode & ".DBF")

        If _escrowChecks = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub CloseDatabase()
        If _escrowChecks <> 0 Then
            _dbEngine.CloseDatabase(_escrowChecks)
        End If
        ' Zero means no table is open, so later checks skip a second close.
        _escrowChecks = 0
    End Sub
#End Region

End Class
