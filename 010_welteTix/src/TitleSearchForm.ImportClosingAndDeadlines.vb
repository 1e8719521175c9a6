' Lets the user pick an XML file, then uses the form's Partner value to pass the file's contents
' to the matching partner-specific differences dialog, or to refresh the title-write data from it.
' Each dialog opens modally and receives Args and DbEngine from this form. The two close handlers
' and IsThreadRunning check three background workers, so the form stays open while any of them is
' busy. The toggle handlers enable each deadline date picker and its label only while the matching
' checkbox is checked.
Imports System.ComponentModel
Imports System.Xml
Imports welteTix.Models.Credentials
Imports Telerik.WinControls.UI

Partial Public Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Work happens only when the file dialog returns OK, so cancelling changes nothing.
    ''' XmlDocument.Load throws on a file that is not well-formed XML, and nothing in this handler
    ''' catches that.
    ''' </summary>
    Private Sub uxImport_Click(sender As Object, e As EventArgs) Handles uxImport.Click
        Using dialog As New OpenFileDialog()
            dialog.AddExtension = True
            dialog.CheckFileExists = True
            dialog.CheckPathExists = True
            dialog.Title = "Select Import File"
            dialog.Filter = "xml files (*.xml)|*.xml"
            dialog.FilterIndex = 0
            dialog.Multiselect = False

            If dialog.ShowDialog() = DialogResult.OK Then
                Dim xml As New XmlDocument
                xml.Load(dialog.FileName)

                Select Case Partner
                    Case "TheFund"
                        Dim responses As New List(Of ccLink.tblTitlePartnerResponse)

                        ' The ns0 prefix must be registered before the query because the XPath
                        ' uses ns0-qualified element names; an unregistered prefix would make
                        ' SelectSingleNode throw.
                        Dim nsmgr As New XmlNamespaceManager(xml.NameTable)
                        nsmgr.AddNamespace("ns0", "http://TheFund.PODS.Services.Generic.Schemas.VendorProductDelivery")

                        Dim selectSingleNode As XmlNode = xml.DocumentElement.SelectSingleNode("/ns0:FundProduct/ns0:generalInformation/ns0:fundOrderID", nsmgr)

                        'if the xml contains fundOrderID, then this is a file that contains the title updates sent back in the email, open the differences form
                        If selectSingleNode IsNot Nothing Then
                            ' Builds a single response record from the loaded file, so this dialog
                            ' is driven by the responses array and its theXml is set to an empty
                            ' string.
                            Dim tblPartnerResponse As New ccLink.tblTitlePartnerResponse
                            tblPartnerResponse.CCMasterId = Me.CcMasterId
                            tblPartnerResponse.ClientId = Me.ClientId
                            tblPartnerResponse.OrderId = selectSingleNode.InnerText
                            tblPartnerResponse.Partner = Me.Partner
                            tblPartnerResponse.TitleAgentXML = xml.InnerXml
                            responses.Add(tblPartnerResponse)


                            ' The Using block disposes the dialog once ShowDialog returns, because
                            ' a form shown modally is not disposed when it closes.
                            Using diffs As New FundDifferences
                                diffs.args = Me.Args
                                diffs.responses = responses.ToArray()
                                diffs.theXml = String.Empty
                                diffs.dbEngine = DbEngine
                                diffs.ShowDialog()
                            End Using

                            ' Leaves the Select so the second, raw-XML dialog below does not also
                            ' open for the same file.
                            Exit Select
                        End If


                        'open the Fund Differences form, populate it with an xml file, pass nothing for the responses because there is no generic API for the Fund
                        Using diffs As New FundDifferences
                            ' Reached only when the fundOrderID node is absent, so this dialog
                            ' gets the raw XML and no responses.
                            diffs.args = Me.Args
                            diffs.responses = Nothing
                            diffs.theXml = xml.InnerXml
                            diffs.dbEngine = DbEngine
                            diffs.ShowDialog()
                        End Using

                    Case "WestcorTitleSearch"
                        'open the Westcor Differences form, populate it with an xml file
                        Using diffs As New WestcorDifferences
                            diffs.args = Me.Args
                            diffs.theXml = xml.InnerXml
                            diffs.responses = Nothing
                            diffs.dbEngine = DbEngine
                            diffs.ShowDialog()
                        End Using

                    Case "RedVisionTitleSearch"
                        'open the RedVision Differences form, populate it with an xml file
                        Using diffs As New RedVisionDifferences
                            diffs.args = Me.Args
                            diffs.theXml = xml.InnerXml
                            diffs.responses = Nothing
                            diffs.dbEngine = DbEngine
                            diffs.ShowDialog()
                        End Using

                    Case "OldRepublicTitleSearch", "IndependenceTitleSearch"
                        'open the Old Republic Differences form, populate it with an xml file
                        Using diffs As New OldRepublicDifferences
                            ' Both partner strings in this Case share one dialog. Unlike the other
                            ' dialogs here, it also receives credentials, ids, DocsInCloud and
                            ' Partner.
                            diffs.args = Me.Args
                            diffs.theXml = xml.InnerXml
                            diffs.responses = Nothing
                            diffs.dbEngine = DbEngine
                            diffs.creds = Me.Creds
                            diffs.credsCollab = Me.CredsCollab
                            diffs.ccMasterId = Me.CcMasterId
                            diffs.clientId = Me.ClientId
                            diffs.docsInCloud = Me.DocsInCloud
                            diffs.partner = Me.Partner
                            diffs.ShowDialog()
                        End Using
                    Case "TitleWrite"
                        '' generate a blank response
                        Dim tblResponse = New ccLink.tblTitlePartnerResponse
                        tblResponse.TitleAgentXML = xml.InnerXml
                        ' An OrderId of -1 marks that no order id was read from the file.
                        tblResponse.OrderId = -1
                        tblResponse.id = -1 ' blank response id. The actual response id is populated after the a record in the db for the loan
                        ' No dialog opens in this branch; the built response goes straight to
                        ' RefreshTitleWrite.
                        RefreshTitleWrite(tblResponse)
                    ' Any other partner value ignores the loaded file without telling the user.
                    Case Else

                        Exit Select
                End Select
            End If
        End Using
    End Sub

    Private Sub uxVideos_Click(sender As Object, e As EventArgs) Handles uxVideos.Click
        Process.Start("http://webinar.example/tutorial.html")
    End Sub

    Private Sub TitleSearchForm_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' Cancelling while any worker is busy keeps the form open. Nothing here retries the close
        ' later, so the user has to close the form again once all three workers are idle.
        If TitleSearchDocsThread.IsBusy = True OrElse SavedDocumentsThread.IsBusy = True OrElse ChangeDocsThread.IsBusy = True Then
            ' Cancel the Closing event from closing the form.
            e.Cancel = True
        End If
    End Sub

    Private Sub TitleSearch_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Applies the same busy check through IsThreadRunning to the FormClosing event, so closing
        ' is refused if either event finds a worker busy.
        If (IsThreadRunning()) Then
            e.Cancel = True
        End If
    End Sub

    Private Function IsThreadRunning() As Boolean
        Dim isRunning As Boolean = False

        ' Returns True if at least one of the three workers reports IsBusy and False only when all
        ' are idle; the order of the checks does not affect the result.
        If SavedDocumentsThread.IsBusy = True OrElse TitleSearchDocsThread.IsBusy = True OrElse ChangeDocsThread.IsBusy = True Then
            isRunning = True
        End If

        Return isRunning
    End Function

    Private Sub uxEscrowDeadlineApplicable_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxEscrowDeadlineApplicable.ToggleStateChanged
        ' The label and date picker follow the checkbox, so an unchecked box leaves the date
        ' uneditable. The two handlers below apply the same rule to the second escrow and loan
        ' commitment deadlines.
        If uxEscrowDeadlineApplicable.Checked Then
            lblEscrowDeadline.Enabled = True
            uxEscrowDeadlineDate.Enabled = True
        Else
            lblEscrowDeadline.Enabled = False
            uxEscrowDeadlineDate.Enabled = False
        End If

    End Sub

    Private Sub ckSecondEscrowDeadlin_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles ckSecondEscrowDeadlin.ToggleStateChanged
        If ckSecondEscrowDeadlin.Checked Then
            lblSecondEscDeadlineDate.Enabled = True
            uxSecondEscrowDeadlineDate.Enabled = True
        Else
            lblSecondEscDeadlineDate.Enabled = False
            uxSecondEscrowDeadlineDate.Enabled = False
        End If
    End Sub

    Private Sub ckLoanCmmitDeadline_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles ckLoanCmmitDeadline.ToggleStateChanged
        If ckLoanCmmitDeadline.Checked Then
            lblLoanComitDeadlineDate.Enabled = True
            uxLoanCommitmentDate.Enabled = True
        Else
            lblLoanComitDeadlineDate.Enabled = False
            uxLoanCommitmentDate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Changing the need-by date triggers no action here.
    ''' </summary>
    Private Sub uxNeedByDatePicker_ValueChanged(sender As Object, e As EventArgs) Handles uxNeedByDatePicker.ValueChanged

    End Sub
End Class
