' Handles the form's switch between CPL mode and policy-jacket mode, and holds the shapes of the
' partner responses. Both mode radio buttons refuse to toggle while CplJacketsOrdersThread is
' busy. Turning a mode on shows that mode's panels, reloads orders through the refresh button,
' bolds the active button and renames the request button. Dropdown changes then chain lookups:
' letter type loads CPL additional fields, transaction type loads policy types, and either policy
' list loads endorsements. The handlers read shared form state: entCcMaster for addresses, and
' Args, Creds, ClientId and CcMasterId for documents.
Imports System.ComponentModel
Imports welteTix.ccLink
Imports welteTix.Models.Credentials

Partial Public Class AmTrustCplJackets
    Inherits Telerik.WinControls.UI.RadForm

#Region "Classes"

    Public Class ClosingStatusResponse
        Public Property Id As String
        Public Property FileId As String
        Public Property ClosingStatus As String

    End Class
    Public Class PolicyStatusResponse
        Public Property Id As String
        Public Property FileId As String
        Public Property PolicyStatus As String

    End Class
    ''' <summary>
    ''' Generic partner reply: an error flag and description, plus the returned data as name/value
    ''' pairs.
    ''' </summary>
    Private Class AmTrustDataResponse
        Public Property hasErrors As Boolean
        Public Property errorDescription As String
        Public Property pairsList As List(Of NVPair)
    End Class

    ''' <summary>
    ''' CPL reply: an error flag and description, plus the document content, type, name and CPL
    ''' number, all held as strings.
    ''' </summary>
    Private Class AmTrustCPLResponse
        Public Property hasErrors As Boolean
        Public Property errorDescription As String

        Public Property cplBytes As String

        Public Property cplType As String

        Public Property cplDocumentName As String

        Public Property cplNumber As String

    End Class

#End Region

#Region "Public Variables"

#End Region

#Region "Private Variables"

#End Region

#Region "Controls"

#End Region

