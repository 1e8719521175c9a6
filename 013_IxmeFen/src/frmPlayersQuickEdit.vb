' Shows a quick-edit form for one party on the current file, with the party type chosen by
' l_iEditWhat. The Load handler sets the captions, hides fields that do not apply to that party
' type, locks inputs unless the client number is C-10377, and copies that party's columns from
' FileInfo.Instance.ccMaster into the controls. License numbers come from the file's disclosure
' record. bLoading is set while the controls are filled and cleared at the end of Load. The Enter
' key moves to the next field like Tab, and closing the form always calls SaveScreenValues before
' the close goes ahead.
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models
Imports IxmeFen.Closers_Choice_Constants
Imports IxmeFen.Closers_Choice_Console_Code
Imports IxmeFen.Closers_Choice_Public_Variables
Imports IxmeFen.Closers_Choice_Routines
Imports IxmeFen.Closers_Choice_Types
Imports IxmeFen.Helper

Partial Public Class frmPlayersQuickEdit
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub frmPlayersQuickEdit_Load(eventSender As [Object], eventArgs As EventArgs) Handles MyBase.Load
        ' A failing statement, such as a read through a missing ccMaster, is skipped and loading
        ' goes on with the next line, so one bad value leaves its control unfilled instead of
        ' stopping the form.
        On Error Resume Next

        binitalized = True

        ' Loads the disclosure record for the current file number; the lender, realtor and
        ' investor cases read license and NMLS values from it after testing it for Nothing.
        cDisclosure = New DisclosureBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)

        ' The button starts hidden and is shown only when the client id appears in the fixed list
        ' of five ids below.
        btnDarwin.Visible = False
        Dim clientsList As List(Of Integer) = New Integer() {591, 133, 787, 708, 644}.ToList()
        If (clientsList.Contains(FileInfo.Instance.tblclient.ClientId)) Then
            btnDarwin.Visible = True
        End If

        ' DisplayMember and ValueMember are set before DataSource so the combo binds once, showing
        ' each item's Value and keeping its Key as the selected value.
        _cboStates_0.DisplayMember = "Value"
        _cboStates_0.ValueMember = "Key"
        _cboStates_0.DataSource = GetStates(True)

        ' The second state combo sits in the CPL frame and gets its own GetStates call instead of
        ' reusing the first combo's list.
        _cboStates_1.DisplayMember = "Value"
        _cboStates_1.ValueMember = "Key"
        _cboStates_1.DataSource = GetStates(True)

        ' Zero means no position has been stored yet, so the saved window position is used; a
        ' nonzero nLeft or nTop is kept as it is.
        If nLeft = 0 Then
            nLeft = windowPosition.Left
        End If
        If nTop = 0 Then
            nTop = windowPosition.Top
        End If

        ' Stays True for the whole fill below and is reset on the last line of Load, which marks
        ' these control assignments as coming from the record and not from the user.
        bLoading = True

        ' Each case sets the window and tab captions, hides the boxes that do not apply, locks
        ' inputs and copies that party's own ccMaster columns. For example, Realtor 1 keeps both
        ' state license boxes but hides both NMLS boxes, while Customer and Searcher hide all four
        ' license boxes.
        Select Case l_iEditWhat

            Case PlayerTypes.iCustomer_Player
                Text = "Edit Customer"
                radPagePlayer.Text = "Customer"
                lblEmail.Visible = False
                txtEMail.Visible = False
                lblNMLSCompany.Visible = False
                txtNMLSCompany.Visible = False
                lblStateLicenseCompany.Visible = False
                txtStateLicenseCompany.Visible = False
                lblNMLSContact.Visible = False
                txtNMLSContact.Visible = False
                lblStateLicenseContact.Visible = False
                txtStateLicenseContact.Visible = False

                ' Customer and Searcher both lock the name box with the nCustomer setting.
                If FileInfo.Instance.ClientNo <> "C-10377" Then LockedInputs.LockedInputsSetup(txtName, LockPlayerDropdowns.nCustomer)

                With FileInfo.Instance.ccMaster
                    txtCode.Text = .CUSTCODE
                    txtName.Text = .CUSTNAME
                    txtStreet1.Text = .CUSTSTRET1
                    txtStreet2.Text = .CUSTSTRET2
                    txtZip.Text = .CUSTZIP
                    ' The state is chosen by its display text, which is why the state combos are
                    ' bound above, before any record values are copied in.
                    _cboStates_0.Text = .CUSTSTATE
                    cboCity.Text = .CUSTCITY
                    txtContact.Text = .CUSTCONTCT
                    txtPhone1.Text = .CUSTPHONE1
                    txtExt1.Text = .CUSTPHEXT1
                    txtPhone2.Text = .CUSTPHONE2
                    txtFax.Text = .CUSTFAX
                    txtContactEmail.Text = .CUSTEMAIL
                End With

            Case PlayerTypes.iLender_Player
                Text = "Edit Lender"
                radPagePlayer.Text = "Lender"
                lblEmail.Visible = False
                txtEMail.Visible = False

                ' The lender case locks the name box with nLender, the same setting the investor
                ' case uses.
                If FileInfo.Instance.ClientNo <> "C-10377" Then LockedInputs.LockedInputsSetup(txtName, LockPlayerDropdowns.nLender)

                With FileInfo.Instance.ccMaster
                    txtCode.Text = .LENDCODE
                    txtName.Text = .LENDNAME
                    txtStreet1.Text = .LENDSTRET1
                    txtStreet2.Text = .LENDSTRET2
                    txtZip.Text = .LENDZIP
                    _cboStates_0.Text = .LENDSTATE
                    cboCity.Text = .LENDCITY
                    txtContact.Text = .LENDCONTCT
                    txtPhone1.Text = .LENDPHONE1
                    txtExt1.Text = .LENDPHEXT1
                    txtPhone2.Text = .LENDPHONE2
                    txtFax.Text = .LENDFAX
                    txtContactEmail.Text = .LENDEMAIL
                    ' CPL fields are filled only in the lender case, and the fraCPL frame that
                    ' holds them is shown only for lenders after the Select.
                    txtCPLName.Text = .CPLNAME
                    txtCPLStreet1.Text = .CPLSTRET1
                    txtCPLStreet2.Text = .CPLSTRET2
                    txtCPLZip.Text = .CPLZIP
                    cboCPLCity.Text = .CPLCITY
                    _cboStates_1.Text = .CPLSTATE

                    ' Without a disclosure record, the four license boxes keep their current text
                    ' and loading still finishes.
                    If cDisclosure IsNot Nothing Then
                        txtNMLSCompany.Text = cDisclosure.LENDNMLSID
                        txtStateLicenseCompany.Text = cDisclosure.LENDSTLIC
                        txtNMLSContact.Text = cDisclosure.LENDCTNMLS
                        txtStateLicenseContact.Text = cDisclosure.LENDSTLICC
                    End If

                End With

            Case PlayerTypes.iRealtor1_Player
                Text = "Edit Realtor 1"
                radPagePlayer.Text = "Realtor 1"
                lblNMLSCompany.Visible = False
                txtNMLSCompany.Visible = False
                lblNMLSContact.Visible = False
                txtNMLSContact.Visible = False
                ' Both realtor cases retitle the contact frame and lock the name box and the agent
                ' e-mail box, using nListingBroker for either realtor.
                fraContact.Text = "Agent Information"
                If FileInfo.Instance.ClientNo <> "C-10377" Then
                    LockedInputs.LockedInputsSetup(txtName, LockPlayerDropdowns.nListingBroker)
                    LockedInputs.LockedInputsSetup(txtContactEmail, LockPlayerDropdowns.nListingBroker)
                End If


                With FileInfo.Instance.ccMaster
                    txtCode.Text = .REALTYCO1
                    txtName.Text = .RLT1NAME
                    txtStreet1.Text = .RLT1STRET1
                    txtStreet2.Text = .RLT1STRET2
                    txtZip.Text = .RLT1ZIP
                    _cboStates_0.Text = .RLT1STATE
                    cboCity.Text = .RLT1CITY
                    ' Realtors fill two e-mail boxes: txtEMail takes RLT1EMAIL and txtContactEmail
                    ' takes RLT1AGTEML. Customer, lender, investor and searcher all hide txtEMail.
                    txtEMail.Text = .RLT1EMAIL
                    txtContact.Text = .RLT1CONTCT
                    txtPhone1.Text = .RLT1PHONE1
                    txtExt1.Text = .RLT1PHEXT1
                    txtPhone2.Text = .RLT1PHONE2
                    txtFax.Text = .RLT1FAX
                    txtContactEmail.Text = .RLT1AGTEML
                    If cDisclosure IsNot Nothing Then
                        txtStateLicenseCompany.Text = cDisclosure.RLT1STLIC
                        txtStateLicenseContact.Text = cDisclosure.RLT1AGTSTL
                    End If

                End With

            Case PlayerTypes.iRealtor2_Player
                Text = "Edit Realtor 2"
                radPagePlayer.Text = "Realtor 2"
                lblNMLSCompany.Visible = False
                txtNMLSCompany.Visible = False
                lblNMLSContact.Visible = False
                txtNMLSContact.Visible = False
                fraContact.Text = "Agent Information"
                If FileInfo.Instance.ClientNo <> "C-10377" Then
                    LockedInputs.LockedInputsSetup(txtName, LockPlayerDropdowns.nListingBroker)
                    LockedInputs.LockedInputsSetup(txtContactEmail, LockPlayerDropdowns.nListingBroker)
                End If
                With FileInfo.Instance.ccMaster
                    txtCode.Text = .REALTYCO2
                    txtName.Text = .RLT2NAME
                    txtStreet1.Text = .RLT2STRET1
                    txtStreet2.Text = .RLT2STRET2
                    txtZip.Text = .RLT2ZIP
                    cboCity.Text = .RLT2CITY
                    _cboStates_0.Text = .RLT2STATE
                    txtEMail.Text = .RLT2EMAIL
                    txtContact.Text = .RLT2CONTCT
                    txtPhone1.Text = .RLT2PHONE1
                    txtExt1.Text = .RLT2PHEXT1
                    txtPhone2.Text = .RLT2PHONE2
                    txtFax.Text = .RLT2FAX
                    txtContactEmail.Text = .RLT2AGTEML
                    If cDisclosure IsNot Nothing Then
                        txtStateLicenseCompany.Text = cDisclosure.RLT2STLIC
                        txtStateLicenseContact.Text = cDisclosure.RLT2AGTSTL
                    End If
                End With

            Case PlayerTypes.iInvestor_Player
                Text = "Edit Investor"
                radPagePlayer.Text = "Investor"
                lblEmail.Visible = False
                txtEMail.Visible = False
                ' The investor case locks its name box with nLender, the same setting the lender
                ' case uses.
                If FileInfo.Instance.ClientNo <> "C-10377" Then LockedInputs.LockedInputsSetup(txtName, LockPlayerDropdowns.nLender)

                With FileInfo.Instance.ccMaster
                    txtCode.Text = .INVTRCODE
                    txtName.Text = .INVTNAME
                    txtStreet1.Text = .INVTSTRET1
                    txtStreet2.Text = .INVTSTRET2
                    txtZip.Text = .INVTZIP
                    cboCity.Text = .INVTCITY
                    _cboStates_0.Text = .INVTSTATE
                    txtContact.Text = .INVTCONTCT
                    txtPhone1.Text = .INVTPHONE1
                    txtExt1.Text = .INVTPHEXT1
                    txtPhone2.Text = .INVTPHONE2
                    txtFax.Text = .INVTFAX
                    txtContactEmail.Text = .INVTEMAIL
                    If cDisclosure IsNot Nothing Then
                        txtNMLSCompany.Text = cDisclosure.INVTNMLSID
                        txtStateLicenseCompany.Text = cDisclosure.INVTSTLIC
                        txtNMLSContact.Text = cDisclosure.INVTCTNMLS
                        txtStateLicenseContact.Text = cDisclosure.INVTSTLICC
                    End If
                End With

            Case PlayerTypes.iSearcher_Player
                Text = "Edit Searcher"
                radPagePlayer.Text = "Searcher"
                lblEmail.Visible = False
                txtEMail.Visible = False
                lblNMLSCompany.Visible = False
                txtNMLSCompany.Visible = False
                lblStateLicenseCompany.Visible = False
                txtStateLicenseCompany.Visible = False
                lblNMLSContact.Visible = False
                txtNMLSContact.Visible = False
                lblStateLicenseContact.Visible = False
                txtStateLicenseContact.Visible = False

                If FileInfo.Instance.ClientNo <> "C-10377" Then LockedInputs.LockedInputsSetup(txtName, LockPlayerDropdowns.nCustomer)
                With FileInfo.Instance.ccMaster
                    txtCode.Text = .SRCHCODE
                    txtName.Text = .SRCHNAME
                    txtStreet1.Text = .SRCHSTRET1
                    txtStreet2.Text = .SRCHSTRET2
                    txtZip.Text = .SRCHZIP
                    cboCity.Text = .SRCHCITY
                    _cboStates_0.Text = .SRCHSTATE
                    txtContact.Text = .SRCHCONTCT
                    txtPhone1.Text = .SRCHPHONE1
                    txtExt1.Text = .SRCHPHEXT1
                    txtPhone2.Text = .SRCHPHONE2
                    txtFax.Text = .SRCHFAX
                    txtContactEmail.Text = .SRCHEMAIL
                End With
            Case Else
                ' An unrecognised party type clears only the code box; nothing else is filled or
                ' hidden apart from the CPL frame below.
                txtCode.Text = String.Empty
        End Select

        ' FormCaption receives the form after the per-type caption has been set, and its result
        ' becomes the final caption.
        Text = FormCaption(Me)

        Refresh()
        txtName.Focus()

        ' Visibility is decided once, after the fill, so every type other than lender hides the
        ' CPL frame, including an unknown one.
        If l_iEditWhat = PlayerTypes.iLender_Player Then
            fraCPL.Visible = True
        Else
            fraCPL.Visible = False
        End If

        bLoading = False
    End Sub

    ''' <summary>
    ''' Pressing Enter sends a Tab, which moves focus to the next control in tab order so Enter
    ''' steps through the fields. Form-level key handlers see keys ahead of child controls only when
    ''' KeyPreview is enabled.
    ''' </summary>
    Private Sub frmPlayersQuickEdit_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        On Error Resume Next
        If KeyCode = System.Windows.Forms.Keys.Return Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Works together with the KeyDown handler. The Enter character, 13, has the same value as
    ''' Keys.Enter, so KeyAscii becomes 0 and the key press is marked handled; any other character
    ''' passes through unchanged.
    ''' </summary>
    Private Sub frmPlayersQuickEdit_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Enter Then
            KeyAscii = 0
        End If
        ' Writing KeyChar back turns an Enter into Chr(0); with Handled set, the control does not
        ' type it into the box.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Cancel is read before SaveScreenValues and written back unchanged. SaveScreenValues
    ''' therefore runs on every close reason and does not change whether the close goes ahead.
    ''' </summary>
    Private Sub frmPlayersQuickEdit_FormClosing(ByVal eventSender As Object, ByVal eventArgs As FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        Call SaveScreenValues()

        eventArgs.Cancel = Cancel
    End Sub
End Class
