' A dialog for searching and picking one approved attorney, secondary agency or settlement
' company, with the kind chosen by the public form field. The caller sets form, creds, ClientID,
' ccMasterID, propState and the favorite lists before showing it. Load sets the title, fills the
' state list and binds the grid to that mode's favorites. Search posts the filter fields as JSON
' to the mode's endpoint and rebinds the grid. Clicking Select copies the row into that mode's Sel
' field and closes, so the caller reads the pick after the dialog returns.
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI

Public Class SytatoApprovedAtty


    Public form As FormType
    Public creds As Models.Credentials.LinkCredentials
    Public ClientID As Integer
    Public ccMasterID As Int64
    Public propState As String

    Public SelAtty As sytatoApprovedAttorney = Nothing
    Public Selsettlement As sytatoSettlementCompany = Nothing
    Public SelSecAgency As sytatoSecondaryAgency = Nothing
    Public FavAtty As List(Of sytatoApprovedAttorney) = Nothing
    Public Favsettlement As List(Of sytatoSettlementCompany) = Nothing
    Public FavSecagency As List(Of sytatoSecondaryAgency) = Nothing

    Private Sub btnAttySearch_Click(sender As Object, e As EventArgs) Handles btnAttySearch.Click
        ' State sends the combo's abbreviation (its ValueMember). Underscores are removed from
        ' Zip, so a partly filled "123__" is posted as "123".
        Dim searchItems = New With {.emailAddress = creds.userName, .ClientID = ClientID, .CCMasterID = ccMasterID, .Name = txtDisplayName.Text, .Address = txtAddress.Text, .City = txtFidelityCity.Text, .State = uxFidelityState.SelectedValue, .Zip = txtZip.Text.Replace("_", "")}
        If form = FormType.ApprovedAttorney Then
            Dim attyresponse = JsonConvert.DeserializeObject(Of sytatoApprovedAttorneyResponse)(CallBrariZaAPI(WebMethods.POSTMethod, "/Sytato/CPLJacket/GetSearchdataForApprovedAttorney", JsonConvert.SerializeObject(searchItems)))

            ' The attorney response reports success through success; the other two modes test
            ' hasErrors = False instead.
            If attyresponse.success Then
                uxApprovedAttorney.DataSource = attyresponse.sytatoApprovedAttorneyList

            Else
                MsgBox(attyresponse.ErrorMessage)

            End If

        ElseIf form = FormType.SecondAgency Then
            Dim secondAtyresponse = JsonConvert.DeserializeObject(Of sytatoSecondaryAgencyResponse)(CallBrariZaAPI(WebMethods.POSTMethod, "/Sytato/CPLJacket/GetSearchdataForSecondaryAgency", JsonConvert.SerializeObject(searchItems)))

            ' On success the grid shows only the search results, replacing the favorites bound at
            ' Load.
            If secondAtyresponse.hasErrors = False Then
                uxApprovedAttorney.DataSource = secondAtyresponse.sytatoSecondaryAgencyList

            Else
                MsgBox(secondAtyresponse.errorMessage)

            End If

        ElseIf form = FormType.settlementCompany Then


            Dim SytatoSettResponse = JsonConvert.DeserializeObject(Of sytatoSettlementCompanyResponse)(CallBrariZaAPI(WebMethods.POSTMethod, "/Sytato/CPLJacket/GetSearchdataForSettlementCompany", JsonConvert.SerializeObject(searchItems)))

            If SytatoSettResponse.hasErrors = False Then
                uxApprovedAttorney.DataSource = SytatoSettResponse.sytatoSecondaryAgencyList

            Else
                MsgBox(SytatoSettResponse.errorMessage)

            End If
        End If
    End Sub

    Private Sub btnClearFilter_Click(sender As Object, e As EventArgs) Handles btnClearFilter.Click

        txtAddress.Text = String.Empty
        txtDisplayName.Text = String.Empty
        txtFidelityCity.Text = String.Empty
        txtZip.Clear()
        ' Resets the state to the caller's propState, the same default Load applies.
        uxFidelityState.SelectedValue = propState

    End Sub

    ''' <summary>
    ''' If form holds none of the enum values (for example 0), the title stays unchanged and the
    ''' grid falls into the Else branch and binds FavSecagency.
    ''' </summary>
    Private Sub SytatoApprovedAtty_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If form = FormType.ApprovedAttorney Then
            Me.Text = "Approved Attorney"
        ElseIf form = FormType.SecondAgency Then
            Me.Text = "Secondary Agency"
        ElseIf form = FormType.settlementCompany Then

            Me.Text = "Settlement Company"
        End If

        Dim stateList = StateRoutinesClass.LoadStates(False)

        uxFidelityState.DisplayMember = "abbreviation"
        uxFidelityState.ValueMember = "abbreviation"
        uxFidelityState.DataSource = stateList
        uxFidelityState.SelectedValue = propState

        ' Settlement companies show their Name in the DisplayName column. The Return skips the
        ' reset at the end so that mapping stays in place.
        If form = FormType.settlementCompany Then
            Me.uxApprovedAttorney.Columns("DisplayName").FieldName = "Name"

            uxApprovedAttorney.DataSource = Favsettlement
            Return

        ElseIf form = FormType.ApprovedAttorney Then


            uxApprovedAttorney.DataSource = FavAtty
        Else
            uxApprovedAttorney.DataSource = FavSecagency

        End If

        ' Puts the column back on the DisplayName property for the attorney and agency lists.
        Me.uxApprovedAttorney.Columns("DisplayName").FieldName = "DisplayName"
    End Sub

    Private Sub uxApprovedAttorney_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxApprovedAttorney.CommandCellClick

        If e.Column.Name = "Select" Then
            If form = FormType.ApprovedAttorney Then
                ' The CType only succeeds because the grid is bound to the list type of the same
                ' mode.
                SelAtty = CType(e.Row.DataBoundItem, sytatoApprovedAttorney)
            ElseIf form = FormType.SecondAgency Then
                SelSecAgency = CType(e.Row.DataBoundItem, sytatoSecondaryAgency)
            ElseIf form = FormType.settlementCompany Then
                Selsettlement = CType(e.Row.DataBoundItem, sytatoSettlementCompany)
            End If
            ' Closing right after the assignment lets the caller read the Sel field once the
            ' dialog has returned.
            Me.Close()

        ElseIf e.Column.Name = "Favorite" Then
            Dim cmd = CType(e.Column, GridViewCommandColumn)

        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Only the attorney selection is reset here. Selsettlement and SelSecAgency keep whatever
        ' value they already held.
        SelAtty = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Values start at 1, so an unset form (0) matches no branch in search or selection.
    ''' </summary>
    Public Enum FormType
        ApprovedAttorney = 1
        SecondAgency = 2
        settlementCompany = 3
    End Enum

End Class