#Region "Private Methods"

    Private Sub uxJacketsRadioButton_ToggleStateChanging(sender As Object, args As Telerik.WinControls.UI.StateChangingEventArgs) Handles uxJacketsRadioButton.ToggleStateChanging
        ' Cancelling the state change stops a mode switch while an orders request is still
        ' running, so the panels keep matching the request in progress.
        args.Cancel = CplJacketsOrdersThread.IsBusy
    End Sub

    Private Sub uxCplRadioButton_ToggleStateChanging(sender As Object, args As Telerik.WinControls.UI.StateChangingEventArgs) Handles uxCPLRadioButton.ToggleStateChanging
        args.Cancel = CplJacketsOrdersThread.IsBusy
    End Sub

    Private Sub uxCplRadioButton_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxCPLRadioButton.ToggleStateChanged
        ' The event fires for both the button turning on and the other button turning off; only
        ' the button being turned on does the work, so the switch is not run twice.
        If args.ToggleState <> Telerik.WinControls.Enumerations.ToggleState.On Then Return

        uxCplGroupBox.Visible = True
        uxJacketGroupBox.Visible = False
        uxJacketEndorsementsRadGridView.Visible = False
        uxJacketEndorsementsRadLabel.Visible = False

        uxAdditionalFieldsRadGroupBox.Visible = True

        ' The label is hidden here, but its text is still set below so it is ready if it is shown
        ' later.
        uxCplAddressLabel.Visible = False

        ' The same choice as in uxUseCplName_ToggleStateChanged: with uxUseCplName on, the CPL
        ' address fields of entCcMaster are used; otherwise the lender fields are used.
        If uxUseCplName.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            uxCplAddressLabel.Text = HelperFunctions.MakeAddress(entCcMaster.CPLSTRET1,
                                                                 entCcMaster.CPLSTRET2,
                                                                 entCcMaster.CPLCITY,
                                                                 entCcMaster.CPLSTATE,
                                                                 entCcMaster.CPLZIP)
        Else
            uxCplAddressLabel.Text = HelperFunctions.MakeAddress(entCcMaster.LENDSTRET1,
                                                                 entCcMaster.LENDSTRET2,
                                                                 entCcMaster.LENDCITY,
                                                                 entCcMaster.LENDSTATE,
                                                                 entCcMaster.LENDZIP)
        End If

        ' PerformClick runs the refresh button's own handler, so orders reload for the mode just
        ' chosen, with no second copy of that logic.
        uxRefreshOrders.PerformClick()

        ' The bold font marks the active mode; the jacket handler does the reverse.
        uxJacketsRadioButton.ButtonElement.Font = New Font("Segoe UI", 14.25F)
        uxCPLRadioButton.ButtonElement.Font = New Font("Segoe UI", 14.25F, FontStyle.Bold)
        uxGetCplJacket.Text = "Get CPL"

    End Sub

    Private Sub uxJacketRadioButton_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxJacketsRadioButton.ToggleStateChanged
        If args.ToggleState <> Telerik.WinControls.Enumerations.ToggleState.On Then Return

        uxJacketGroupBox.Visible = True

        uxCplGroupBox.Visible = False
        uxJacketEndorsementsRadGridView.Visible = True
        uxJacketEndorsementsRadLabel.Visible = True
        uxAdditionalFieldsRadGroupBox.Visible = False

        uxRefreshOrders.PerformClick()

        uxCPLRadioButton.ButtonElement.Font = New Font("Segoe UI", 14.25F)
        uxJacketsRadioButton.ButtonElement.Font = New Font("Segoe UI", 14.25F, FontStyle.Bold)
        uxGetCplJacket.Text = "Get Policy Jacket"

        ' Jacket mode also loads property and transaction types. Choosing a transaction type then
        ' fills the policy lists, which in turn fill endorsements.
        GetJacketPropertyTypes()
        GetJacketTransactionTypes()

    End Sub

    Private Sub uxCplAgencyDropDown_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxLenderDropDown.VisualListItemFormatting, uxCplLetterTypes.VisualListItemFormatting
        args.VisualItem.Font = uxPropertyTypeDropDown.Font
    End Sub

    ''' <summary>
    ''' Every listed dropdown's items take the font of uxPropertyTypeDropDown. The lender and CPL
    ''' letter lists are also handled above with the same result.
    ''' </summary>
    Private Sub uxPropertyTypeDropDown_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxTransactionTypeDropDown.VisualListItemFormatting, uxPropertyTypeDropDown.VisualListItemFormatting, uxLenderDropDown.VisualListItemFormatting, uxCplLetterTypes.VisualListItemFormatting
        args.VisualItem.Font = uxPropertyTypeDropDown.Font
    End Sub

    Private Sub uxDocumentsGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocumentsGridView.CommandCellClick
        Try
            ' Only the "View" command column does anything; clicks in other columns are ignored.
            Select Case e.Column.Name
                Case "View"

                    Dim doc As tblDocument = CType(e.Row.DataBoundItem, tblDocument)

                    ' The path is Args(2), then "ARCHIVE DOCUMENTS\", then the cleaned, trimmed
                    ' Args(1), with "\Downloads" added for cloud files, then the document name.
                    ' For example, Args(2)="C:\Data\", Args(1)=" 123 " and a cloud file "a.pdf"
                    ' give "C:\Data\ARCHIVE DOCUMENTS\123\Downloads\a.pdf", if ValidFileName
                    ' leaves "123" unchanged.
                    Dim document As New Documents With {
                            .createDate = doc.CreatedDateTime,
                            .displayText = doc.DocumentName,
                            .fileSize = doc.FileSize.Value,
                            .id = CStr(doc.DocumentID),
                            .name = doc.DocumentName,
                            .fullName = (If(DocsInCloud,
                                         Args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(Args(1).Trim) & "\Downloads",
                                         Args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(Args(1).Trim)) & "\" & doc.DocumentName)
                        }

                    ' The cloud download finishes before the viewer is created and shown.
                    If DocsInCloud Then HelperFunctions.DownloadDocumentFromCloud(Args, ClientId, CcMasterId, Creds, CStr(doc.DocumentID))

                    ' ShowDialog blocks until the viewer closes, and Using then disposes it.
                    Using documentViewer As New DocumentViewer(Args(1).Trim, DocsInCloud, Args(0), Args(2), document, MRUBranch, Nothing)
                        documentViewer.ShowDialog()
                    End Using
            End Select
        Catch ex As Exception
            ' Any failure, including reading FileSize.Value when it has no value, shows only its
            ' message.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxCplLetterTypes_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxCplLetterTypes.SelectedValueChanged
    End Sub

    Private Sub uxJacketLetterTypes_SelectedValueChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub uxUseCplName_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxUseCplName.ToggleStateChanged
        ' This keeps the address label in step with the checkbox; the CPL mode handler applies the
        ' same rule when it is switched on.
        If uxUseCplName.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            uxCplAddressLabel.Text = HelperFunctions.MakeAddress(entCcMaster.CPLSTRET1, entCcMaster.CPLSTRET2, entCcMaster.CPLCITY, entCcMaster.CPLSTATE, entCcMaster.CPLZIP)
        Else
            uxCplAddressLabel.Text = HelperFunctions.MakeAddress(entCcMaster.LENDSTRET1, entCcMaster.LENDSTRET2, entCcMaster.LENDCITY, entCcMaster.LENDSTATE, entCcMaster.LENDZIP)
        End If
    End Sub

    Private Sub uxCplLetterTypes_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxCplLetterTypes.SelectedIndexChanged
        ' A new letter type reloads the additional fields that apply to it.
        GetCPLAdditionalFields()
    End Sub

    Private Sub uxJacketTransactionTypeRadDropDownList_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxJacketTransactionTypeRadDropDownList.SelectedIndexChanged
        ' A new transaction type reloads the available policy types.
        GetJacketPolicyTypes()
    End Sub

    Private Sub uxJacketLoanPolicyRadDropDownList_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxJacketLoanPolicyRadDropDownList.SelectedIndexChanged
        ' Changing either the loan or the owner's policy reloads the endorsements, because both
        ' handlers call GetEndorsements.
        GetEndorsements()
    End Sub

    Private Sub uxJacketOwnersPolicyRadDropDownList_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxJacketOwnersPolicyRadDropDownList.SelectedIndexChanged
        GetEndorsements()
    End Sub

    Private Sub uxCplAddressLabel_Click(sender As Object, e As EventArgs) Handles uxCplAddressLabel.Click

    End Sub

#End Region

End Class
