' Asks the user how to handle a PreDocs buyer or seller name that matches none on the file: add it
' as new, or replace an existing one. The caller sets entityType and buyersSellers before showing
' the form, and Load builds the options from them. After the form closes, the caller reads cancel
' and selectedOption.
Imports welteTix.ccLink

Public Class NextDealReplace
    Public entityType As String = String.Empty
    ''' <summary>
    ''' Starts True, so closing the form any way other than Continue reports a cancel.
    ''' </summary>
    Public cancel As Boolean = True
    Public buyersSellers As List(Of BSINFO)
    ''' <summary>
    ''' 0 means add as new; any other value is the BSORDER of the entry to replace.
    ''' </summary>
    Public selectedOption As Integer = 0

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        cancel = True
        Me.Close()

    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        ' The placeholder item carries -1, so leaving it selected blocks continuing.
        If uxOptions.SelectedItem Is Nothing OrElse uxOptions.SelectedValue = -1 Then
            MsgBox("Please select an option to proceed")
            Return
        End If

        selectedOption = uxOptions.SelectedValue
        cancel = False
        Me.Close()
    End Sub

    Private Sub NextDealReplace_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        uxOptions.Items.Clear()
        uxOptions.Items.Add(New Telerik.WinControls.UI.RadListDataItem("--Please Select --", -1))
        uxOptions.SelectedIndex = 0

        ' Any entityType other than "B" is handled as a seller.
        If entityType = "B" Then
            lblText.Text = "Buyer name from PreDocs does not match any on the file. What would you like to do?"
            uxOptions.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Add as new Buyer ", 0))

            For Each i In buyersSellers
                If i.BSFLAG = "B" Then
                    uxOptions.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Replace Buyer " & i.BSORDER & " - " & i.BSFIRST & " " & i.BSLASTNAME, i.BSORDER))
                End If
            Next
        Else
            lblText.Text = "Seller name from PreDocs does not match any on the file. What would you like to do?"
            uxOptions.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Add as new Seller ", 0))

            For Each i In buyersSellers
                If i.BSFLAG = "S" Then
                    uxOptions.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Replace Seller " & i.BSORDER & " - " & i.BSFIRST & " " & i.BSLASTNAME, i.BSORDER))
                End If
            Next
        End If
    End Sub
End Class
