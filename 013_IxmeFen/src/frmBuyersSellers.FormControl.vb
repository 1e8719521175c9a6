' Moves one buyer or seller record between the shared fields bs and corp and the form's entity,
' address, contact and corporate controls, and shows the memo-name text for the current tab.
' DisplayBuyerSellerAddress clears the controls through InitializeAddress, picks the record from
' buyers or sellers by grid row and iCurrentTab, and fills the controls. SaveCurrentData later
' writes the controls back into bs, finds or creates the matching BSCORP row, and puts the record
' back in its list. The display and save methods act only once bFormLoaded is set, and
' SaveCurrentData depends on the bs and iCurrentBSOrder left by the last display, then clears bs
' and corp.
#Region "Imports"

Imports System.Drawing.Text
Imports CALMENO.BLL.BusinessLogic
Imports CALMENO.DAL.EDMX
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI

#End Region

Partial Friend Class frmBuyersSellers
    Inherits Telerik.WinControls.UI.RadForm


#Region "Form Control"
    ''' <summary>
    ''' Fills the address controls from the record under the grid's current row. Tab 0 reads from
    ''' buyers and any other tab from sellers. Every exit path restores bDataLoading to the value it
    ''' had on entry, so a call nested inside another loading step keeps the outer flag raised.
    ''' </summary>
    Private Sub DisplayBuyerSellerAddress()
        ' Before the form is loaded nothing happens, not even the clearing below.
        If bFormLoaded Then
            ' Clear and Exit if no data
            InitializeAddress()
            ' The caller's flag is kept so it can be restored on every exit, not simply reset to
            ' False.
            Dim bData As Boolean = bDataLoading
            bDataLoading = True ' to prevent changes to fields when loading
            If BSGrid.CurrentRow Is Nothing Then
                SetAddressControlsEnabled(False)
                bDataLoading = bData
                Exit Sub
            End If
            'load the bs variable
            If iCurrentTab = 0 Then
                ' A row index past the end of the list leaves bs as it already was, so the Nothing
                ' check below also catches a grid row with no matching record.
                If BSGrid.CurrentRow.Index <= buyers.Count - 1 Then
                    bs = buyers(BSGrid.CurrentRow.Index)
                    iCurrentBSOrder = bs.BSORDER
                End If
            Else
                If BSGrid.CurrentRow.Index <= sellers.Count - 1 Then
                    bs = sellers(BSGrid.CurrentRow.Index)
                    iCurrentBSOrder = bs.BSORDER
                End If
            End If
            If bs Is Nothing Then
                SetAddressControlsEnabled(False)
                bDataLoading = bData
                Exit Sub
            End If
            ' SingleOrDefault yields Nothing when no BSCORP row matches this record's flag and
            ' order, and throws if more than one matches.
            corp = (From c As BSCORP In bsCorp
                Where c.CORPFLAG = bs.BSFLAG AndAlso c.CORPORDER = bs.BSORDER
                Select c).SingleOrDefault

            'display
            SetAddressControlsEnabled(True)
            ' VB's = treats Nothing as equal to String.Empty, so a record with no type at all is
            ' also stored as "M".
            If bs.BSTYPE = String.Empty Then
                bs.BSTYPE = "M"
            End If
            ' A type other than M, W or C selects no option here, so the first option set by
            ' InitializeAddress stays on.
            Select Case bs.BSTYPE
                Case "M"
                    _optEntityType_0.ToggleState = ToggleState.On
                Case "W"
                    _optEntityType_1.ToggleState = ToggleState.On
                Case "C"
                    _optEntityType_2.ToggleState = ToggleState.On
            End Select
            ' Only the third option ("C") switches the form into corporate mode, which also sets
            ' the tax-number mask.
            EnableDisableCorp(_optEntityType_2.ToggleState = ToggleState.On)
            cboSalutations.Text = bs.BSPREFIX
            txtFirstName.Text = bs.BSFIRST
            txtMiddleName.Text = bs.BSMIDDLE
            txtLastName.Text = bs.BSLASTNAME
            txtSuffix.Text = bs.BSSUFFIX
            ' A corporation shows the BSCORP name rather than BSNAME, and the frame caption stays
            ' empty when no BSCORP row was found.
            If bs.BSTYPE = "C" Then
                txtTaxNumber.Mask = "99-99999999"
                If Not corp Is Nothing Then
                    txtFullName.Text = corp.CORPNAME
                    fraBuyerSellerInfo.Text = corp.CORPNAME
                End If
            Else
                txtFullName.Text = bs.BSNAME
                fraBuyerSellerInfo.Text = bs.BSNAME
                txtTaxNumber.Mask = "999-99-9999"
            End If
            cboJoiningPhrases.Text = bs.BSJOINING
            chkForeignAddress.CheckState = CheckState.Unchecked
            ' Only a stored value that converts to 1 counts as foreign. SaveCurrentData writes the
            ' checkbox's CheckState, and Checked converts to 1.
            If Not bs.BSFOREIGN Is Nothing Then
                If Convert.ToInt32(bs.BSFOREIGN) = 1 Then chkForeignAddress.CheckState = CheckState.Checked
            End If
            ' A foreign address keeps the whole address in BSSTREET and leaves city, state and zip
            ' blank, matching how SaveCurrentData stores it.
            If chkForeignAddress.CheckState = CheckState.Checked Then
                txtForeignStreet.Text = bs.BSSTREET
                txtStreet.Text = String.Empty
                cboCity.Text = String.Empty
                cboStates.Text = String.Empty
                txtZip.Value = String.Empty
            Else
                txtStreet.Text = bs.BSSTREET
                cboCity.Text = bs.BSCITY
                cboStates.Text = bs.BSSTATE
                txtZip.Value = bs.BSZIP
                txtForeignStreet.Text = String.Empty
            End If
            txtAttachment.Text = bs.BSATTACH
            _txtEmail_0.Text = bs.BSEMAIL1
            _txtEmail_1.Text = bs.BSEMAIL2
            _txtEmail_2.Text = bs.BSEMAIL3
            EmailSync()
            _txtPhone_0.Value = bs.BSPHONE1
            _txtExt_0.Text = bs.BSPHONE1EX
            _cboPhoneType_0.Text = bs.BSPHONE1TY
            _txtPhone_1.Value = bs.BSPHONE2
            _txtExt_1.Text = bs.BSPHONE2EX
            _cboPhoneType_1.Text = bs.BSPHONE2TY
            _txtPhone_2.Value = bs.BSPHONE3
            _txtExt_2.Text = bs.BSPHONE3EX
            _cboPhoneType_2.Text = bs.BSPHONE3TY
            PhoneNumberSync()
            txtSignHud.Text = bs.BSSIGNHUD
            txtTaxNumber.Value = bs.BSSSNTAXID
            ' A BSCORP row left over from a record that is no longer type C is dropped from
            ' buyersCorp or sellersCorp, chosen by BSFLAG "B". Its fields are not shown.
            If Not corp Is Nothing Then
                'Remove corp record if entity is not corp anymore.
                If Not bs.BSTYPE = "C" Then
                    If bs.BSFLAG = "B" Then
                        buyersCorp.Remove(corp)
                    Else
                        sellersCorp.Remove(corp)
                    End If
                Else
                    'set corp info
                    cboCorpStateOfIncorporation.Text = corp.CORPSTATE
                    _txtCorpSigning_0.Text = corp.CORPSIGN1
                    _txtCorpTitle_0.Text = corp.CORPTITLE1
                    _txtCorpSubName_0.Text = corp.CORPSUBNM1
                    _txtCorpSigning_1.Text = corp.CORPSIGN2
                    _txtCorpTitle_1.Text = corp.CORPTITLE2
                    _txtCorpSubName_1.Text = corp.CORPSUBNM2
                    _txtCorpSigning_2.Text = corp.CORPSIGN3
                    _txtCorpTitle_2.Text = corp.CORPTITLE3
                    _txtCorpSubName_2.Text = corp.CORPSUBNM3
                End If
                ' Runs both after filling the corporate fields and after removing a stale row.
                CorporateSync()
            End If
            bDataLoading = bData
        End If
    End Sub

    ''' <summary>
    ''' Shows the names memo chosen by the _optNames options, using the B-prefixed master fields on
    ''' tab 0 and the S-prefixed fields otherwise. It also shows the matching pronoun
    ''' acknowledgment.
    ''' </summary>
    Private Sub DisplayBuyerSellerMemoNames()
        If bFormLoaded Then
            Dim bData As Boolean = bDataLoading
            bDataLoading = True ' to prevent changes to fields when loading
            txtNames.Text = String.Empty
            If iCurrentTab = 0 Then
                ' Select Case on ToggleState.On matches the first option whose state is On. Only
                ' that option gets a tab stop, and when none is on the names box stays empty.
                Select Case ToggleState.On
                    Case _optNames_0.ToggleState : _optNames_0.TabStop = True : _optNames_1.TabStop = False : _optNames_2.TabStop = False : txtNames.Text = FileInfo.Instance.ccMaster.BNAMES
                    Case _optNames_1.ToggleState : _optNames_0.TabStop = False : _optNames_1.TabStop = True : _optNames_2.TabStop = False : txtNames.Text = FileInfo.Instance.ccMaster.BNAMESJOIN
                    Case _optNames_2.ToggleState : _optNames_0.TabStop = False : _optNames_1.TabStop = False : _optNames_2.TabStop = True : txtNames.Text = FileInfo.Instance.ccMaster.BNAMESAKA
                End Select
                txtPronounAcknowledgment.Text = FileInfo.Instance.ccMaster.BPROACKNOW

            Else
                Select Case ToggleState.On
                    Case _optNames_0.ToggleState : _optNames_0.TabStop = True : _optNames_1.TabStop = False : _optNames_2.TabStop = False : txtNames.Text = FileInfo.Instance.ccMaster.SNAMES
                    Case _optNames_1.ToggleState : _optNames_0.TabStop = False : _optNames_1.TabStop = True : _optNames_2.TabStop = False : txtNames.Text = FileInfo.Instance.ccMaster.SNAMESJOIN
                    Case _optNames_2.ToggleState : _optNames_0.TabStop = False : _optNames_1.TabStop = False : _optNames_2.TabStop = True : txtNames.Text = FileInfo.Instance.ccMaster.SNAMESAKA
                End Select
                txtPronounAcknowledgment.Text = FileInfo.Instance.ccMaster.SPROACKNOW
            End If
            bDataLoading = bData
        End If
    End Sub

    ''' <summary>
    ''' Corporate mode (True) disables the personal name fields and their labels and enables the
    ''' corporate frame and every control in it. False does the reverse.
    ''' </summary>
    Private Sub EnableDisableCorp(ByVal bState As Boolean)
        cboSalutations.Enabled = Not bState
        txtFirstName.Enabled = Not bState
        txtMiddleName.Enabled = Not bState
        txtLastName.Enabled = Not bState
        txtSuffix.Enabled = Not bState
        _lblNames_1.Enabled = Not bState
        _lblNames_2.Enabled = Not bState
        _lblNames_3.Enabled = Not bState
        _lblNames_4.Enabled = Not bState
        ' A corporation gets the 2-8 digit mask and a person gets the 3-2-4 digit mask.
        If bState Then
            txtTaxNumber.Mask = "99-99999999"
        Else
            txtTaxNumber.Mask = "999-99-9999"
        End If
        fraCorporateInfo.Enabled = bState
        For Each C As Control In fraCorporateInfo.Controls
            C.Enabled = bState
        Next
        ' The sync runs only when entering corporate mode.
        If bState Then CorporateSync()
    End Sub

    ''' <summary>
    ''' Maps the selected option in fraEntityTypes to "M", "W" or "C" by control name. Each control
    ''' in that frame is converted to RadRadioButton, so the frame must hold only radio buttons.
    ''' </summary>
    Private Function EntityTypeCode() As String
        For Each C As Control In fraEntityTypes.Controls
            Dim b As RadRadioButton = C
            If b.ToggleState = ToggleState.On Then
                Select Case C.Name
                    Case "_optEntityType_0" : Return "M"
                    Case "_optEntityType_1" : Return "W"
                    Case "_optEntityType_2" : Return "C"
                End Select
            End If
        Next
        ' Returns "M" when no option is on or the selected option's name is not listed above.
        Return "M"
    End Function

    ''' <summary>
    ''' Resets every address, contact and corporate control to blank, with the first entity option
    ''' selected, while bDataLoading is held True so change handlers see a load.
    ''' </summary>
    Private Sub InitializeAddress()
        Dim bData As Boolean = bDataLoading
        bDataLoading = True ' to prevent changes to fields when loading
        fraBuyerSellerInfo.Text = String.Empty
        'Entity Info
        _optEntityType_0.ToggleState = ToggleState.On 'male
        cboSalutations.Text = String.Empty
        txtFirstName.Text = String.Empty
        txtMiddleName.Text = String.Empty
        txtLastName.Text = String.Empty
        txtSuffix.Text = String.Empty
        txtFullName.Text = String.Empty
        cboJoiningPhrases.Text = String.Empty
        chkForeignAddress.ToggleState = ToggleState.Off
        txtStreet.Text = String.Empty : txtStreet.SelectedItem = Nothing
        cboCity.Text = String.Empty
        cboStates.Text = String.Empty
        txtZip.Value = String.Empty
        txtForeignStreet.Text = String.Empty
        '3. Contact Info
        txtAttachment.Text = String.Empty
        _txtPhone_0.Value = String.Empty
        _txtExt_0.Text = String.Empty
        _cboPhoneType_0.Text = String.Empty
        _txtPhone_1.Value = String.Empty
        _txtExt_1.Text = String.Empty
        _cboPhoneType_1.Text = String.Empty
        _txtPhone_2.Value = String.Empty
        _txtExt_2.Text = String.Empty
        _cboPhoneType_2.Text = String.Empty
        _txtEmail_0.Text = String.Empty
        _txtEmail_1.Text = String.Empty
        _txtEmail_2.Text = String.Empty
        txtSignHud.Text = String.Empty
        '6.Corporate Info
        chkForeignAddress.CheckState = CheckState.Unchecked
        txtForeignStreet.Text = String.Empty
        ' Leaves the form in personal mode: name fields are enabled, the corporate frame is
        ' disabled and the SSN-style mask is set.
        EnableDisableCorp(False)
        _txtCorpSigning_0.Text = String.Empty
        _txtCorpSubName_0.Text = String.Empty
        _txtCorpTitle_0.Text = String.Empty
        _txtCorpSigning_1.Text = String.Empty
        _txtCorpSubName_1.Text = String.Empty
        _txtCorpTitle_1.Text = String.Empty
        _txtCorpSigning_2.Text = String.Empty
        _txtCorpSubName_2.Text = String.Empty
        _txtCorpTitle_2.Text = String.Empty
        cboCorpStateOfIncorporation.Text = String.Empty
        bDataLoading = bData
    End Sub

    ''' <summary>
    ''' Writes the controls back into bs, and for type "C" into a BSCORP row in buyersCorp or
    ''' sellersCorp. It then puts bs back in buyers or sellers. Nothing happens when bs is Nothing,
    ''' which is its state right after a previous save.
    ''' </summary>
    Private Sub SaveCurrentData()
        If bFormLoaded Then
            If Not bs Is Nothing Then
                With bs
                    '1. Entity Type 
                    .BSTYPE = EntityTypeCode()
                    .BSPREFIX = cboSalutations.Text.Trim
                    .BSFIRST = txtFirstName.Text.Trim
                    .BSMIDDLE = txtMiddleName.Text.Trim
                    .BSLASTNAME = txtLastName.Text.Trim
                    .BSSUFFIX = txtSuffix.Text.Trim
                    .BSNAME = txtFullName.Text.Trim
                    .BSJOINING = cboJoiningPhrases.Text.Trim
                    '2. Entity Address
                    .BSSSNTAXID = txtTaxNumber.Text
                    .BSVETERAN = False
                    ' CheckState converts to 0 when unchecked and 1 when checked, so only a
                    ' checked box takes the foreign branch below.
                    .BSFOREIGN = chkForeignAddress.CheckState
                    If .BSFOREIGN = 1 Then
                        .BSSTREET = txtForeignStreet.Text.Trim
                        .BSCITY = String.Empty
                        .BSSTATE = String.Empty
                        .BSZIP = String.Empty
                    Else
                        .BSSTREET = txtStreet.Text.Trim
                        .BSCITY = cboCity.Text.Trim
                        .BSSTATE = cboStates.Text.Trim
                        .BSZIP = txtZip.Text
                    End If
                    '3. Contact Info
                    .BSATTACH = txtAttachment.Text.Trim
                    .BSPHONE1 = _txtPhone_0.Text
                    .BSPHONE1EX = _txtExt_0.Text.Trim
                    .BSPHONE1TY = _cboPhoneType_0.Text.Trim
                    .BSPHONE2 = _txtPhone_1.Text
                    .BSPHONE2EX = _txtExt_1.Text.Trim
                    .BSPHONE2TY = _cboPhoneType_1.Text.Trim
                    .BSPHONE3 = _txtPhone_2.Text
                    .BSPHONE3EX = _txtExt_2.Text.Trim
                    .BSPHONE3TY = _cboPhoneType_2.Text.Trim
                    .BSEMAIL1 = _txtEmail_0.Text.Trim
                    .BSEMAIL2 = _txtEmail_1.Text.Trim
                    .BSEMAIL3 = _txtEmail_2.Text.Trim
                    '4. Sign Hud
                    .BSSIGNHUD = txtSignHud.Text.Trim
                    '5. Corp
                    If .BSTYPE = "C" Then
                        ' An existing row is found by matching CORPORDER to BSORDER in the list
                        ' chosen by BSFLAG. If none matches, a new BSCORP is created and flagged
                        ' for insertion.
                        Dim bNewCorp As Boolean = False
                        corp = Nothing
                        If .BSFLAG = "B" Then
                            For Each c In buyersCorp
                                If c.CORPORDER = .BSORDER Then
                                    corp = c
                                    Exit For
                                End If
                            Next
                        Else
                            For Each c In sellersCorp
                                If c.CORPORDER = .BSORDER Then
                                    corp = c
                                    Exit For
                                End If
                            Next
                        End If
                        If corp Is Nothing Then
                            bNewCorp = True
                            corp = New BSCORP
                        End If
                        corp.CORPFILENO = FileInfo.Instance.CurrentFileNo
                        corp.CORPORDER = .BSORDER
                        corp.CORPFLAG = .BSFLAG
                        corp.CORPNAME = txtFullName.Text.Trim
                        corp.CORPSIGN1 = _txtCorpSigning_0.Text.Trim
                        corp.CORPTITLE1 = _txtCorpTitle_0.Text.Trim
                        corp.CORPSUBNM1 = _txtCorpSubName_0.Text.Trim
                        corp.CORPSIGN2 = _txtCorpSigning_1.Text.Trim
                        corp.CORPTITLE2 = _txtCorpTitle_1.Text.Trim
                        corp.CORPSUBNM2 = _txtCorpSubName_1.Text.Trim
                        corp.CORPSIGN3 = _txtCorpSigning_2.Text.Trim
                        corp.CORPTITLE3 = _txtCorpTitle_2.Text.Trim
                        corp.CORPSUBNM3 = _txtCorpSubName_2.Text.Trim
                        corp.CORPSTATE = cboCorpStateOfIncorporation.Text.Trim
                        If bNewCorp Then 'Add corp coded separately so the insert is done at the right index
                            If .BSFLAG = "B" Then
                                If buyersCorp.Count = 0 Then
                                    buyersCorp.Add(corp)
                                Else
                                    ' Order is 1-based and the list is 0-based, so order 3 is
                                    ' inserted at index 2. The index is capped at Count, so the
                                    ' record is appended when fewer records come before it.
                                    buyersCorp.Insert(Math.Min(CInt(.BSORDER) - 1, buyersCorp.Count), corp)
                                End If
                            Else
                                ' Same 1-based order to 0-based index rule as for buyers: order 1
                                ' goes at index 0, and with two records present order 5 is
                                ' appended at index 2.
                                If sellersCorp.Count = 0 Then
                                    sellersCorp.Add(corp)
                                Else
                                    sellersCorp.Insert(Math.Min(CInt(.BSORDER) - 1, sellersCorp.Count), corp)
                                End If
                            End If
                        End If
                    End If
                End With
                '6. Update List
                If bs.BSFLAG = "B" Then
                    ' The record is located by iCurrentBSOrder, the order captured when it was
                    ' displayed, so this save must come before another row is displayed.
                    Dim temp = (From i As BSINFO In buyers
                            Where i.BSORDER = iCurrentBSOrder).FirstOrDefault
                    buyers(buyers.IndexOf(temp)) = bs
                Else
                    Dim temp = (From i As BSINFO In sellers
                        Where i.BSORDER = iCurrentBSOrder).FirstOrDefault
                    sellers(sellers.IndexOf(temp)) = bs
                End If
                ' Clearing bs and corp ensures the next display reloads from the lists and that a
                ' repeated save does nothing.
                bs = Nothing
                corp = Nothing
            End If
        End If
    End Sub

#End Region


End Class
