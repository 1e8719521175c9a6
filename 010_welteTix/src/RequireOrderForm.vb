Imports welteTix.Models.Credentials

''' <summary>
''' Shows what reQuire reports for a file that already has an order (MainForm asks
''' file/require/GetFileStatus and hands the answer over as orderInfo): the order and disbursement
''' file numbers, the settlement agency and the liens.
''' </summary>
Public Class RequireOrderForm
    Inherits Telerik.WinControls.UI.RadForm

    Public orderInfo As GetFileStatusResponse = Nothing
    Public args() As String
    Public creds As LinkCredentials = Nothing
    Public credsCollab As StoredCredentialResponse = Nothing
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    Public selectedSection As String = String.Empty
    Public DocsInCloud As Boolean = False

    Private ReadOnly _details As New Label With {.Dock = DockStyle.Top, .Height = 70, .Padding = New Padding(10)}
    Private ReadOnly _liens As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Me.Text = "reQuire Order"
        Me.ClientSize = New Size(640, 360)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.AddRange(New Control() {_liens, _details})
    End Sub

    Private Sub RequireOrderForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim file As DisbursementFile = If(orderInfo Is Nothing, Nothing, orderInfo.DisbursementFile)
        If file Is Nothing Then
            _details.Text = "reQuire returned no order for this file."
            Return
        End If
        _details.Text = "Order: " & file.OrderNo & Environment.NewLine & "Disbursement file: " & file.DisbursementFileNumber &
            Environment.NewLine & "Settlement agency: " & file.SettlementAgency
        _liens.DataSource = file.DisbursementLiens
    End Sub

End Class
