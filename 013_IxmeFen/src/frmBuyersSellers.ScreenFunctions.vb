' Keeps the buyers/sellers screen's controls in step with its data and loads that data for the
' current file. LoadScreenValues fills the buyers and sellers binding lists, the two corporate
' lists and both notes strings from the database, and renumbers each list's BSORDER.
' SelectBuyerSellerTab saves the tab being left when bs is set, binds BSGrid to the chosen list
' and calls SetAddressControlsEnabled, which in turn runs PhoneNumberSync and EmailSync when
' enabling. The methods share iCurrentTab (0 for borrowers, otherwise sellers), while bSkipClick
' and bDataLoading are held True during programmatic changes.
Imports System.ComponentModel
Imports System.IO
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI
Imports TxTextControl

Partial Friend Class frmBuyersSellers
  Inherits RadForm

#Region " Initiate Screen Functions "

  ''' <summary>
  ''' SelectBuyerSellerTab passes Count &lt;&gt; 0, so an empty borrower or seller list disables the
  ''' whole detail area. Only each frame and its direct child controls are set here.
  ''' </summary>
  Private Sub SetAddressControlsEnabled(bState As Boolean)

    'Exposes the group of controls tied Selecting a Borrower or Seller or their corporations

    With fraEntityTypes
      .Enabled = bState

      ' Every child of fraEntityTypes is cast to RadRadioButton, so that frame must hold only
      ' radio buttons, or the loop raises an InvalidCastException.
      For Each radRadio As RadRadioButton In .Controls
        radRadio.Enabled = bState
      Next
    End With

    With fraName
      .Enabled = bState

      For Each ctrl As Control In fraName.Controls
        ctrl.Enabled = bState
      Next
    End With

    With fraSignHud
      .Enabled = bState

      For Each ctrl As Control In fraSignHud.Controls
        ctrl.Enabled = bState
      Next
    End With

    'Phones and Emails need to be handled after setEnabled to re-set enabled/disabled per their individual data

    If Not bState Then
      With fraPhones
        .Enabled = bState
        For Each ctrl As Control In fraPhones.Controls
          ctrl.Enabled = bState
        Next
      End With

      With fraEmails
        .Enabled = bState
        For Each ctrl As Control In fraEmails.Controls
          ctrl.Enabled = bState
        Next
      End With
    Else
      ' The phone and email frames are enabled, and these enable only the child slots the data
      ' allows.
      fraPhones.Enabled = True
      fraEmails.Enabled = True
      ' These calls come after the frames are enabled because they set each slot from its current
      ' text. A blanket loop would also enable the empty trailing slots.
      PhoneNumberSync()
      EmailSync()
    End If

    With fraJoining
      .Enabled = bState
      For Each ctrl As Control In fraJoining.Controls
        ctrl.Enabled = bState
      Next

    End With

    With cmdRefreshTitleVested
      .Enabled = bState
      If bState Then
        ' The refresh button is usable only while the title-vested text is blank after trimming,
        ' so text of "  " still enables it.
        .Enabled = (txtTitleVestedIn.Text.Trim.Length = 0)
      End If

    End With

    With txtTitleVestedIn
      .Enabled = bState
    End With

    With fraNotes
      .Enabled = bState

      For Each ctrl As Control In fraNotes.Controls
        ctrl.Enabled = bState
      Next
    End With

    With fraPronoun
      .Enabled = bState

      For Each ctrl As Control In fraPronoun.Controls
        ctrl.Enabled = bState
      Next
    End With

  End Sub

  ''' <summary>
  ''' Compares the title-vested text with the current tab's names from the master record and
  ''' highlights it light blue when they differ. Only the textbox side is trimmed. For a tab value
  ''' other than 0 or 1, sNames stays empty, so any non-blank text turns blue.
  ''' </summary>
  Private Sub SetTitleVestedWarning()

    Dim sNames As String = String.Empty
    Select Case iCurrentTab
      Case 0
        sNames = FileInfo.Instance.ccMaster.BNAMESAKA
      Case 1
        sNames = FileInfo.Instance.ccMaster.SNAMESAKA
    End Select

    If Not txtTitleVestedIn.Text.Trim = sNames Then
      txtTitleVestedIn.BackColor = Color.LightBlue
    Else
      txtTitleVestedIn.BackColor = Color.White
    End If

  End Sub

  ''' <summary>
  ''' Reads one phone type per line from the file, blank lines included. A missing file gives an
  ''' empty list instead of an exception.
  ''' </summary>
  Private Function LoadPhoneTypes() As List(Of String)

    Dim phoneTypes As New List(Of String)

    Dim sFileName As String = BuyerSeller.PhoneTypeListsFileName()

    If File.Exists(sFileName) Then
      phoneTypes = File.ReadAllLines(sFileName).ToList
    End If

    Return phoneTypes

  End Function

  ''' <summary>
  ''' Rebinds the city dropdown from the zip when it has five or more characters, using only the
  ''' first five, for example "941101234" gives "94110". Otherwise it uses the state. When both are
  ''' empty, the list is empty and the dropdown is cleared.
  ''' </summary>
  Private Sub HandleCityCountyDropdown()

    Dim sSaveName As String = cboCity.Text

    Dim CCList As New List(Of ZIPCODE)

    If txtZip.Value.ToString.Length >= 5 Then
      CCList = (New CALMENO.BLL.ZipCodeBLL(dataPath.databasesPath, dbEngine)).GetRecordByZip(txtZip.Text.Substring(0, 5))
    ElseIf cboStates.Text <> String.Empty Then
      CCList = (New CALMENO.BLL.ZipCodeBLL(dataPath.databasesPath, dbEngine)).GetRecord(cboStates.Text)
    End If

    cboCity.DisplayMember = "CITY"
    cboCity.ValueMember = "CITY"
    ' Grouping on CITY keeps the first record per city, so a city that spans several zip records
    ' is listed once.
    cboCity.DataSource = (CCList.GroupBy(Function(zips) zips.CITY).Select(Function(grp) grp.First).ToList)
    ' Setting DataSource replaces the displayed text, so the city typed before the rebind is
    ' restored.
    cboCity.Text = sSaveName

  End Sub

  ''' <summary>
  ''' Each phone slot opens only when the slot before it holds a number. For example, with phone 0
  ''' filled and phone 1 empty, extension 0, type 0 and phone 1 are enabled, while extension 1, type
  ''' 1 and all of slot 2 are disabled. Unlike emails, the text is not trimmed, so a lone space
  ''' counts as filled.
  ''' </summary>
  Private Sub PhoneNumberSync()
    'Enable / disable the sets of phone numbers based on the dat
    _lblPhones_0.Enabled = True
    _lblPhones_1.Enabled = True
    _lblPhones_2.Enabled = True
    _txtPhone_0.Enabled = True

    If _txtPhone_0.Text = String.Empty Then
      _txtExt_0.Enabled = False
      _cboPhoneType_0.Enabled = False

      _lblPhones_1.Enabled = False
      _txtPhone_1.Enabled = False
      _txtExt_1.Enabled = False
      _cboPhoneType_1.Enabled = False

      _lblPhones_2.Enabled = False
      _txtPhone_2.Enabled = False
      _txtExt_2.Enabled = False
      _cboPhoneType_2.Enabled = False

    Else
      _txtExt_0.Enabled = True
      _cboPhoneType_0.Enabled = True

      _txtPhone_1.Enabled = True

      If _txtPhone_1.Text = String.Empty Then
        _txtExt_1.Enabled = False
        _cboPhoneType_1.Enabled = False

        _lblPhones_2.Enabled = False
        _txtPhone_2.Enabled = False
        _txtExt_2.Enabled = False
        _cboPhoneType_2.Enabled = False

      Else
        _txtExt_1.Enabled = True
        _cboPhoneType_1.Enabled = True

        _txtPhone_2.Enabled = True

        If _txtPhone_2.Text = String.Empty Then
          _txtExt_2.Enabled = False
          _cboPhoneType_2.Enabled = False

        Else
          _txtExt_2.Enabled = True
          _cboPhoneType_2.Enabled = True

        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Uses the same cascade as phones across three address boxes, but on trimmed text. Label 3 is
  ''' enabled here and never disabled.
  ''' </summary>
  Private Sub EmailSync()
    'Enable / disable the sets of email addresses based on the dat
    _lblEmails_0.Enabled = True
    _lblEmails_1.Enabled = True
    _lblEmails_2.Enabled = True
    _lblEmails_3.Enabled = True
    _txtEmail_0.Enabled = True

    If _txtEmail_0.Text.Trim = String.Empty Then
      _lblEmails_1.Enabled = False
      _txtEmail_1.Enabled = False
      _lblEmails_2.Enabled = False
      _txtEmail_2.Enabled = False

    Else
      _txtEmail_1.Enabled = True

      If _txtEmail_1.Text.Trim = String.Empty Then
        _lblEmails_2.Enabled = False
        _txtEmail_2.Enabled = False

      Else
        _txtEmail_2.Enabled = True

      End If
    End If
  End Sub

  ''' <summary>
  ''' Each of the three signer rows has a signing name, a title and a sub-name. The title and
  ''' sub-name follow their own signing name, and the next row opens only after it. Labels 3 to 6
  ''' stay enabled whatever the data.
  ''' </summary>
  Private Sub CorporateSync()
    'Enable / disable the sets of  corporation names and sign datat based on the dat
    _lblCorporateInfo_0.Enabled = True
    _lblCorporateInfo_1.Enabled = True
    _lblCorporateInfo_2.Enabled = True
    _lblCorporateInfo_3.Enabled = True
    _lblCorporateInfo_4.Enabled = True
    _lblCorporateInfo_5.Enabled = True
    _lblCorporateInfo_6.Enabled = True
    _txtCorpSigning_0.Enabled = True

    If _txtCorpSigning_0.Text.Trim = String.Empty Then
      _txtCorpTitle_0.Enabled = False
      _txtCorpSubName_0.Enabled = False

      _lblCorporateInfo_1.Enabled = False
      _txtCorpSigning_1.Enabled = False
      _txtCorpTitle_1.Enabled = False
      _txtCorpSubName_1.Enabled = False

      _lblCorporateInfo_2.Enabled = False
      _txtCorpSigning_2.Enabled = False
      _txtCorpTitle_2.Enabled = False
      _txtCorpSubName_2.Enabled = False

    Else
      _txtCorpTitle_0.Enabled = True
      _txtCorpSubName_0.Enabled = True

      _txtCorpSigning_1.Enabled = True

      If _txtCorpSigning_1.Text.Trim = String.Empty Then
        _txtCorpTitle_1.Enabled = False
        _txtCorpSubName_1.Enabled = False

        _lblCorporateInfo_2.Enabled = False
        _txtCorpSigning_2.Enabled = False
        _txtCorpTitle_2.Enabled = False
        _txtCorpSubName_2.Enabled = False

      Else
        _txtCorpTitle_1.Enabled = True
        _txtCorpSubName_1.Enabled = True

        _txtCorpSigning_2.Enabled = True

        If _txtCorpSigning_2.Text.Trim = String.Empty Then
          _txtCorpTitle_2.Enabled = False
          _txtCorpSubName_2.Enabled = False

        Else
          _txtCorpTitle_2.Enabled = True
          _txtCorpSubName_2.Enabled = True

        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' iTab 0 shows borrowers, and any other value shows sellers.
  ''' </summary>
  Private Sub SelectBuyerSellerTab(iTab As Integer)

    'Handle clicks on the two Radio-Buttons acting as selectors for Borrowers / Sellers Tabs
    'Sets the screen up to display the data for the Borrowers or Sellers Tab.

    If iCurrentTab = iTab Then
      If iTab = 0 Then
        If uxBorrowersButton.ToggleState = ToggleState.Off Then
          bSkipClick = True
          uxBorrowersButton.ToggleState = ToggleState.On
          uxSellersButton.ToggleState = ToggleState.Off
          bSkipClick = False
          Exit Sub
        End If
      Else
        If uxSellersButton.ToggleState = ToggleState.Off Then
          bSkipClick = True
          uxSellersButton.ToggleState = ToggleState.On
          uxBorrowersButton.ToggleState = ToggleState.Off
          bSkipClick = False
          Exit Sub
        End If
      End If
    End If

    'Visually switching tabs
    bSkipClick = True
    uxBorrowersButton.ToggleState = ToggleState.Off
    uxSellersButton.ToggleState = ToggleState.Off
    If iTab = 0 Then
      uxBorrowersButton.ToggleState = ToggleState.On
      uxBorrowersButton.Font = New System.Drawing.Font(uxBorrowersButton.Font, FontStyle.Bold)
      uxSellersButton.Font = New System.Drawing.Font(uxSellersButton.Font, FontStyle.Regular)
      ' Only the button losing selection has its back colour reset, from an OLE colour value.
      uxSellersButton.BackColor = ColorTranslator.FromOle(&HFCF1E9)
      cmdRefreshTitleVested.Text = "Title &Vested in Borrowers:"
    Else
      uxSellersButton.ToggleState = ToggleState.On
      uxSellersButton.Font = New System.Drawing.Font(uxSellersButton.Font, FontStyle.Bold)
      uxBorrowersButton.Font = New System.Drawing.Font(uxBorrowersButton.Font, FontStyle.Regular)
      uxBorrowersButton.BackColor = ColorTranslator.FromOle(&HFCF1E9)
      cmdRefreshTitleVested.Text = "Title &Vested in Sellers:"
    End If

    'If this is a call from title vesting, then don't save the previous tab information
    If Not bs Is Nothing Then
      SaveCurrentData()
    End If

    iCurrentTab = iTab

    InitializeAddress()

    'Create a shorthand reference to the screen's Buyers/Sellers Grid
    With BSGrid
      If iTab = 0 Then
        'Populating buyer financial data and associated notes and title vesting data
        .DataSource = buyers

        'Populate the bindings for the varius controls using multiple sources on this tabbed folder

        SetAddressControlsEnabled(buyers.Count <> 0)

        txtNotes.Text = sBNotes

        If buyers.Count > 0 Then
          ' Selecting the first row makes the detail controls show the first person in BSORDER
          ' order.
          .CurrentRow = .Rows(0)
        End If

      Else
        'Populating seller financial data and associated notes and title vesting data
        .DataSource = sellers

        'Populate the bindings for the varius controls using multiple sources on this tabbed folder

        SetAddressControlsEnabled(sellers.Count <> 0)

        txtNotes.Text = sSNotes

        If sellers.Count > 0 Then
          .CurrentRow = .Rows(0)
        End If

      End If
    End With

    'Resetting the sizes of columns in the grid
    ResizeGridColumns()

    ' Runs after the grid is rebound, so it reflects the list now shown.
    DisplayBuyerSellerMemoNames()

    'Setting the focus on the newly selected grid
    BSGrid.Focus()

    bSkipClick = False

  End Sub

  Private Sub ChangeBackColor(button As RadButtonElement)


  End Sub

