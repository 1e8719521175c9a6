' Builds the list of service partners shown as buttons on the gateway form for whichever section
' SelectedSection names, and handles clicks from those buttons and their context menu. GetPartners
' first checks the property record (except for remittance), then fills a list of PartnerInfo from
' fixed entries or from a web service query keyed on the property's state and sometimes county,
' and hands it to LoadPartnerButtons. The title section splits partners into preferred and regular
' rows and can hide the regular ones based on a client setting. Menu clicks in itm_Click change
' the preferred list or the view and then call GetPartners again, so GetPartners must be able to
' rebuild the buttons repeatedly. A failure while loading sets ErrorDesc to an error marker and
' closes the form.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports SKCLNET
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export

Partial Public Class MainForm
    Inherits Telerik.WinControls.UI.RadForm

#Region "Local Properties"
#End Region


#Region "Load Partners"

    ''' <summary>
    ''' Fills PartnerList for the current section and passes it to LoadPartnerButtons. When
    ''' overridePreferred is True, the title section skips the client's show-only-preferred setting,
    ''' so regular partners are still listed. Early failure paths show a message, close the form and
    ''' exit; most of them also set ErrorDesc.
    ''' </summary>
    Private Sub GetPartners(Optional overridePreferred As Boolean = False)
        ' Reused within one branch: the title section sends it once for preferred partners and
        ' then, after clearing it, again for regular ones.
        Dim PartnerList As New List(Of PartnerInfo)
        Try
            ' The preferred label and bar are hidden at the start of each call, and only the title
            ' branch can make them visible again, so a reload into another section never leaves
            ' them showing.
            RadLabel1.Visible = False
            RadCommandBar2.Visible = False
            RadLabel2.Visible = False
            ' Stays Nothing for the remittance section, which is the only branch that never reads
            ' it.
            Dim TitleLookup As ccLink.PROPERTY = Nothing
            If SelectedSection <> "Remittance" Then
                ' Args(2) goes to the data access layer and Args(1), trimmed, is the record key.
                ' The lookup must return a record and CcMasterId must be nonzero; otherwise the
                ' form closes here without setting ErrorDesc.
                Dim PDAL As New PropertyDAL(Args(2), DbEngine)
                TitleLookup = PDAL.GetRecord(Args(1).Trim, 1)
                If CcMasterId = 0 Or TitleLookup Is Nothing Then
                    MessageBox.Show(_errMessageSync)
                    Me.Close()
                    Exit Sub
                End If
            End If
            Select Case SelectedSection
                Case Is = "Shipping"
                    'FedEx / UPS
                    Me.Text = "Services Gateway - Shipping Labels Partners (" & Args(1).Trim & ")"
                    ' The two carriers are built in memory as partner records instead of being
                    ' fetched, so this branch makes no service call.
                    Dim l As New List(Of welteTix.ccLink.tblLienSearchPartner)
                    Dim fedEx As New welteTix.ccLink.tblLienSearchPartner With {.Active = True, .LienSearchPartnerDescription = "FedEx", .LienSearchPartnerShortName = "FedEx"}
                    l.Add(fedEx)
                    Dim UPS As New welteTix.ccLink.tblLienSearchPartner With {.Active = True, .LienSearchPartnerDescription = "UPS", .LienSearchPartnerShortName = "UPS"}
                    l.Add(UPS)
                    ' Each entry maps to PartnerInfo the same way in every branch: description
                    ' becomes LongName, short name becomes ShortName, and the current section is
                    ' attached.
                    For Each ta In l
                        Dim partner As New PartnerInfo
                        partner.LongName = ta.LienSearchPartnerDescription
                        partner.ShortName = ta.LienSearchPartnerShortName
                        partner.Section = SelectedSection
                        PartnerList.Add(partner)
                    Next
                    ' Only the title and patriot branches show uxVideos; every other branch
                    ' collapses it.
                    uxVideos.Visibility = ElementVisibility.Collapsed '2021.11.18
                    LoadPartnerButtons(PartnerList, False)
                Case Is = "Lien"

                    Me.Text = "Services Gateway - Lien Search Partners (" & Args(1).Trim & ")"
                    ' The state is required because the service call below keys on the value
                    ' StateNameToInitials derives from it. The county is passed too, but unlike
                    ' the survey branch it is not checked here.
                    If TitleLookup.PROPSTATE Is Nothing Then
                        MessageBox.Show("There are no lien search partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No Lien Search Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If

                    Dim PList() As welteTix.ccLink.tblLienSearchPartner
                    ' The Using block disposes the client as soon as the array is returned, so the
                    ' service connection is not held while the buttons are built.
                    Using ws As New welteTix.ccLink.TelteNexClient
                        PList = ws.GetAllLienSearchPartnersByState(HelperFunctions.StateNameToInitials(TitleLookup.PROPSTATE), TitleLookup.PROPCOUNTY) '2019-07-15 - added county
                    End Using
                    ' A missing or empty result is handled the same way as a missing state:
                    ' message, error marker, close.
                    If PList Is Nothing OrElse PList.Count = 0 Then
                        MessageBox.Show("There are no lien search partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No Lien Search Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If

                    For Each tli In PList
                        Dim partner As New PartnerInfo
                        partner.LongName = tli.LienSearchPartnerDescription
                        partner.ShortName = tli.LienSearchPartnerShortName
                        partner.Section = SelectedSection
                        PartnerList.Add(partner)
                    Next

                    uxVideos.Visibility = ElementVisibility.Collapsed '2021.11.18
                    LoadPartnerButtons(PartnerList, False)

                Case Is = "Survey"
                    Me.Text = "Services Gateway - Surveying Partners (" & Args(1).Trim & ")"
                    ' Unlike the lien branch, both state and county must be present before the
                    ' service call.
                    If TitleLookup.PROPSTATE Is Nothing OrElse TitleLookup.PROPCOUNTY Is Nothing Then
                        MessageBox.Show("There are no survey partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No Survey Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If
                    Dim PList() As welteTix.ccLink.tblSurveySearchPartner
                    Using ws As New welteTix.ccLink.TelteNexClient
                        PList = ws.GetAllSurveyPartnersByState(HelperFunctions.StateNameToInitials(TitleLookup.PROPSTATE), TitleLookup.PROPCOUNTY) '2019-07-15 - added county
                    End Using
                    If PList Is Nothing OrElse
                                    PList.Count = 0 Then
                        MessageBox.Show("There are no survey partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No Survey Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If

                    ' Lists the client IDs for which the partner with short name TargetSurvey is
                    ' left out. All other partners are always added, and that partner is added for
                    ' any other client.
                    Dim targetSurveyClients As New List(Of Integer)
                    targetSurveyClients.Add(345)
                    targetSurveyClients.Add(766)
                    targetSurveyClients.Add(737)
                    targetSurveyClients.Add(644)
                    For Each tsi In PList
                        ' For example, with ClientId 766 a TargetSurvey entry falls into the empty
                        ' branch and gets no button, while with ClientId 100 it is added like any
                        ' other entry.
                        If tsi.SurveySearchPartnerShortName = "TargetSurvey" AndAlso
                           targetSurveyClients.Contains(ClientId) Then
                            '-- always pass --
                        Else
                            Dim partner As New PartnerInfo
                            partner.LongName = tsi.SurveySearchPartnerDescription
                            partner.ShortName = tsi.SurveySearchPartnerShortName
                            partner.Section = SelectedSection
                            PartnerList.Add(partner)
                        End If
                    Next
                    uxVideos.Visibility = ElementVisibility.Collapsed '2021.11.18
                    LoadPartnerButtons(PartnerList, False)
                Case Is = "Title"

                    ' Rows from any earlier call are removed before the preferred and regular rows
                    ' are rebuilt, since itm_Click runs GetPartners again after menu actions.
                    RadCommandBar1.Rows.Clear()
                    RadCommandBar2.Rows.Clear()

                    Me.Text = "Services Gateway - Title Search Partners (" & Args(1).Trim & ")"
                    If TitleLookup.PROPSTATE Is Nothing Then
                        MessageBox.Show("There are no title search partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No Title Search Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If
                    Dim PList() As welteTix.ccLink.TitleSearchPartnersByStateForAClient
                    Using ws As New welteTix.ccLink.TelteNexClient
                        ' Unlike the other searches, this one keys on the state and ClientId
                        ' rather than the county. Each result carries a desiredPartner flag that
                        ' is used below.
                        PList = ws.GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientID(HelperFunctions.StateNameToInitials(TitleLookup.PROPSTATE), ClientId)
                    End Using
                    If PList Is Nothing OrElse
                                    PList.Count = 0 Then
                        MessageBox.Show("There are no title search partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No Title Search Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If

                    ' For clients that IsOmegaClient accepts, the fetched list is ignored. One
                    ' fixed partner is loaded and the method returns before the preferred split,
                    ' so the preferred controls stay hidden and uxVideos keeps its previous
                    ' visibility.
                    If IsOmegaClient(ClientId) Then
                        Dim partner As New PartnerInfo
                        partner.LongName = "Omega Title"
                        partner.ShortName = "Omega Title"
                        partner.Section = SelectedSection
                        PartnerList.Add(partner)
                        LoadPartnerButtons(PartnerList, False)
                        Exit Sub
                    End If

                    ' These two queries split PList by desiredPartner and keep the service's order
                    ' within each part. For example, flags True, False, True give two preferred
                    ' partners and one regular partner.
                    Dim preferredPartners As List(Of welteTix.ccLink.TitleSearchPartnersByStateForAClient) = (From pt In PList Where pt.desiredPartner).Select(Function(pt) pt).ToList
                    Dim regularPartners As List(Of welteTix.ccLink.TitleSearchPartnersByStateForAClient) = (From pt In PList Where pt.desiredPartner = False).Select(Function(pt) pt).ToList
                    ' With no preferred partners, the preferred label pair and RadCommandBar2 stay
                    ' hidden, and LoadPartnerButtons is never called with True.
                    If preferredPartners.Count = 0 Then
                        RadLabel1.Visible = False
                        RadCommandBar2.Visible = False
                        RadLabel2.Visible = False
                    Else
                        RadLabel1.Visible = True
                        RadCommandBar2.Visible = True
                        RadLabel2.Visible = True
                        For Each tsp In preferredPartners
                            Dim partner As New PartnerInfo
                            partner.LongName = tsp.TitleSearchPartnerDescription
                            partner.ShortName = tsp.TitleSearchPartnerShortName
                            partner.Section = SelectedSection
                            PartnerList.Add(partner)
                        Next
                        ' True sends this call to the preferred row. The list is cleared right
                        ' after, so the regular pass starts empty.
                        LoadPartnerButtons(PartnerList, True)
                    End If
                    PartnerList.Clear()
                    For Each tsp In regularPartners
                        Dim partner As New PartnerInfo
                        partner.LongName = tsp.TitleSearchPartnerDescription
                        partner.ShortName = tsp.TitleSearchPartnerShortName
                        partner.Section = SelectedSection
                        PartnerList.Add(partner)
                    Next
                    ' This single client ID gets one extra fixed partner appended to the regular
                    ' list.
                    If ClientId = 275 Then
                        Dim partner As New PartnerInfo
                        partner.LongName = "Harbor Lane Legal"
                        partner.ShortName = "Harbor Lane Legal Group, P.A."
                        partner.Section = SelectedSection
                        PartnerList.Add(partner)
                    End If

                    'Hide regular partners if client is ONLY wanting preferred - 2020.06.10
                    If overridePreferred = False Then
                        ' The client setting is checked only on a normal load. If it is missing,
                        ' or its flag is Nothing or False, the regular list stays as built.
                        Dim cfaul As ClientFeaturesAndUpdatesOnLaunch = APIFunctions.GetClientFeaturesAndUpdatesOnLaunch(ClientId, True)
                        If cfaul IsNot Nothing AndAlso cfaul.showOnlyPreferredPartners IsNot Nothing Then

                            If cfaul.showOnlyPreferredPartners Then
                                ' After clearing, the LoadPartnerButtons call below still runs,
                                ' but with an empty list. RadCommandBar2 keeps its visibility, so
                                ' the preferred partners stay on screen.
                                PartnerList.Clear()
                                RadLabel1.Visible = False
                                RadLabel2.Visible = False
                            End If

                        End If
                    End If

                    uxVideos.Visibility = ElementVisibility.Visible '2021.11.18
                    LoadPartnerButtons(PartnerList, False)

                Case Is = "eRecording"
                    Me.Text = "Services Gateway - eRecording Partners (" & Args(1).Trim & ")"
                    ' This search uses the state alone; the county is neither checked nor sent.
                    If TitleLookup.PROPSTATE Is Nothing Then
                        MessageBox.Show("There are no eRecording partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No eRecording Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If
                    Dim PList() As welteTix.ccLink.tblERecordingPartnerByState
                    Using ws As New welteTix.ccLink.TelteNexClient
                        PList = ws.GetAllERecordingPartnersByState(HelperFunctions.StateNameToInitials(TitleLookup.PROPSTATE))
                    End Using
                    If PList Is Nothing OrElse
                                    PList.Count = 0 Then
                        MessageBox.Show("There are no eRecording partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No eRecording Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If
                    For Each lsp In PList
                        Dim partner As New PartnerInfo
                        partner.LongName = lsp.ERecordingPartnerDescription
                        partner.ShortName = lsp.ERecordingPartnerShortName
                        partner.Section = SelectedSection
                        PartnerList.Add(partner)
                    Next

                    uxVideos.Visibility = ElementVisibility.Collapsed '2021.11.18
                    LoadPartnerButtons(PartnerList, False)

                Case Is = "PaymentTracking"
                    Me.Text = "Services Gateway - Payment Tracking Partners (" & Args(1).Trim & ")"
                    ' State and county are both required here, and both are passed to the service.
                    If TitleLookup.PROPSTATE Is Nothing OrElse TitleLookup.PROPCOUNTY Is Nothing Then
                        MessageBox.Show("There are no payment tracking partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No Payment Tracking Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If
                    Dim PList() As welteTix.ccLink.tblPaymentTrackingPartner
                    Using ws As New welteTix.ccLink.TelteNexClient
                        PList = ws.GetAllPaymentTrackingPartnersByState(HelperFunctions.StateNameToInitials(TitleLookup.PROPSTATE), TitleLookup.PROPCOUNTY)
                    End Using
                    If PList Is Nothing OrElse
                                    PList.Count = 0 Then
                        MessageBox.Show("There are no payment tracking partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No Payment Tracking Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If
                    For Each ptp In PList
                        Dim partner As New PartnerInfo
                        partner.LongName = ptp.PaymentTrackingPartnerDescription
                        partner.ShortName = ptp.PaymentTrackingPartnerShortName
                        partner.Section = SelectedSection
                        PartnerList.Add(partner)
                    Next
                    uxVideos.Visibility = ElementVisibility.Collapsed '2021.11.18
                    LoadPartnerButtons(PartnerList, False)
                Case Is = "TitleCurative"
                    Me.Text = "Services Gateway - Title Curative Partners (" & Args(1).Trim & ")"
                    ' Same pattern as payment tracking: both state and county are required and
                    ' sent, and an empty result closes the form.
                    If TitleLookup.PROPSTATE Is Nothing OrElse TitleLookup.PROPCOUNTY Is Nothing Then
                        MessageBox.Show("There are no title curative partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No Title Curative Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If
                    Dim PList() As welteTix.ccLink.tblTitleCurativePartner
                    Using ws As New welteTix.ccLink.TelteNexClient
                        PList = ws.GetAllTitleCurativePartnersByState(HelperFunctions.StateNameToInitials(TitleLookup.PROPSTATE), TitleLookup.PROPCOUNTY) '2019-07-15 - added county
                    End Using
                    If PList Is Nothing OrElse
                                    PList.Count = 0 Then
                        MessageBox.Show("There are no title curative partners setup for the selected property state." & vbCrLf & vbCrLf &
                                       "State: (" & TitleLookup.PROPSTATE & ")", "No Title Curative Partners")
                        ErrorDesc = "**ERROR**"
                        Me.Close()
                        Exit Sub
                    End If
                    For Each tcp In PList
                        Dim partner As New PartnerInfo
                        partner.LongName = tcp.TitleCurativePartnerDescription
                        partner.ShortName = tcp.TitleCurativePartnerShortName
                        partner.Section = SelectedSection
                        PartnerList.Add(partner)
                    Next
                    uxVideos.Visibility = ElementVisibility.Collapsed '2021.11.18
                    LoadPartnerButtons(PartnerList, False)
                ' Deeds go to reQuire, whose form has the DocumentDeed order (RequireForm).
                Case Is = "DocumentDeed"
                    Me.Text = "Services Gateway - Document Deed Partners (" & Args(1).Trim & ")"
                    ' A single fixed partner with no service call, although the property lookup at
                    ' the top must still have succeeded.
                    PartnerList.Add(New PartnerInfo With {.LongName = "reQuire", .ShortName = "reQuire", .Section = SelectedSection})
                    uxVideos.Visibility = ElementVisibility.Collapsed
                    LoadPartnerButtons(PartnerList, False)
                Case Is = "Remittance"
                    ' This is the only branch that skips the property lookup, so no record is
                    ' needed and the title leaves out Args(1). The variable is set to a new
                    ' instance before the second Add, so the two entries are separate objects.
                    Me.Text = "Services Gateway - Remittance Partners"
                    Dim partner As New PartnerInfo
                    partner.LongName = "JalsaLor Remittance"
                    partner.ShortName = "JALROVIO"
                    partner.Section = SelectedSection
                    PartnerList.Add(partner)
                    partner = New PartnerInfo
                    partner.LongName = "WestCor Remittance"
                    partner.ShortName = "WestCor"
                    partner.Section = SelectedSection
                    PartnerList.Add(partner)
                    uxVideos.Visibility = ElementVisibility.Collapsed '2021.11.18
                    LoadPartnerButtons(PartnerList, False)
                Case Is = "Patriot" 'cc searches - 2020.08.12
                    ' Repeats the reset done at the top of GetPartners and empties both bars, so a
                    ' reload shows exactly the two fixed partners with the preferred controls
                    ' hidden.
                    RadCommandBar1.Rows.Clear()
                    RadCommandBar2.Rows.Clear()
                    Me.Text = "Services Gateway - Patriot Search Partners (" & Args(1).Trim & ")"
                    RadLabel1.Visible = False
                    RadCommandBar2.Visible = False
                    RadLabel2.Visible = False
                    PartnerList.Clear()
                    uxVideos.Visibility = ElementVisibility.Visible '2021.11.18
                    Dim partner As New PartnerInfo
                    partner.LongName = "Fidelity"
                    partner.ShortName = "Fidelity"
                    partner.Section = SelectedSection
                    PartnerList.Add(partner)
                    partner = New PartnerInfo
                    partner.LongName = "JALROVIO"
                    partner.ShortName = "JALROVIO"
                    partner.Section = SelectedSection
                    PartnerList.Add(partner)
                    LoadPartnerButtons(PartnerList, False)
            End Select
        Catch ex As Exception
            ' Any exception from the lookup, the service calls or the button loading ends up here.
            ' The form closes with the error marker set.
            MessageBox.Show(ex.Message, "Services Gateway")
            ErrorDesc = "**ERROR**"
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Handles a click on a patriot search partner button. The partner name comes from the button's
    ''' ToolTipText and the logo from its Tag, collaboration credentials are fetched for that
    ''' partner, and the matching search dialog is shown modally before this form closes. A name
    ''' that matches neither case does nothing and leaves the form open.
    ''' </summary>
    Private Sub btnPatriotSearch_Click(sender As Object, e As EventArgs)
        Try

            ' The implicit conversion throws if sender is some other type, and the Catch handles
            ' that. The Nothing check covers a null sender.
            Dim btnImg As CommandBarButton = sender
            If btnImg Is Nothing Then
                Exit Sub
            End If


            Dim partner As String = btnImg.ToolTipText
            Dim Logo As System.Drawing.Image = TryCast(btnImg.Tag, System.Drawing.Image)

            ' Stored in the field so it can be passed to whichever dialog opens. It runs for any
            ' partner name, including one the Select below ignores.
            _credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(ClientId, Creds, partner)

            Select Case partner
                Case Is = "Fidelity"
                    ' Both branches hand over the same state and differ only in the dialog type.
                    ' MRUCompany from the saved settings becomes the dialog's MRUBranch.
                    Dim MRUBranch As dalreZa.TelteNex = dalreZa.TelteNex.GetSettings
                    Using c As New FidelityPatriotSearch
                        c.args = Args
                        c.creds = Creds
                        c.dbEngine = DbEngine
                        c.logo = Logo
                        c.clientId = ClientId
                        c.ccMasterId = CcMasterId
                        c.docsInCloud = _docsInCloud
                        c.credsCollab = _credsCollab
                        c.MRUBranch = MRUBranch.MRUCompany
                        c.partner = partner
                        ' Setting Opacity to 0 hides this form while the modal dialog runs, and
                        ' the Catch uses it to tell whether the dialog stage was reached.
                        Me.Opacity = 0
                        c.ShowDialog()
                    End Using
                    ' The gateway closes once the dialog returns, however the dialog was
                    ' dismissed.
                    Me.Close()
                Case Is = "JALROVIO"
                    Dim MRUBranch As dalreZa.TelteNex = dalreZa.TelteNex.GetSettings
                    Using c As New RennoMexPatriotSearch
                        c.args = Args
                        c.creds = Creds
                        c.dbEngine = DbEngine
                        c.logo = Logo
                        c.clientId = ClientId
                        c.ccMasterId = CcMasterId
                        c.docsInCloud = _docsInCloud
                        c.credsCollab = _credsCollab
                        c.MRUBranch = MRUBranch.MRUCompany
                        c.partner = partner
                        Me.Opacity = 0
                        c.ShowDialog()
                    End Using
                    Me.Close()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Services Gateway")
            ' A failure before the form was hidden leaves it open so the user can pick again. A
            ' failure after it was hidden closes the invisible form with the error marker set.
            If Me.Opacity = 0 Then
                ErrorDesc = "**ERROR**"
                Me.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Handles context menu item clicks, with the index and text read late-bound from sender. Index
    ''' 0 offers removal from the preferred list and then reloads normally. Index 2 reloads with
    ''' overridePreferred True, so regular partners appear even for preferred-only clients. Any
    ''' other index does nothing.
    ''' </summary>
    Private Sub itm_Click(sender As Object, e As EventArgs)
        Dim indexValue = sender.index
        'use the index to ensure no spoofing
        If indexValue = 0 Then
            ' The button's Text is used in the prompt, and its ToolTipText is the partner name
            ' sent to the service.
            Dim btn As CommandBarButton = c.Tag
            ' Removal needs both the matching item text and a Yes answer. The reload below runs
            ' even when the user answers No or the text differs.
            If sender.text = "Remove partner from preferred list" AndAlso
               MessageBox.Show("Remove " & btn.Text & " from preferred list?", "Remove from preferred", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Using ws As New ccLink.TelteNexClient
                    ws.RemoveTitleSearchParterAsPreferred(ClientId, btn.ToolTipText)
                End Using
            End If
            ' A normal reload applies the preferred-only setting again, which undoes any earlier
            ' override from index 2.
            GetPartners()
        ElseIf indexValue = 2 Then
            GetPartners(True)
        End If

    End Sub

    ''' <summary>
    ''' Cancels the opening of whichever drop-down this handler is attached to, so that drop-down
    ''' never shows.
    ''' </summary>
    Private Sub CancelEventHandler_DropDownOpening(sender As Object, e As System.ComponentModel.CancelEventArgs)
        e.Cancel = True

    End Sub
#End Region
End Class
