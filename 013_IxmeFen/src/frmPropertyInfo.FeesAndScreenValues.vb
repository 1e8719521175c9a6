' Moves one property record between the form's controls and the shared prop object, and picks the
' recording-fee rules that apply to the entered location. Selecting an entry in cboProperty first
' saves the property already on screen through SaveScreenValues and then fills the controls
' through LoadScreenValues. previousProperty holds the ID of the property on screen, and -1 means
' nothing is waiting to be saved. GetTaxRecordingCalculations runs after each load and on city or
' county changes. It fills scTax, and scTax drives the tax-category list, the government recording
' label and the plat map labels.
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models
Imports CALMENO.BLL
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.UI
Imports System.IO
Partial Public Class frmPropertyInfo
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Copies the SUBCONDO selected in cboSubcondo into the address and plat fields. The parcel ID
    ''' is replaced only when the subcondo has a non-empty one, so an existing parcel ID survives a
    ''' subcondo that lacks one. SelectedItem must be a SUBCONDO; Nothing fails at .NAME.
    ''' </summary>
    Private Sub FillInSubcondo()
        Dim selectedSubcondo As SUBCONDO
        selectedSubcondo = CType(cboSubcondo.SelectedItem, SUBCONDO)
        txtSubCondo.Text = selectedSubcondo.NAME
        txtZip.Text = selectedSubcondo.ZIP
        cboStates.Text = selectedSubcondo.[STATE]
        cboCity.Text = selectedSubcondo.CITY
        cboCounty.Text = selectedSubcondo.COUNTY
        If selectedSubcondo.PARCELID <> String.Empty Then
            txtParcelID.Text = selectedSubcondo.PARCELID
        End If
        txtPage.Text = selectedSubcondo.PAGENO
        txtBook.Text = selectedSubcondo.BOOKNO

        selectedSubcondo = Nothing
    End Sub

    ''' <summary>
    ''' Sets scTax to the most specific matching record, trying state+county+city, then
    ''' state+county+township, then state+county, then the default record. Example: city set and
    ''' township blank, and the city lookup misses, so the township step is skipped and county alone
    ''' is tried. The guards test the sPROP fields while the lookups use the sCurrent fields;
    ''' GetTaxRecordingCalculations fills both from the same controls before calling here.
    ''' </summary>
    Public Sub GetStateRecordingFees()

        Dim stateCountyBll As StateCountyBLL
        stateCountyBll = New StateCountyBLL(dataPath.StateCountyPath, dbEngine)

        'If there are instructions for state and county AND city combo then get it
        If sPROPCITY <> String.Empty Then
            ' The state name is turned into its abbreviation by Helper.GetStateAbbr for every
            ' lookup.
            scTax = stateCountyBll.GetRecord(Helper.GetStateAbbr(sCurrentState), sCurrentCounty, sCurrentCity)
            If scTax IsNot Nothing Then Exit Sub
        End If

        'If there are instructions for state and county AND townshp combo then get it
        If sPROPTWNSHP <> String.Empty Then
            scTax = stateCountyBll.GetRecord(Helper.GetStateAbbr(sCurrentState), sCurrentCounty, sCurrentTwnshp)
            If scTax IsNot Nothing Then Exit Sub
        End If

        scTax = stateCountyBll.GetRecord(Helper.GetStateAbbr(sCurrentState), sCurrentCounty, String.Empty)

        ' GetTaxRecordingCalculations reads scTax.STATEABBR straight after this, so this fallback
        ' is what leaves scTax set when no location record matches.
        If scTax Is Nothing Then
            scTax = stateCountyBll.GetDefaultValueRecord()
        End If

    End Sub

    ''' <summary>
    ''' Skipped while bloading is set. The work is redone only when state, county, city or township
    ''' differs from the values used for the last lookup, so repeated change events for the same
    ''' location do nothing.
    ''' </summary>
    Private Sub GetTaxRecordingCalculations()

        If bloading Then Exit Sub

        sPROPSTATE = cboStates.Text
        sPROPCOUNTY = cboCounty.Text
        sPROPCITY = cboCity.Text
        sPROPTWNSHP = txtTownship.Text

        ' The comparison ignores case, so "ohio" against "Ohio" counts as unchanged.
        If String.Equals(sPROPSTATE, sCurrentState, StringComparison.OrdinalIgnoreCase) AndAlso
                String.Equals(sPROPCOUNTY, sCurrentCounty, StringComparison.OrdinalIgnoreCase) AndAlso
                String.Equals(sPROPCITY, sCurrentCity, StringComparison.OrdinalIgnoreCase) AndAlso
                String.Equals(sPROPTWNSHP, sCurrentTwnshp, StringComparison.OrdinalIgnoreCase) Then
            Exit Sub
        End If

        ' The new location is stored before the lookup so the next call can detect that nothing
        ' changed.
        sCurrentState = cboStates.Text
        sCurrentCounty = cboCounty.Text
        sCurrentCity = cboCity.Text
        sCurrentTwnshp = txtTownship.Text

        Dim stateCountyBLL As New StateCountyBLL(dataPath.StateCountyPath, dbEngine)
        ' Seeds scTax with the default record; GetStateRecordingFees then replaces it with the
        ' most specific match it finds.
        scTax = stateCountyBLL.GetDefaultValueRecord

        'Get Instruction based on State, County, City/Township
        GetStateRecordingFees()
        ' lblGovernmentRecording is shown only when the chosen record has an empty STATEABBR.
        If scTax.STATEABBR = String.Empty Then
            lblGovernmentRecording.Visible = True
        Else
            lblGovernmentRecording.Visible = False
        End If

        Dim cc As RadDropDownList
        cc = cboTaxCategory
        'Tax Category
        If scTax.DSLRCG1204 = "T" Then
            lblTaxCategory.Visible = True
            cc.Enabled = True
            cc.Visible = True

            ' Read before Items.Clear, because any SelectedValueChanged raised while the list is
            ' rebuilt runs cboTaxCategory_Leave, and that handler overwrites prop.TAXCATNM with
            ' the combo text.
            Dim storedTaxCategory As String = prop.TAXCATNM
            cc.Items.Clear()

            If scTax.DESC1204_1 <> String.Empty Then
                cc.Items.Add(scTax.DESC1204_1 & ";")
            End If

            If scTax.DESC1204_2 <> String.Empty Then
                cc.Items.Add(scTax.DESC1204_2 & ";")
            End If

            If scTax.DESC1204_3 <> String.Empty Then
                cc.Items.Add(scTax.DESC1204_3 & ";")
            End If

            If scTax.DESC1204_4 <> String.Empty Then
                cc.Items.Add(scTax.DESC1204_4 & ";")
            End If

            ' An empty stored category selects the first item. Chr(0) clears the selected text.
            ' Any other value is put back as the selected text. With no descriptions the combo
            ' stays visible but disabled.
            If cc.Items.Count > 0 Then
                If storedTaxCategory = String.Empty Then
                    cc.SelectedIndex = 0
                Else
                    If storedTaxCategory = Chr(0) Then
                        cc.SelectedText = String.Empty
                    Else
                        cboTaxCategory.SelectedText = storedTaxCategory
                    End If
                End If

            Else
                cc.Enabled = False
            End If

            cc = Nothing

        Else
            lblTaxCategory.Visible = False
            cboTaxCategory.Visible = False
        End If

        ' Instrument mode relabels the plat field "Inst/Bk:", hides the page label and box, and
        ' erases the page text. The early exit skips the label reset below.
        If scTax.USEINSTRMT = True Then
            _lblPlatMap_2.Text = "Inst/Bk:"
            _lblPlatMap_1.Visible = False
            txtPage.Text = String.Empty
            txtPage.Visible = False
            Me.fraPlat.Refresh()
            Exit Sub
        End If

        _lblPlatMap_2.Text = legal.sSFLglBookDescription & ":"
        _lblPlatMap_1.Visible = True
        txtPage.Visible = True

        Me.fraPlat.Refresh()

    End Sub

    ''' <summary>
    ''' Resets updateBSAddress and samePropAddress to 0, so a buyer or seller address choice made
    ''' for the previous property is not applied when SaveScreenValues runs for this one.
    ''' </summary>
    Private Sub LoadScreenValues()
        bLoadingData = True
        updateBSAddress = 0
        samePropAddress = 0

        txtParcelID.Text = prop.PARCELID
        cboPropType.SelectedValue = prop.PROPTYPE
        txtStreet.Text = prop.PROPSTREET
        txtZip.Text = prop.PROPZIP
        cboStates.SelectedValue = prop.PROPSTATE
        cboCity.Text = prop.PROPCITY
        cboCounty.Text = prop.PROPCOUNTY
        txtTownship.Text = prop.PROPTWNSHP
        txtSubCondo.Text = prop.SUBDCONDO
        txtBook.Text = prop.BOOKNO
        txtPage.Text = prop.PAGENO
        txtLot.Text = prop.LOTNO
        txtBlock.Text = prop.BLOCKNO
        txtUnit.Text = prop.UNITNO
        txtWeek.Text = prop.WEEKNO
        txtDistrict.Text = prop.DISTRICT
        txtSection.Text = prop.SECTION
        txtLandLot.Text = prop.LANDLOT
        cboTaxCategory.SelectedValue = prop.TAXCATNM
        ' An empty short legal clicks cmdReloadLegal to compose one. Otherwise the stored text is
        ' shown with Tag "Loading" and also kept in sSystemComposedShortFormLegal.
        If prop.SHORTLEGAL = String.Empty Then
            cmdReloadLegal.PerformClick()
        Else
            txtShortLegal.Tag = "Loading"
            txtShortLegal.Text = prop.SHORTLEGAL
            sSystemComposedShortFormLegal = txtShortLegal.Text
        End If


        If String.IsNullOrEmpty(prop.PROPTAXYR) Then
            txtPropertyTaxYear.SetToNullValue()
        Else
            ' The year is stored as text while the control holds a date, so today is shifted by
            ' the year difference. Example: a year five years back gives today's month and day,
            ' five years earlier. Non-numeric text makes CInt throw.
            txtPropertyTaxYear.Value = DateTime.Today.AddYears(CInt(prop.PROPTAXYR) - DateTime.Today.Year)
        End If

        txtTax.Text = prop.CTYTAXBASE
        txtLand.Value = prop.ASESLAND
        txtImprovements.Value = prop.ASESIMPROV
        txtOther.Value = prop.ASESOTHER
        txtTotal.Value = prop.ASESTOTAL
        txtTaxesShown.Text = prop.ASESTAXES
        txtOtherInfo.Text = prop.ASESINFO

        bLoadingData = False

        ' Runs after bLoadingData is cleared.
        CheckBuyerSellerAddress()

    End Sub

    ''' <summary>
    ''' Does nothing when previousProperty is -1. It resets previousProperty to -1 at the end, so a
    ''' second call with no new load saves nothing.
    ''' </summary>
    Private Sub SaveScreenValues()

        If previousProperty = -1 Then Exit Sub

        Dim propertyBll As New CALMENO.BLL.PropertyBLL(dataPath.DatabasesPath, dbEngine)

        prop.PARCELID = txtParcelID.Text

        prop.PROPTYPE = cboPropType.Text

        prop.PROPSTREET = txtStreet.Text
        prop.PROPCITY = cboCity.Text
        ' The "Please Select" placeholder is saved as an empty state. An empty UWSTUSE on ccMaster
        ' is filled from the property state.
        prop.PROPSTATE = IIf(cboStates.Text.Contains("Please Select"), "", cboStates.Text)
        If FileInfo.Instance.ccMaster.UWSTUSE = String.Empty Then
            FileInfo.Instance.ccMaster.UWSTUSE = prop.PROPSTATE
        End If
        ' Cleans up the zip mask. Underscores are removed, and a trailing "-" means there is no
        ' plus-four, so hyphens are dropped. Example: "12345-____" becomes "12345-", then "12345".
        prop.PROPZIP = txtZip.Text.Replace("_", "")
        If prop.PROPZIP.EndsWith("-") Then
            prop.PROPZIP = prop.PROPZIP.Replace("-", "")
        End If
        prop.PROPCOUNTY = cboCounty.Text
        prop.PROPTWNSHP = txtTownship.Text

        prop.BOOKNO = txtBook.Text
        prop.PAGENO = txtPage.Text
        prop.LOTNO = txtLot.Text
        prop.BLOCKNO = txtBlock.Text
        prop.UNITNO = txtUnit.Text
        prop.WEEKNO = txtWeek.Text
        prop.SUBDCONDO = txtSubCondo.Text
        prop.SECTION = txtSection.Text
        prop.LANDLOT = txtLandLot.Text
        prop.DISTRICT = txtDistrict.Text

        ' Trailing spaces are trimmed before StringStrippedTrailing is given vbCrLf; the two
        ' assessment memo fields below get the same treatment.
        prop.SHORTLEGAL = StringStrippedTrailing(RTrim(txtShortLegal.Text), vbCrLf)

        ' An empty control stores ""; otherwise only the year number is stored, as text.
        If txtPropertyTaxYear.Value = Nothing Then
            prop.PROPTAXYR = ""
        Else
            prop.PROPTAXYR = txtPropertyTaxYear.Value.Year
        End If
        prop.CTYTAXBASE = txtTax.Text
        prop.ASESLAND = txtLand.DecimalValue
        prop.ASESIMPROV = txtImprovements.DecimalValue
        prop.ASESOTHER = txtOther.DecimalValue
        prop.ASESTOTAL = txtTotal.DecimalValue
        prop.ASESTAXES = StringStrippedTrailing(RTrim(txtTaxesShown.Text), vbCrLf)
        prop.ASESINFO = StringStrippedTrailing(RTrim(txtOtherInfo.Text), vbCrLf)

        ' The ID comes from previousProperty, which is the property that was on screen, not the
        ' new selection.
        prop.PROPIDENT = CInt(previousProperty)
        prop.TAXCATNM = cboTaxCategory.Text

        ' A failed update only shows a message; the buyer/seller and commitment writes below still
        ' run.
        If Not propertyBll.UpdateRecord(prop, FileInfo.Instance.CurrentFileNo) Then
            MsgBox("Error updating property record. Please try again", MsgBoxStyle.Critical, Text)
        End If

        ' A value of 1 copies the saved address onto the buyer with BSORDER 1 and BSFLAG "B", and
        ' 2 does the same for that seller. Any other value leaves both alone. Only that one record
        ' is sent to UpdateRecord, and nothing happens if it is not found.
        If updateBSAddress = 1 Then
            Dim buyer = FileInfo.Instance.BSINFO.Where(Function(i) If(i.BSORDER = 1, True, False) AndAlso i.BSFLAG = "B").FirstOrDefault

            If buyer IsNot Nothing Then

                buyer.BSSTREET = prop.PROPSTREET
                buyer.BSCITY = prop.PROPCITY
                buyer.BSSTATE = prop.PROPSTATE
                buyer.BSZIP = prop.PROPZIP

                Dim bsinfoList As List(Of BSINFO) = New List(Of BSINFO)
                bsinfoList.Add(buyer)
                Dim bsbll As New BsInfoBLL(dataPath.DatabasesPath, dbEngine)

                If Not bsbll.UpdateRecord(bsinfoList, FileInfo.Instance.CurrentFileNo) Then
                    MsgBox("Error updating Buyer record. Please try again", MsgBoxStyle.Critical, Text)
                End If
            End If
        ElseIf updateBSAddress = 2 Then
            Dim seller = FileInfo.Instance.BSINFO.Where(Function(i) If(i.BSORDER = 1, True, False) AndAlso i.BSFLAG = "S").FirstOrDefault

            If seller IsNot Nothing Then

                seller.BSSTREET = prop.PROPSTREET
                seller.BSCITY = prop.PROPCITY
                seller.BSSTATE = prop.PROPSTATE
                seller.BSZIP = prop.PROPZIP

                Dim bsinfoList As List(Of BSINFO) = New List(Of BSINFO)
                bsinfoList.Add(seller)
                Dim bsbll As New BsInfoBLL(dataPath.DatabasesPath, dbEngine)

                If Not bsbll.UpdateRecord(bsinfoList, FileInfo.Instance.CurrentFileNo) Then
                    MsgBox("Error updating Seller record. Please try again", MsgBoxStyle.Critical, Text)
                End If
            End If
        End If

        ' Ticommits, Tilender and TIOwner are each loaded for the current file, or created with
        ' fileNo set. Each gets UWCODE, UWAREA and UWSTUSE (stored as UWSTATE) from ccMaster.
        ' Lender and owner also get AGENTCODE and BATCHID. Each is then saved with
        ' AddUpdateRecord.
        If FileInfo.Instance.ccMaster IsNot Nothing Then
            Dim airegionCommitiment As Models.Ticommits = New CALMENO.BLL.TICommitsBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
            If airegionCommitiment Is Nothing Then
                airegionCommitiment = New Models.Ticommits
                airegionCommitiment.fileNo = FileInfo.Instance.CurrentFileNo
            End If
            airegionCommitiment.UWCODE = FileInfo.Instance.ccMaster.UWCODE
            airegionCommitiment.UWSTATE = FileInfo.Instance.ccMaster.UWSTUSE
            airegionCommitiment.UWAREA = FileInfo.Instance.ccMaster.UWAREA
            Dim bs As TICommitsBLL = New TICommitsBLL(dataPath.DatabasesPath, dbEngine)
            bs.AddUpdateRecord(airegionCommitiment, FileInfo.Instance.CurrentFileNo)

            Dim aiLenderObj As Models.Tilender = New CALMENO.BLL.TILendersBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
            If aiLenderObj Is Nothing Then
                aiLenderObj = New Models.Tilender
                aiLenderObj.fileNo = FileInfo.Instance.CurrentFileNo
            End If
            aiLenderObj.UWCODE = FileInfo.Instance.ccMaster.UWCODE
            aiLenderObj.UWSTATE = FileInfo.Instance.ccMaster.UWSTUSE
            aiLenderObj.UWAREA = FileInfo.Instance.ccMaster.UWAREA
            aiLenderObj.AGENTCODE = FileInfo.Instance.ccMaster.AGENTCODE
            aiLenderObj.BATCHID = FileInfo.Instance.ccMaster.BATCHID
            Dim bsLender As TILendersBLL = New TILendersBLL(dataPath.DatabasesPath, dbEngine)
            bsLender.AddUpdateRecord(aiLenderObj, FileInfo.Instance.CurrentFileNo)

            Dim aiownerObj As Models.TIOwner = New CALMENO.BLL.TIOwnersBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
            If aiownerObj Is Nothing Then
                aiownerObj = New Models.TIOwner
                aiownerObj.fileNo = FileInfo.Instance.CurrentFileNo
            End If
            aiownerObj.UWCODE = FileInfo.Instance.ccMaster.UWCODE
            aiownerObj.UWSTATE = FileInfo.Instance.ccMaster.UWSTUSE
            aiownerObj.UWAREA = FileInfo.Instance.ccMaster.UWAREA
            aiownerObj.AGENTCODE = FileInfo.Instance.ccMaster.AGENTCODE
            aiownerObj.BATCHID = FileInfo.Instance.ccMaster.BATCHID
            Dim bsOwner As TIOwnersBLL = New TIOwnersBLL(dataPath.DatabasesPath, dbEngine)
            bsOwner.AddUpdateRecord(aiownerObj, FileInfo.Instance.CurrentFileNo)
        End If

        previousProperty = -1

    End Sub

    ''' <summary>
    ''' Despite the Leave name, this runs on every SelectedValueChanged and keeps prop.TAXCATNM in
    ''' step with the combo text.
    ''' </summary>
    Private Sub cboTaxCategory_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTaxCategory.SelectedValueChanged
        prop.TAXCATNM = cboTaxCategory.Text
    End Sub

    ''' <summary>
    ''' City and county changes rerun the recording lookup. Its own unchanged-location check makes
    ''' repeated events cost nothing.
    ''' </summary>
    Private Sub cboCity_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCity.SelectedValueChanged
        GetTaxRecordingCalculations()
    End Sub

    Private Sub cboCounty_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCounty.SelectedValueChanged
        GetTaxRecordingCalculations()
    End Sub

    ''' <summary>
    ''' Saves and clears the property on screen before switching, then records the new ID. propIndex
    ''' is one-based: the third item has SelectedIndex 2 and propIndex 3.
    ''' </summary>
    Private Sub cboProperty_ItemChange(sender As Object, e As EventArgs) Handles cboProperty.SelectedIndexChanged

        If cboProperty.SelectedItem Is Nothing Then Exit Sub

        uxPropertyAddress.Text = ""

        If previousProperty <> -1 Then
            SaveScreenValues()
            ClearFields()
        End If

        previousProperty = CInt(cboProperty.SelectedValue)
        propIndex = cboProperty.SelectedIndex + 1

        prop = props.Where(Function(p) p.PROPIDENT = previousProperty).SingleOrDefault

        ' An ID missing from props shows a message and resets previousProperty to -1, so nothing
        ' is saved for it. The entry is then removed from the combo.
        If prop Is Nothing Then
            ClearFields()
            MsgBox("Property ID " & previousProperty & "  Index " & cboProperty.SelectedIndex + 1 & " Not Found...", MsgBoxStyle.Critical, Text)
            previousProperty = -1
            cboProperty.Items.Remove(cboProperty.SelectedItem)
        Else
            LoadScreenValues()
            ' An empty subdivision text puts cboSubcondo in the tab order with a black label;
            ' otherwise it is skipped and its label greyed.
            If Trim(txtSubCondo.Text) = String.Empty Then
                cboSubcondo.TabStop = True
                lblSubdivisionCondoIndex.ForeColor = Color.Black
            Else
                cboSubcondo.TabStop = False
                lblSubdivisionCondoIndex.ForeColor = ColorTranslator.FromOle(11119017)
            End If

            ' Focus moves to the parcel ID only for the first property, and only when that box is
            ' enabled.
            If txtParcelID.Enabled AndAlso cboProperty.SelectedIndex = 0 Then txtParcelID.Focus()
        End If

        currentPropertyIndex = cboProperty.SelectedIndex

        ' Runs whether or not the property was found.
        GetTaxRecordingCalculations()
    End Sub

    ''' <summary>
    ''' Backspace or Delete clears the whole state text and the selection, not a single character.
    ''' </summary>
    Private Sub cboStates_KeyDown(sender As Object, e As KeyEventArgs) Handles cboStates.KeyDown
        Select Case e.KeyCode
            Case Keys.Back, Keys.Delete
                Me.cboStates.Text = String.Empty
                Me.cboStates.SelectedItem = Nothing
        End Select
    End Sub
End Class
