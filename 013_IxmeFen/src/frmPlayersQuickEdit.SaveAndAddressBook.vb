' Writes the quick-edit screen's values back into the current file's master and disclosure
' records, and copies them into an address-book card. It also fills the settlement agent (CPL)
' state and city lists from the CPL ZIP box. Every path branches on l_iEditWhat, which chooses the
' set of fields (customer, lender, either realtor, investor or searcher) that the shared controls
' map onto. SaveScreenValues and the address-book button read the same controls and pass ZIP boxes
' through GetMaskZIPText. The card update makes no save of the master record.
Imports System.Data.SqlClient
Imports CC
Imports CALMENO.COM.Model
Imports CALMENO.DAL.DBF
Imports CALMENO.DAL.EDMX
Imports welteTix.ccData
Imports SelnoTor.Themes
Imports dalreZa
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports Telerik.WinControls
Imports BLL = CALMENO.BLL

Partial Public Class frmPlayersQuickEdit
  Inherits Telerik.WinControls.UI.RadForm

  'Holds type of player to be edited

  ''' <summary>
  ''' Under On Error Resume Next, any assignment that raises is skipped and the rest still run. An
  ''' update that raises is reported to the user. A player type not listed below changes no fields,
  ''' but the record is still written back.
  ''' </summary>
  Private Sub SaveScreenValues()
    'Update Player screen values into the file record and Disclosure record
    On Error Resume Next

    ' The fields below are set on the object this returns, and that same object is what
    ' UpdateRecord receives with the current file number.
    Dim ccMasterRecord = FileInfo.Instance.ccMaster

    ' Each case maps the same controls onto a different field prefix of the master record; ZIP
    ' values go through GetMaskZIPText rather than the raw Text.
    Select Case l_iEditWhat
      Case PlayerTypes.iCustomer_Player
        ccMasterRecord.CUSTNAME = txtName.Text
        ccMasterRecord.CUSTSTRET1 = txtStreet1.Text
        ccMasterRecord.CUSTSTRET2 = txtStreet2.Text
        ccMasterRecord.CUSTCITY = cboCity.Text
        ccMasterRecord.CUSTSTATE = _cboStates_0.Text
        ccMasterRecord.CUSTZIP = GetMaskZIPText(txtZip)
        ccMasterRecord.CUSTCONTCT = txtContact.Text
        ccMasterRecord.CUSTPHONE1 = txtPhone1.Text
        ccMasterRecord.CUSTPHEXT1 = txtExt1.Text
        ccMasterRecord.CUSTPHONE2 = txtPhone2.Text
        ccMasterRecord.CUSTFAX = txtFax.Text
        ccMasterRecord.CUSTEMAIL = txtContactEmail.Text
      Case PlayerTypes.iLender_Player

        ccMasterRecord.LENDNAME = txtName.Text
        ccMasterRecord.LENDSTRET1 = txtStreet1.Text
        ccMasterRecord.LENDSTRET2 = txtStreet2.Text
        ccMasterRecord.LENDCITY = cboCity.Text
        ccMasterRecord.LENDSTATE = _cboStates_0.Text
        ccMasterRecord.LENDZIP = GetMaskZIPText(txtZip)
        ccMasterRecord.LENDCONTCT = txtContact.Text
        ccMasterRecord.LENDPHONE1 = txtPhone1.Text
        ccMasterRecord.LENDPHEXT1 = txtExt1.Text
        ccMasterRecord.LENDPHONE2 = txtPhone2.Text
        ccMasterRecord.LENDFAX = txtFax.Text
        ccMasterRecord.LENDEMAIL = txtContactEmail.Text

        ' Disclosure fields are set only when a disclosure record was loaded; with none, only
        ' master fields change and the disclosure update below is skipped as well.
        If cDisclosure IsNot Nothing Then
          cDisclosure.LENDNMLSID = txtNMLSCompany.Text
          cDisclosure.LENDSTLIC = txtStateLicenseCompany.Text
          cDisclosure.LENDCTNMLS = txtNMLSContact.Text
          cDisclosure.LENDSTLICC = txtStateLicenseContact.Text
        End If

        ' Settlement Agent refers to CPL
        ccMasterRecord.CPLNAME = txtCPLName.Text
        ccMasterRecord.CPLSTRET1 = txtCPLStreet1.Text
        ccMasterRecord.CPLSTRET2 = txtCPLStreet2.Text
        ccMasterRecord.CPLCITY = cboCPLCity.Text
        ccMasterRecord.CPLSTATE = _cboStates_1.Text
        ' The CPL block is written only for lenders, from the second address controls; txtCPLZip
        ' is the box whose TextChanged handler below fills _cboStates_1 and cboCPLCity.
        ccMasterRecord.CPLZIP = GetMaskZIPText(txtCPLZip)
      ' For realtors, txtEMail fills the company EMAIL field and txtContactEmail the agent email
      ' (AGTEML), and only state licences, not NMLS IDs, go to the disclosure.
      Case PlayerTypes.iRealtor1_Player
        ccMasterRecord.RLT1NAME = txtName.Text
        ccMasterRecord.RLT1STRET1 = txtStreet1.Text
        ccMasterRecord.RLT1STRET2 = txtStreet2.Text
        ccMasterRecord.RLT1CITY = cboCity.Text
        ccMasterRecord.RLT1STATE = _cboStates_0.Text
        ccMasterRecord.RLT1ZIP = GetMaskZIPText(txtZip)
        ccMasterRecord.RLT1EMAIL = txtEMail.Text
        ccMasterRecord.RLT1CONTCT = txtContact.Text
        ccMasterRecord.RLT1PHONE1 = txtPhone1.Text
        ccMasterRecord.RLT1PHEXT1 = txtExt1.Text
        ccMasterRecord.RLT1PHONE2 = txtPhone2.Text
        ccMasterRecord.RLT1FAX = txtFax.Text
        ccMasterRecord.RLT1AGTEML = txtContactEmail.Text

        If cDisclosure IsNot Nothing Then
          cDisclosure.RLT1STLIC = txtStateLicenseCompany.Text
          cDisclosure.RLT1AGTSTL = txtStateLicenseContact.Text
        End If
      Case PlayerTypes.iRealtor2_Player
        ccMasterRecord.RLT2NAME = txtName.Text
        ccMasterRecord.RLT2STRET1 = txtStreet1.Text
        ccMasterRecord.RLT2STRET2 = txtStreet2.Text
        ccMasterRecord.RLT2CITY = cboCity.Text
        ccMasterRecord.RLT2STATE = _cboStates_0.Text
        ccMasterRecord.RLT2ZIP = GetMaskZIPText(txtZip)
        ccMasterRecord.RLT2EMAIL = txtEMail.Text
        ccMasterRecord.RLT2CONTCT = txtContact.Text
        ccMasterRecord.RLT2PHONE1 = txtPhone1.Text
        ccMasterRecord.RLT2PHEXT1 = txtExt1.Text
        ccMasterRecord.RLT2PHONE2 = txtPhone2.Text
        ccMasterRecord.RLT2FAX = txtFax.Text
        ccMasterRecord.RLT2AGTEML = txtContactEmail.Text

        If cDisclosure IsNot Nothing Then
          cDisclosure.RLT2STLIC = txtStateLicenseCompany.Text
          cDisclosure.RLT2AGTSTL = txtStateLicenseContact.Text
        End If
      Case PlayerTypes.iInvestor_Player
        ccMasterRecord.INVTNAME = txtName.Text
        ccMasterRecord.INVTSTRET1 = txtStreet1.Text
        ccMasterRecord.INVTSTRET2 = txtStreet2.Text
        ccMasterRecord.INVTCITY = cboCity.Text
        ccMasterRecord.INVTSTATE = _cboStates_0.Text
        ccMasterRecord.INVTZIP = GetMaskZIPText(txtZip)
        ccMasterRecord.INVTCONTCT = txtContact.Text
        ccMasterRecord.INVTPHONE1 = txtPhone1.Text
        ccMasterRecord.INVTPHEXT1 = txtExt1.Text
        ccMasterRecord.INVTPHONE2 = txtPhone2.Text
        ccMasterRecord.INVTFAX = txtFax.Text
        ccMasterRecord.INVTEMAIL = txtContactEmail.Text

        If cDisclosure IsNot Nothing Then
          cDisclosure.INVTNMLSID = txtNMLSCompany.Text
          cDisclosure.INVTSTLIC = txtStateLicenseCompany.Text
          cDisclosure.INVTCTNMLS = txtNMLSContact.Text
          cDisclosure.INVTSTLICC = txtStateLicenseContact.Text
        End If
      Case PlayerTypes.iSearcher_Player
        ccMasterRecord.SRCHNAME = txtName.Text
        ccMasterRecord.SRCHSTRET1 = txtStreet1.Text
        ccMasterRecord.SRCHSTRET2 = txtStreet2.Text
        ccMasterRecord.SRCHCITY = cboCity.Text
        ccMasterRecord.SRCHSTATE = _cboStates_0.Text
        ccMasterRecord.SRCHZIP = GetMaskZIPText(txtZip)
        ccMasterRecord.SRCHCONTCT = txtContact.Text
        ccMasterRecord.SRCHPHONE1 = txtPhone1.Text
        ccMasterRecord.SRCHPHEXT1 = txtExt1.Text
        ccMasterRecord.SRCHPHONE2 = txtPhone2.Text
        ccMasterRecord.SRCHFAX = txtFax.Text
        ccMasterRecord.SRCHEMAIL = txtContactEmail.Text
    End Select


    ' From here an error jumps to the message box instead of being skipped, so a failed master
    ' update also prevents the disclosure update.
    On Error GoTo SaveScreenValues_Error
    Dim svc As BLL.CCMasterBLL = New BLL.CCMasterBLL(dataPath.DatabasesPath, dbEngine)
    svc.UpdateRecord(FileInfo.Instance.CurrentFileNo, ccMasterRecord)

    If cDisclosure IsNot Nothing Then
      Dim svcD As BLL.DisclosureBLL = New BLL.DisclosureBLL(dataPath.DatabasesPath, dbEngine)
      svcD.UpdateRecord(cDisclosure, FileInfo.Instance.CurrentFileNo)
    End If
    ' Keeps the normal path from falling through into the error label.
    Exit Sub

SaveScreenValues_Error:
    MsgBox("Error saving player data: " & Err.Description, MsgBoxStyle.Critical, Me.Text)

  End Sub

  ''' <summary>
  ''' Saves the on-screen player into the address-book card keyed by txtCode, creating the card when
  ''' none is returned. A blank or all-space code does nothing. Under On Error Resume Next a failing
  ''' lookup or assignment is skipped silently; only a False result from UpdateRecord is reported.
  ''' </summary>
  Private Sub cmdUpdateAddressBook_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdUpdateAddressBook.Click
    On Error Resume Next

    If Trim(txtCode.Text) = String.Empty Then Exit Sub

    'Warn User if this update may overwrite the Sales Agent's phone and eMail
    Dim l_sMsg As String = String.Empty
    Dim l_iAnswer As Short
    Dim bUpdatePhone As Boolean = True

    ' Only realtors with REALTYAGT1 or REALTYAGT2 filled trigger the question. DefaultButton2
    ' makes No the default, so pressing Enter leaves the card's phone, fax and email untouched.
    Select Case l_iEditWhat
      Case PlayerTypes.iRealtor1_Player
        If FileInfo.Instance.ccMaster.REALTYAGT1 <> "" Then
          l_sMsg = "Update Phone and eMail address (Caution: may be Sales Agent's...) ?"
        End If
      Case PlayerTypes.iRealtor2_Player
        If FileInfo.Instance.ccMaster.REALTYAGT2 <> "" Then
          l_sMsg = "Update Phone and eMail address (Caution: may be Sales Agent's...) ?"
        End If
    End Select
    If l_sMsg <> String.Empty Then
      l_iAnswer = MsgBox(l_sMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, Me.Text)
      If l_iAnswer = vbNo Then bUpdatePhone = False
    End If

    Dim svcCards As BLL.CardsBLL = New BLL.CardsBLL(dataPath.DatabasesPath, dbEngine)
    ' A Nothing result is treated as no card for this code, and a new card is built with the typed
    ' code.
    Dim card = svcCards.GetRecord(txtCode.Text)
    If card Is Nothing Then
      card = New Models.Card
      card.MCARDCODE = txtCode.Text
      'Add new Card record

      Dim svcCardGroups As BLL.CardGroupsBLL = New BLL.CardGroupsBLL(dataPath.DatabasesPath, dbEngine)
      Dim groups = svcCardGroups.GetRecord

      ' Groups are found by name: customers and investors share "Customers", and both realtors
      ' share "Real Estate Agents". If no group has the name, FirstOrDefault gives Nothing,
      ' reading CRDGRPID raises, and under Resume Next that assignment is skipped, leaving
      ' CARDGROUP unset.
      Select Case l_iEditWhat
        Case PlayerTypes.iCustomer_Player
          card.CARDGROUP = groups.Where(Function(i) i.CRDGRPNAME = "Customers").FirstOrDefault.CRDGRPID
        Case PlayerTypes.iInvestor_Player
          card.CARDGROUP = groups.Where(Function(i) i.CRDGRPNAME = "Customers").FirstOrDefault.CRDGRPID
        Case PlayerTypes.iLender_Player
          card.CARDGROUP = groups.Where(Function(i) i.CRDGRPNAME = "Lenders").FirstOrDefault.CRDGRPID
        Case PlayerTypes.iRealtor1_Player
          card.CARDGROUP = groups.Where(Function(i) i.CRDGRPNAME = "Real Estate Agents").FirstOrDefault.CRDGRPID
        Case PlayerTypes.iRealtor2_Player
          card.CARDGROUP = groups.Where(Function(i) i.CRDGRPNAME = "Real Estate Agents").FirstOrDefault.CRDGRPID
        Case PlayerTypes.iSearcher_Player
          card.CARDGROUP = groups.Where(Function(i) i.CRDGRPNAME = "Searchers").FirstOrDefault.CRDGRPID
      End Select

    End If

    ' Every field of an existing card is overwritten with the screen value, so an empty control
    ' clears that value on the card.
    With card
      .CARDNAME = txtName.Text
      .CARDSTRET1 = txtStreet1.Text
      .CARDSTRET2 = txtStreet2.Text
      .CARDCITY = cboCity.Text
      .CARDSTATE = _cboStates_0.Text
      .CARDZIP = GetMaskZIPText(txtZip)
      .CARDCONTCT = txtContact.Text
      ' NMLS and licence values are copied only when their boxes are visible, so a hidden box
      ' never blanks what the card already holds.
      If txtNMLSCompany.Visible Then
        .NMLSSTLIC = txtNMLSCompany.Text
      End If
      If txtNMLSContact.Visible Then
        .NMLSSTLICC = txtNMLSContact.Text
      End If
      If txtStateLicenseCompany.Visible Then
        .STLIC = txtStateLicenseCompany.Text
      End If
      If txtStateLicenseContact.Visible Then
        .STLICC = txtStateLicenseContact.Text
      End If


      ' The card's email comes from txtEMail, whereas the master record's contact email for most
      ' types comes from txtContactEmail.
      If bUpdatePhone Then
        .CARDPHONE1 = txtPhone1.Text
        .CARDPHEXT1 = txtExt1.Text
        .CARDPHONE2 = txtPhone2.Text
        .CARDFAX = txtFax.Text
        .CARDEMAIL = txtEMail.Text
      End If

      ' Settlement Agent = CPL
      If l_iEditWhat = PlayerTypes.iLender_Player Then
        ' Lender only, matching the CPL block in SaveScreenValues.
        .CPLNAME = txtCPLName.Text
        .CPLSTRET1 = txtCPLStreet1.Text
        .CPLSTRET2 = txtCPLStreet2.Text
        .CPLCITY = cboCPLCity.Text
        .CPLSTATE = _cboStates_1.Text
        .CPLZIP = GetMaskZIPText(txtCPLZip)
      End If
    End With

    ' This Boolean result is the only failure the user sees from this handler.
    If Not svcCards.UpdateRecord(card) Then
      MsgBox("Error updating Address Book. Please try again.", MsgBoxStyle.Critical, Me.Text)
    End If

  End Sub

  ''' <summary>
  ''' Turns the box white only when the current realtor's bit in LockPlayerDropdown is clear: 8 for
  ''' the first realtor, 16 for the second. With LockPlayerDropdown = 8, realtor 1's colour is left
  ''' alone but realtor 2's box turns white. Other player types change nothing.
  ''' </summary>
  Private Sub txtContactEmail_Leave(eventSender As Object, eventArgs As EventArgs) Handles txtContactEmail.Leave

    Select Case l_iEditWhat
      Case PlayerTypes.iRealtor1_Player
        If (ccApp.LockPlayerDropdown And 8) = 0 Then
          txtContactEmail.BackColor = System.Drawing.Color.White
        End If
      Case PlayerTypes.iRealtor2_Player
        If (ccApp.LockPlayerDropdown And 16) = 0 Then
          txtContactEmail.BackColor = System.Drawing.Color.White
        End If
    End Select
    Exit Sub

  End Sub

  ''' <summary>
  ''' Same bit test as txtContactEmail_Leave, applied to txtEMail.
  ''' </summary>
  Private Sub txtEMail_Leave(eventSender As Object, eventArgs As EventArgs) Handles txtEMail.Leave

    Select Case l_iEditWhat
      Case PlayerTypes.iRealtor1_Player
        If (ccApp.LockPlayerDropdown And 8) = 0 Then
          txtEMail.BackColor = System.Drawing.Color.White
        End If
      Case PlayerTypes.iRealtor2_Player
        If (ccApp.LockPlayerDropdown And 16) = 0 Then
          txtEMail.BackColor = System.Drawing.Color.White
        End If
    End Select
    Exit Sub

  End Sub

  Private Sub txtCPLZip_Change(eventSender As Object, eventArgs As EventArgs) Handles txtCPLZip.TextChanged

    Dim l_sZIP As String
    Dim definitions As List(Of ZIPCODE)

    ' Ignores changes raised before the control has a handle, so setting the text during form
    ' setup runs no lookup.
    If Not txtCPLZip.IsHandleCreated Then Exit Sub

    If txtCPLZip.Text Is Nothing Then
      _cboStates_1.Text = Nothing
      cboCPLCity.SelectedIndex = -1
      cboCPLCity.Items.Clear()
    Else
      l_sZIP = txtCPLZip.Text.ToString
      ' The state is cleared on every change and stays blank until a full ZIP matches.
      _cboStates_1.Text = Nothing

      ' Mask placeholders and hyphens are stripped: "12345-____" becomes "12345" and runs the
      ' lookup, while "123__-____" becomes "123" and only clears the state. Only the first five
      ' characters are searched, so a ZIP+4 looks up its five-digit base.
      l_sZIP = l_sZIP.Replace("_", "").Replace("-", "")
      If Len(l_sZIP) >= 5 Then

        cboCPLCity.Items.Clear()
        cboCPLCity.SelectedIndex = -1

        Dim svc As BLL.ZipCodeBLL = New BLL.ZipCodeBLL(dataPath.DatabasesPath, dbEngine)
        definitions = svc.GetRecordByZip(l_sZIP.Substring(0, 5))

        ' The state comes from the first match. Cities are added once each in result order, and
        ' the first one is selected. With no match, the city list cleared above stays empty.
        If definitions.Count > 0 Then
          _cboStates_1.Text = definitions(0).STATE
          For Each recCodes As ZIPCODE In definitions
            If Not cboCPLCity.Items.Contains(recCodes.CITY) Then
              cboCPLCity.Items.Add(recCodes.CITY)
            End If
          Next
          If cboCPLCity.Items.Count > 0 Then
            cboCPLCity.SelectedIndex = 0
          End If
        End If
      End If
    End If

  End Sub
End Class
