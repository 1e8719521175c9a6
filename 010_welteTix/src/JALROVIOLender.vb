''' <summary>
''' A lender-picker form that the caller must fill through myLenders before it loads; the Load
''' handler binds that list to the grid. Each selection change copies the chosen party's fields,
''' plus extra values from its name-value pairs, into the text boxes. SelectedLender holds the
''' current choice when the form closes: Select keeps it and Cancel sets it to Nothing. Filter
''' rebinds the grid to a case-insensitive name match, and Clear rebinds the full list.
''' </summary>
Public Class JALROVIOLender
    ''' <summary>
    ''' Set on every selection change, and Nothing when no row is selected or after Cancel.
    ''' </summary>
    Public SelectedLender As services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PARTY
    ''' <summary>
    ''' Must be assigned before the form loads, because Load binds it directly and the filter
    ''' queries it.
    ''' </summary>
    Public myLenders As List(Of services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PARTY)

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' Closing leaves SelectedLender as whatever the last selection change set, so an empty
        ' grid gives Nothing.
        Me.Close()
    End Sub

    Private Sub JALROVIOLender_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        uxMyLenders.DataSource = myLenders
    End Sub

    Private Sub uxMyLenders_SelectionChanged(sender As Object, e As EventArgs) Handles uxMyLenders.SelectionChanged
        ' Reset first so that a grid with no selected rows falls through to the clearing branch
        ' below.
        SelectedLender = Nothing
        If uxMyLenders.SelectedRows IsNot Nothing AndAlso uxMyLenders.SelectedRows.Count > 0 Then
            SelectedLender = uxMyLenders.SelectedRows(0).DataBoundItem
        End If

        ' If no selection, just clear values and leave
        If SelectedLender Is Nothing Then
            txtLendName.Text = String.Empty
            txtlendClause.Text = String.Empty
            txtAttention.Text = String.Empty
            txtAddLine1.Text = String.Empty
            txtAddLine2.Text = String.Empty
            txtCity.Text = String.Empty
            txtState.Text = String.Empty
            txtZip.Text = String.Empty
            txtEmail.Text = String.Empty
            txtPhone.Text = String.Empty
            txtFax.Text = String.Empty
            Exit Sub
        End If

        ' Scrub any selected user values if selected more than once
        txtLendName.Text = SelectedLender.PartyName
        ' Attention, email, phone and fax are blanked here because only the name-value pairs below
        ' can fill them.
        txtAttention.Text = String.Empty  ' NormalBorrowerParty does not have Contact 9-27-22
        txtAddLine1.Text = SelectedLender.AddressLineText
        txtAddLine2.Text = SelectedLender.AddressAdditionalLineText
        txtCity.Text = SelectedLender.CityName
        txtState.Text = SelectedLender.StateCode
        txtZip.Text = SelectedLender.PlusFourZipCode
        txtEmail.Text = String.Empty
        txtPhone.Text = String.Empty
        txtFax.Text = String.Empty

        'ensure Lender Clause, Attn, phone, fax, and email are all cleared
        txtlendClause.Text = String.Empty
        txtAttention.Text = String.Empty

        ' Dig through the Name Value pairs to find the additional info
        If SelectedLender.AGENTNET_NAME_VALUES IsNot Nothing AndAlso SelectedLender.AGENTNET_NAME_VALUES.AGENTNET_NAME_VALUE IsNot Nothing Then
            For Each item In SelectedLender.AGENTNET_NAME_VALUES.AGENTNET_NAME_VALUE
                Select Case item.Name.Trim
                    Case "LenderAttentionName"
                        txtAttention.Text = item.Value
                    Case "LenderClause"
                        txtlendClause.Text = item.Value
                    Case "LenderPhoneNumber"
                        txtPhone.Text = item.Value
                    Case "LenderFaxNumber"
                        txtFax.Text = item.Value
                    Case "LenderEmailAddress"
                        txtEmail.Text = item.Value
                End Select
            Next
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SelectedLender = Nothing ' Cancelled = clear selection
        Me.Close()
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' A filter of only spaces is not empty, so it keeps only names that contain a space.
        If txtFilterName.Text = String.Empty Then
            uxMyLenders.DataSource = myLenders
        Else
            ' OrdinalIgnoreCase search from index 0: "bank" matches "First BANK" at index 6, while
            ' "Bancorp" gives -1 and is dropped. ToList builds a new list of the same party
            ' objects.
            Dim FilteredLenders = (From a In myLenders Where a.PartyName.IndexOf(txtFilterName.Text, 0, StringComparison.OrdinalIgnoreCase) > -1).ToList
            uxMyLenders.DataSource = FilteredLenders
        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' Rebinds the full list but leaves the filter text as typed.
        uxMyLenders.DataSource = myLenders
    End Sub
End Class
