''' <summary>
''' Stand-in for the realty data window that program command 30 (ccData.GenerateRealtyData)
''' opens without any argument: its content stood nowhere, so it is a plain window that says so.
''' </summary>
Public Class RealtyDataForm
    Inherits Telerik.WinControls.UI.RadForm

    Public Sub New()
        Me.Text = "Realty Data"
        Me.ClientSize = New Size(360, 100)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10), .Text = "No realty data is available here."})
    End Sub

End Class