#End Region

#Region " Load Screen Values "

  ''' <summary>
  ''' bDataLoading stays True while the lists and controls are filled, until the last step.
  ''' </summary>
  Private Sub LoadScreenValues()
    bDataLoading = True
    Cursor.Current = Cursors.WaitCursor

    InitializeAddress()

    Dim dtTime As DateTime = DateTime.Now
    Dim bsInfoBll As New BsInfoBLL(dataPath.databasesPath, dbEngine)
    FileInfo.Instance.BSINFO = bsInfoBll.GetRecord(FileInfo.Instance.CurrentFileNo)
    bsInfo = FileInfo.Instance.BSINFO

    ' Records are split by BSFLAG, "B" or "S", and sorted by BSORDER into binding lists that
    ' BSGrid binds to directly.
    buyers = New BindingList(Of BSINFO)(FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = "B").OrderBy(Function(i) i.BSORDER).ToList) ' * ** NOTE: ADDED - .OrderBy.ToList
    sellers = New BindingList(Of BSINFO)(FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = "S").OrderBy(Function(i) i.BSORDER).ToList) ' * ** NOTE: ADDED - .OrderBy.ToList

    Dim bsCorpBll As New BsCorpBLL(dataPath.databasesPath, dbEngine)
    FileInfo.Instance.BSCORP = bsCorpBll.GetRecord(FileInfo.Instance.CurrentFileNo)

    buyersCorp = FileInfo.Instance.BSCORP.Where(Function(i) i.CORPFLAG = "B").OrderBy(Function(i) i.CORPORDER).ToList
    sellersCorp = FileInfo.Instance.BSCORP.Where(Function(i) i.CORPFLAG = "S").OrderBy(Function(i) i.CORPORDER).ToList

    Dim noteBll As New FileNoteBLL(dataPath.databasesPath, dbEngine)
    Dim notes = noteBll.GetRecord(FileInfo.Instance.CurrentFileNo, "BPHN")
    ' Only the first note record's text is used. When none is found, sBNotes keeps its previous
    ' value.
    If notes IsNot Nothing AndAlso notes.Count > 0 Then
      sBNotes = notes(0).TEXT
    End If

    notes = noteBll.GetRecord(FileInfo.Instance.CurrentFileNo, "SPHN")
    If notes IsNot Nothing AndAlso notes.Count > 0 Then
      sSNotes = notes(0).TEXT
    End If

    txtTitleVestedIn.Text = FileInfo.Instance.ccMaster.TITLEVEST

    dtTime = DateTime.Now

    Dim iNumNames As Integer = 0

    ' Renumbers BSORDER from 1 in sorted order, closing gaps, so stored orders 2, 5 and 9 become
    ' 1, 2 and 3.
    iNumNames = 0
    For Each ioBS As BSINFO In buyers
      iNumNames += 1
      ioBS.BSORDER = iNumNames
    Next

    iNumNames = 0
    For Each ioBS As BSINFO In sellers
      iNumNames += 1
      ioBS.BSORDER = iNumNames
    Next

    ' Follows the same blank-text rule as SetAddressControlsEnabled for the refresh button.
    If txtTitleVestedIn.Text.Trim.Length = 0 Then
      cmdRefreshTitleVested.Enabled = True
    Else
      cmdRefreshTitleVested.Enabled = False
    End If

    bDataLoading = False

  End Sub

  Private Sub cmdAdd_ClientSizeChanged(sender As Object, e As EventArgs) Handles cmdAdd.ClientSizeChanged
  End Sub

#End Region

End Class
