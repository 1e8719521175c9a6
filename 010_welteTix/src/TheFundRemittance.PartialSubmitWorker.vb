' Submits a partial remittance on a background worker and shows the per-file results in the form.
' DoWork packs the client number, user name, partial files and cplremits into a request, posts it
' as JSON to the remittance API, and stores either the parsed RemitResponse or the exception text
' in e.Result. RunWorkerCompleted tells these two cases apart by type. It then merges the returned
' rows with the grid's current rows by file number, swaps the file list for the results panel, and
' stops the matching waiting bar.
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports EASendMail
Imports Microsoft.Azure.Storage.Blob
Imports Telerik.WinControls
Imports TXTextControl

Partial Public Class TheFundRemittance
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Maps the text after the last dot, ignoring case, to a TXTextControl stream type, so
    ''' "a.b.PDF" gives AdobePDF. A name with no dot is read whole as its extension and falls to
    ''' All.
    ''' </summary>
    Private Function getFormat(ByVal documentName As String) As StreamType
        Dim splitName = documentName.Split(".")
        Select Case splitName(splitName.Length - 1).ToLower
            Case "doc"
                Return StreamType.MSWord
            Case "docx"
                Return StreamType.WordprocessingML
            Case "pdf"
                Return StreamType.AdobePDF
            Case "rtf"
                Return StreamType.RichTextFormat
            Case "txt"
                Return StreamType.PlainText
            Case Else
                Return StreamType.All
        End Select
    End Function

    Private Sub _submitremittancePartialThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _submitremittancePartialThread.DoWork
        Try
            Dim request As New RemittanceRequest()
            request.ClientNo = args(0)
            request.emailID = creds.userName
            request.remittanceFiles = partialFiles
            request.cplRemits = cplremits

            Dim jsonResponseString As String = String.Empty
            jsonResponseString = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance\TheFundSubmitRemittanceRequest", JsonConvert.SerializeObject(request))

            ' Deserialize JSON response
            e.Result = JsonConvert.DeserializeObject(Of RemitResponse)(jsonResponseString)
        Catch ex As Exception
            ' The message string in place of a RemitResponse makes the TryCast in
            ' RunWorkerCompleted yield Nothing, which sends control to the error branch.
            e.Result = ex.Message
        End Try
    End Sub

    Private Sub _submitremittancePartialThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _submitremittancePartialThread.RunWorkerCompleted
        SetButtons(True)
        Dim response As RemitResponse = TryCast(e.Result, RemitResponse)

        ' Update Remittance Results
        If response IsNot Nothing AndAlso response.response IsNot Nothing AndAlso response.response.Count > 0 Then
            ' Reads the same list as response.response, late-bound through e.Result.
            Dim responses As List(Of RemittanceResponse) = e.Result.response
            Dim currentList As List(Of ExportExcel) = uxFilesList.DataSource
            Dim results As New List(Of ExportExcel)
            For Each row In responses
                Dim excelrow As New ExportExcel
                excelrow.FileNo = row.fileNo
                excelrow.Message = row.Message
                excelrow.orderNumber = row.orderNumber
                excelrow.readyToRemit = row.readyToRemit
                excelrow.RemitAmount = row.TotalRemitAmount

                ' Takes the first grid row with the same FileNo. If none matches, premium,
                ' address, policy date and tracking number keep their defaults.
                Dim currentfile As ExportExcel = currentList.Where(Function(x) x.FileNo = row.fileNo).FirstOrDefault()
                If currentfile IsNot Nothing Then
                    excelrow.TotalPremium = currentfile.TotalPremium
                    excelrow.PropertyAddress = currentfile.PropertyAddress
                    excelrow.PolicyDate = currentfile.PolicyDate
                    excelrow.TrackingNo = currentfile.TrackingNo
                End If

                results.Add(excelrow)
            Next
            SetDataSource(results)
            rgMessage.Visible = True
            btnReview.Visible = False
            uxFilesList.Visible = False

            ' An ErrorMessage is still shown when success is true, but without the "Error
            ' Remitting" prefix.
            If Not String.IsNullOrEmpty(response.ErrorMessage) Then
                If Not response.success Then
                    MessageBox.Show("Error Remitting -" & vbNewLine & e.Result.ErrorMessage)
                Else
                    MessageBox.Show(e.Result.ErrorMessage)
                End If
            End If

            ' Show submit button if there are ready to remit files
            If response.response.Where(Function(i) i.readyToRemit).Count > 0 Then
                btnSubmit.Visible = True
                btnSubmit.ButtonElement.ToolTipText = "Submit files that are ready to Remit"
            End If
        Else
            ' After an exception this shows the caught message. After a reply with an empty or
            ' null list it shows the server's ErrorMessage.
            MessageBox.Show("Error Remitting -" & vbNewLine & If(response IsNot Nothing, response.ErrorMessage, CStr(e.Result)))
        End If

        ' Stops the waiting bar of whichever panel is now showing, because only the results branch
        ' makes rgMessage visible.
        If rgMessage.Visible Then
            ResultWaitingBar.StopWaiting()
            ResultWaitingBar.Visible = False
        Else
            uxFilesWaitingBar.StopWaiting()
            uxFilesWaitingBar.Visible = False
        End If

    End Sub
End Class
