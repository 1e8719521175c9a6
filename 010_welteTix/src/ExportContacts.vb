''' <summary>
''' Exports a branch's contact cards to an XML or Excel file. Load finds the branch from BranchName,
''' so callers must set BranchName before showing the form. Browse records the target path and
''' format, and Export passes them with the sort choice to Helper.ExportContacts, then closes with
''' OK.
''' </summary>
Public Class ExportContacts
    ''' <summary>
    ''' The 1-based FilterIndex of the chosen filter: 1 for XML, 2 for .xlsx. It stays 0 until a
    ''' file is chosen in the dialog.
    ''' </summary>
    Private ExportType As Integer
    ''' <summary>
    ''' 1 sorts by name and 2 by group; it stays 0 when neither option is checked.
    ''' </summary>
    Private SortOrder As Integer = 0
    Public BranchName As String = String.Empty
    Private currentBranch As dalreZa.Branches.Branch = Nothing

    Private Sub btnSelectDirectory_Click(sender As Object, e As EventArgs) Handles btnSelectDirectory.Click
        SaveFileDialog1.Filter = "XML (.xml)|*.xml|Excel spreadsheet (.xlsx)|*.xlsx"
        SaveFileDialog1.CheckPathExists = True
        SaveFileDialog1.DefaultExt = ".xml"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.Title = "Select file to export contacts..."
        SaveFileDialog1.OverwritePrompt = True

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            txtExportFileName.Text = SaveFileDialog1.FileName
            ExportType = SaveFileDialog1.FilterIndex
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.None
        Me.Close()
    End Sub

    Private Sub ExportContacts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        currentBranch = dalreZa.Branches.GetCurrentByName(BranchName)
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If (txtExportFileName.Text.Length < 1) Then
            MessageBox.Show("'Browse...' to select a file to export the data to.")
            Return
        End If

        If rbSortByName.IsChecked Then
            SortOrder = 1
        ElseIf rbSelectByGroup.IsChecked Then
            SortOrder = 2
        End If

        ' Data files are read from the branch's DATA subfolder, so a branch path of C:\Shop gives
        ' C:\Shop\DATA\.
        Helper.ExportContacts(currentBranch.Path & "\DATA\", "Cards.dbf", "CardGroups.dbf", txtExportFileName.Text, ExportType, SortOrder)
        MessageBox.Show("Export finished.", "Export Contacts")

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
