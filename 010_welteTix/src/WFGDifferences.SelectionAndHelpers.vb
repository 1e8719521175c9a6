' Handles the document-comparison form's buttons and what happens on close. Cancel closes the
' form, and the select and unselect buttons set the first cell of every grid row. A helper turns
' an integer into a lowercase Roman numeral. On closing, the response's attached documents are
' copied into a list and handed to a document-selection dialog.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports System
Imports System.Windows.Forms
Imports Newtonsoft.Json

Partial Public Class WFGDifferences
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Setting the first cell to True marks every row, and uxUnselectAll does the same with False.
    ''' </summary>
    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        For Each row In Me.uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        For Each row In Me.uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Builds the numeral one decimal place at a time, trimming Number after each place. For
    ''' example, 1994 gives "m" and leaves 994, then "cm" leaves 94, then "xc" leaves 4, then "iv",
    ''' for "mcmxciv". Zero gives an empty string.
    ''' </summary>
    Private Function NumberToRoman(ByVal Number As Integer) As String
        NumberToRoman = String.Empty
        Try
            ' Number / 1000 is a floating-point division and Int floors it, giving the count of
            ' whole thousands. A negative Number yields a negative count, which throws, so the
            ' method shows the message and returns an empty string.
            NumberToRoman = New String(Convert.ToChar("m"), Int(Number / 1000))
            Number -= Int(Number / 1000) * 1000

            If Number >= 900 Then
                NumberToRoman &= "cm"
            ElseIf Number >= 500 And Number < 900 Then
                NumberToRoman &= "d" & New String(Convert.ToChar("c"), Int((Number - 500) / 100))
            ElseIf Number >= 400 And Number < 500 Then
                NumberToRoman &= "cd"
            Else
                NumberToRoman &= New String(Convert.ToChar("c"), Int(Number / 100))
            End If

            ' Dropping the whole hundreds leaves 0 to 99 for the tens step, and the tens and units
            ' steps repeat this pattern.
            Number -= Int(Number / 100) * 100

            If Number >= 90 Then
                NumberToRoman &= "xc"
            ElseIf Number >= 50 And Number < 90 Then
                NumberToRoman &= "l" & New String(Convert.ToChar("x"), Int((Number - 50) / 10))
            ElseIf Number >= 40 And Number < 50 Then
                NumberToRoman &= "xl"
            Else
                NumberToRoman &= New String(Convert.ToChar("x"), Int(Number / 10))
            End If

            Number -= Int(Number / 10) * 10

            If Number >= 9 Then
                NumberToRoman &= "ix"
            ElseIf Number >= 5 And Number < 9 Then
                NumberToRoman &= "v" & New String(Convert.ToChar("i"), Int((Number - 5) / 1))
            ElseIf Number >= 4 And Number < 5 Then
                NumberToRoman &= "iv"
            Else
                NumberToRoman &= New String(Convert.ToChar("i"), Int(Number / 1))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Class ExceptionsRequirements
        Public Property Content As String
        Public Property Indent As Integer
        Public Property IsNumbered As Boolean
    End Class


    ''' <summary>
    ''' Runs on every close, including one started by Cancel. Each attached file's name, bytes and
    ''' type are copied into a Documentbyte.
    ''' </summary>
    Private Sub WFGDifferences_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim payoffDocuments As New List(Of Documentbyte)
        For Each file In Me.responses.Data.AttachedDocuments
            Dim newDoc As New Documentbyte
            newDoc.documentName = file.FileName
            newDoc.docBytes = file.FileContent
            newDoc.docType = file.DocumentType
            payoffDocuments.Add(newDoc)
        Next

        ' The dialog opens only when at least one document was attached. Using disposes it once
        ' the modal ShowDialog returns.
        If payoffDocuments.Count > 0 Then
            Using ds As New DocumentSelect
                ds.args = Me.args
                ds.partnerName = "WFGTitleSearch"
                ds.creds = Me.creds
                ds.credsCollab = Me.credsCollab
                ds.orderId = Me.responses.Data.WFGTransactionID
                ds.clientId = Me.clientId
                ds.ccMasterId = Me.ccMasterId
                ds.payoffDocuments = payoffDocuments
                ds.docsInCloud = Me.docsInCloud
                ds.ShowDialog()
            End Using
        End If
    End Sub
End Class
