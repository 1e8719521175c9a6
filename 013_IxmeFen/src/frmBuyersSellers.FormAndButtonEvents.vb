' Handles the form-level and control events of the buyer/seller editing form: loading, keyboard
' handling, closing, grid row changes, entity-type and display toggles, name and joining-phrase
' edits, adding and deleting records, and navigation. Two shared flags control which handlers act.
' bFormLoaded stays False until the first load finishes, and bDataLoading is True while
' LoadScreenValues fills the controls; most change handlers return early under either condition,
' so loading does not write back into the current record. The current record is bs, and
' iCurrentTab picks the list it belongs to: 0 for buyers (flag "B"), otherwise sellers (flag "S").
' Previous, Finished and Next set iWhichWay to -1, 0 or 1 before closing, and FormClosing saves
' and commits whichever way the form closes.
Option Strict Off
Option Explicit On
Imports CALMENO.DAL.EDMX
Imports CC.Model
Imports Telerik.WinControls.UI

Partial Friend Class frmBuyersSellers
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub frmBuyersSellers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim states As System.Collections.IDictionary
        Dim sourceStates As BindingSource
        Dim sourceCorpStateInc As BindingSource

        ' The size the form opens at becomes its minimum, so the user can never shrink it below
        ' that layout.
        Me.MinimumSize = Me.Size

        ' With no current file number the form closes before anything is bound; FormClosing makes
        ' the same check and then skips saving.
        If FileInfo.Instance.CurrentFileNo.Trim() = String.Empty Then
            Me.Close()
            Exit Sub
        End If

        ' Navigation stays disabled until the first load finishes; it is only re-enabled inside
        ' the bFormLoaded = False branch below.
        cmdPrevious.Enabled = False
        cmdFinished.Enabled = False
        cmdNext.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        ' Resetting iWhichWay to 0 means a close that does not come from Previous or Next reads
        ' the same as Finished.
        Closers_Choice_Public_Variables.iWhichWay = 0
        ' -1 means no tab has been chosen yet; SelectBuyerSellerTab sets the real value further
        ' down.
        iCurrentTab = -1

        Call InitializeAddress()
        ' The same states dictionary feeds two separate BindingSources, so each combo keeps its
        ' own current position; with one shared source, picking a state in one combo would move
        ' the other as well.
        states = Helper.GetStates(True)
        sourceStates = New BindingSource()
        sourceCorpStateInc = New BindingSource()

        sourceStates.DataSource = states
        ' DisplayMember and ValueMember are both "Value", so the selected value is the same text
        ' that is displayed.
        cboStates.DisplayMember = "Value"
        cboStates.ValueMember = "Value"
        cboStates.DataSource = sourceStates

        sourceCorpStateInc.DataSource = states
        cboCorpStateOfIncorporation.DataSource = sourceCorpStateInc
        cboCorpStateOfIncorporation.DisplayMember = "Value"
        cboCorpStateOfIncorporation.ValueMember = "Value"

        _cboPhoneType_0.DataSource = LoadPhoneTypes()

        cboSalutations.DisplayMember = "PREFIX1"
        cboSalutations.ValueMember = "PREFIX1"
        ' Salutations and joining phrases are read fresh from the database path and engine; the
        ' Lists menu handlers repeat these calls after the user edits those lists.
        cboSalutations.DataSource = (New CALMENO.BLL.PrefixesBLL(Closers_Choice_Public_Variables.dataPath.DatabasesPath, Closers_Choice_Public_Variables.dbEngine)).GetRecord

        cboJoiningPhrases.DisplayMember = "JOINING1"
        cboJoiningPhrases.ValueMember = "JOINING1"
        cboJoiningPhrases.DataSource = (New CALMENO.BLL.JoiningBLL(Closers_Choice_Public_Variables.dataPath.DatabasesPath, Closers_Choice_Public_Variables.dbEngine)).GetRecord

        ' Property data is fetched only when the shared FileInfo instance does not already hold
        ' it.
        If FileInfo.Instance.Properties Is Nothing Then
            FileInfo.Instance.Properties = New CALMENO.BLL.PropertyBLL(Closers_Choice_Public_Variables.dataPath.DatabasesPath, Closers_Choice_Public_Variables.dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)

        End If

        ' Screen values load only once per form instance; if bFormLoaded is already True, this
        ' whole block, including re-enabling the buttons, is skipped.
        If bFormLoaded = False Then

            ' bDataLoading is True while LoadScreenValues runs, so TextChanged and toggle handlers
            ' skip their writes to bs and skip rebuilding names.
            bDataLoading = True    'Load Data
            LoadScreenValues()
            bDataLoading = False
            ' bFormLoaded becomes True only after loading, so handlers that check only this flag,
            ' such as the foreign-address and display-name toggles, stay inert during the load.
            bFormLoaded = True    'Load Data
            bDataLoading = False

            ' On a refinance, a request to start on tab 1 is redirected to tab 0 with no starting
            ' row, and the sellers button is disabled.
            If FileInfo.Instance.ccMaster.REFINANCE = True Then
                If iStartTabNumber = 1 Then
                    ' Start in borrower tab
                    iStartTabNumber = 0
                    iStartBSNumber = -1
                End If
                uxSellersButton.Enabled = False
            Else
                uxSellersButton.Enabled = True
            End If

            Call SelectBuyerSellerTab(iStartTabNumber)
            ' iStartBSNumber is 1-based: a value of 3 selects Rows(2). A value of 0 or less leaves
            ' the grid's current row as it is.
            If iStartBSNumber > 0 Then
                If BSGrid.RowCount > 0 Then
                    If iStartBSNumber >= 0 Then
                        BSGrid.CurrentRow = BSGrid.Rows(iStartBSNumber - 1)
                    End If
                End If
            End If

            ' Because bFormLoaded is already True here, turning this option on raises
            ' DisplayNamesChanged whenever the state actually changes, which refreshes the memo.
            _optNames_0.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On  'Display Names
            _optNames_0.TabStop = False

            cmdPrevious.Enabled = True
            cmdFinished.Enabled = True
            cmdNext.Enabled = True
            Me.Text = Closers_Choice_Routines.FormCaption(Me)

            ' Position and window state are restored from the shared windowPosition, which
            ' FormClosing writes back.
            Me.Location = Closers_Choice_Public_Variables.windowPosition.windowLocation
            Me.WindowState = Closers_Choice_Public_Variables.windowPosition.WindowState

        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus like Tab, except while a multi-line text box has focus, where Enter must
    ''' stay a newline.
    ''' </summary>
    Private Sub frmBuyersSellers_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ''Treat Enter as Tab
        If bMultiLineTextWithFocus = False Then
            If e.KeyCode = System.Windows.Forms.Keys.Enter Then SendKeys.Send("{TAB}")
        End If
    End Sub
    ''Cool code that eliminates the sound
    Private Sub frmBuyersSellers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If bMultiLineTextWithFocus = False Then
            Dim KeyAscii As Integer = Asc(e.KeyChar)
            If KeyAscii = Keys.Enter Then KeyAscii = 0
            e.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' SaveCurrentData runs before CommitToDatabase so the edits in progress on the current record
    ''' are included in the commit. The 1099 check then runs with the form caption. The window
    ''' position is stored even when Load closed the form early.
    ''' </summary>
    Private Sub frmBuyersSellers_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If FileInfo.Instance.CurrentFileNo.Trim() <> String.Empty Then
            'Check it in
            If bs IsNot Nothing Then Call SaveCurrentData()

            Call CommitToDatabase()
            Dim check1099 As New Ten99s
            check1099.Check1099SettlementData(Me.Text)
        End If
        Closers_Choice_Public_Variables.windowPosition.windowLocation = Me.Location
        Closers_Choice_Public_Variables.windowPosition.WindowState = Me.WindowState
    End Sub
    ''' <summary>
    ''' Runs after the grid has moved to a new row and shows that row's address; it does nothing
    ''' when no row is current.
    ''' </summary>
    Private Sub BSGrid_CurrentRowChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CurrentRowChangedEventArgs) Handles BSGrid.CurrentRowChanged

        If bFormLoaded = True Then
            If Me.BSGrid.CurrentRow Is Nothing Then Exit Sub
            Call DisplayBuyerSellerAddress()
        End If

    End Sub
    ''' <summary>
    ''' Runs before the grid leaves a row. It saves the edits of the row being left, or resets the
    ''' address controls when there is no current row yet, so CurrentRowChanged can then display the
    ''' new row cleanly.
    ''' </summary>
    Private Sub BSGrid_CurrentRowChanging(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CurrentRowChangingEventArgs) Handles BSGrid.CurrentRowChanging

        If bFormLoaded = True Then
            If Me.BSGrid.CurrentRow Is Nothing Then
                'Our first Entry
                Call InitializeAddress()
            Else
                Call SaveCurrentData()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Writes the trimmed phrase into bs.BSJOINING, rebuilds names with "B" on tab 0 and "S"
    ''' otherwise, then refreshes the memo and repaints the grid row. Unlike the
    ''' SelectedValueChanged handler below, this one expects a current grid row to exist.
    ''' </summary>
    Private Sub cboJoiningPhrases_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJoiningPhrases.TextChanged

        'Check it in
        If bFormLoaded = True Then
            If bDataLoading Then Exit Sub
            If bs Is Nothing Then Exit Sub
            bs.BSJOINING = cboJoiningPhrases.Text.Trim()
            If iCurrentTab = 0 Then
                Call BuildJoinedNames("B")
            Else
                Call BuildJoinedNames("S")
            End If
            Call DisplayBuyerSellerMemoNames()
            BSGrid.CurrentRow.InvalidateRow()
            'Since this change causes a BUILD to the joined
            'record, we do NOT want to log that change
        End If

    End Sub
    ''' <summary>
    ''' Does the same work when the selection changes, but also guards against a missing selected
    ''' item and a missing current row. One pick can raise both events, so the rebuild may run
    ''' twice.
    ''' </summary>
    Private Sub cboJoiningPhrases_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJoiningPhrases.SelectedValueChanged


        If bFormLoaded = True Then

            If bDataLoading Then Exit Sub

            'There are rare timing issues here on start up where this event will raise before records are actually in place
            If Me.cboJoiningPhrases.SelectedItem Is Nothing Then Exit Sub

            If bs IsNot Nothing _
            Then
                bs.BSJOINING = cboJoiningPhrases.Text.Trim()

                If iCurrentTab = 0 Then
                    Call BuildJoinedNames("B")
                Else
                    Call BuildJoinedNames("S")
                End If

                Call DisplayBuyerSellerMemoNames()
            End If

            If Me.BSGrid.CurrentRow IsNot Nothing Then Me.BSGrid.CurrentRow.InvalidateRow()

        End If

    End Sub
    ''' <summary>
    ''' The two toggle buttons act as a pair: clicking one turns the other off. The tab switch
    ''' happens only while bSkipClick is False.
    ''' </summary>
    Private Sub uxBorrowersButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxBorrowersButton.Click
        uxSellersButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off 'Make sure that the UxButton is off!
        If bSkipClick = False Then     'This is used when CANCEL is clicked..I'm using this so we don't have to have
            'another SUB or FN..would have loved to pass a parameter, but the UX designer won't let me
            Call SelectBuyerSellerTab(0)
        End If
    End Sub

    Private Sub uxSellersButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxSellersButton.Click
        uxBorrowersButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off 'Make sure that the UxButton is off!
        If bSkipClick = False Then     'This is used when CANCEL is clicked..I'm using this so we don't have to have
            'another SUB or FN..would have loved to pass a parameter, but the UX designer won't let me
            Call SelectBuyerSellerTab(1)
        End If
    End Sub


    ''' <summary>
    ''' Only visibility changes here: when checked, the street, city, state and zip inputs and their
    ''' four labels give way to a single foreign-street box; when unchecked, the reverse. No record
    ''' data is written.
    ''' </summary>
    Private Sub chkForeignAddress_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkForeignAddress.ToggleStateChanged

        If bFormLoaded Then

            If chkForeignAddress.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                txtStreet.Visible = False
                cboCity.Visible = False
                cboStates.Visible = False
                txtZip.Visible = False
                lblForeignAddress.Visible = True
                txtForeignStreet.Visible = True
                _lblAddress_0.Visible = False
                _lblAddress_1.Visible = False
                _lblAddress_2.Visible = False
                _lblAddress_3.Visible = False
            Else
                txtStreet.Visible = True
                cboCity.Visible = True
                cboStates.Visible = True
                txtZip.Visible = True
                txtForeignStreet.Visible = False
                lblForeignAddress.Visible = False
                _lblAddress_0.Visible = True
                _lblAddress_1.Visible = True
                _lblAddress_2.Visible = True
                _lblAddress_3.Visible = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Saves the current record first, then sets bAddMode so EntityTypeChanging will not ask for
    ''' confirmation on the new record. The new record is taken from the end of buyers or sellers
    ''' right after Rows.Add, so this depends on adding the row appending an item to that list. With
    ''' two buyers, the new row's first cell is 3 and bs becomes buyers(2).
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        If bs IsNot Nothing Then Call SaveCurrentData()

        bAddMode = True
        Call InitializeAddress()

        If iCurrentTab = 0 Then
            BSGrid.Rows.Add(buyers.Count + 1, String.Empty, String.Empty)
            bs = buyers(buyers.Count - 1)
            ' BSORDER is nullable, so .Value is read; the new record defaults to type "M", which
            ' matches _optEntityType_0, and gets a fresh GUID.
            iCurrentBSOrder = bs.BSORDER.Value
            bs.BSFLAG = "B"
            bs.BSTYPE = "M"
            bs.BSGUID = Guid.NewGuid.ToString
        Else
            BSGrid.Rows.Add(sellers.Count + 1, String.Empty, String.Empty)
            bs = sellers(sellers.Count - 1)
            iCurrentBSOrder = bs.BSORDER.Value
            bs.BSFLAG = "S"
            bs.BSTYPE = "M"
            bs.BSGUID = Guid.NewGuid.ToString
        End If
        Call SetAddressControlsEnabled(True)

        txtFirstName.Focus()

    End Sub
    ''' <summary>
    ''' Asks for confirmation using the record's name; answering No leaves everything as it is.
    ''' DialogResult.No and MsgBoxResult.No share the same value, so the comparison works.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim userChoice As System.Windows.Forms.DialogResult

        userChoice = MessageBox.Show("Delete '" & bs.BSNAME & "' ?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If userChoice = MsgBoxResult.No Then Exit Sub

        If iCurrentTab = 0 Then
            ' The matching corporate record is removed before RemoveAt, while buyers still holds
            ' the row's BSORDER. Exit For is needed because continuing a For Each after removing
            ' from the same collection would raise an error.
            For Each item As BSCORP In buyersCorp
                If item.CORPORDER = buyers(BSGrid.CurrentRow.Index).BSORDER Then
                    buyersCorp.Remove(item)
                    Exit For
                End If
            Next
            buyers.RemoveAt(BSGrid.CurrentRow.Index)

            ' Once the last buyer is gone, the master buyer name fields and notes are cleared and
            ' the inputs are disabled. Otherwise the remaining buyers are renumbered from 1 and
            ' each row is repainted: deleting the second of orders 1, 2, 3 leaves 1, 3, which
            ' becomes 1, 2.
            If buyers.Count = 0 Then
                FileInfo.Instance.ccMaster.BNAMES = String.Empty
                FileInfo.Instance.ccMaster.BNAMESJOIN = String.Empty
                FileInfo.Instance.ccMaster.BNAMESAKA = String.Empty
                FileInfo.Instance.ccMaster.BPROACKNOW = String.Empty
                sBNotes = String.Empty
                bNotes = Nothing
                Call SetAddressControlsEnabled(False)
            Else
                Dim order As Integer = 0
                For Each item As BSINFO In buyers
                    order += 1
                    item.BSORDER = order
                    BSGrid.Rows(order - 1).InvalidateRow()
                Next
                Call BuildJoinedNames("B")
                Call SetAddressControlsEnabled(True)
            End If
        Else
            ' Mirrors the buyer branch for sellers, using sellersCorp, the S master fields and
            ' seller notes.
            For Each item As BSCORP In sellersCorp
                If item.CORPORDER = sellers(BSGrid.CurrentRow.Index).BSORDER Then
                    sellersCorp.Remove(item)
                    Exit For
                End If
            Next
            sellers.RemoveAt(BSGrid.CurrentRow.Index)
            If sellers.Count = 0 Then
                FileInfo.Instance.ccMaster.SNAMES = String.Empty
                FileInfo.Instance.ccMaster.SNAMESJOIN = String.Empty
                FileInfo.Instance.ccMaster.SNAMESAKA = String.Empty
                FileInfo.Instance.ccMaster.SPROACKNOW = String.Empty
                sSNotes = String.Empty
                sNotes = Nothing
                Call SetAddressControlsEnabled(False)
            Else
                Dim order As Integer = 0
                For Each item As BSINFO In sellers
                    order += 1
                    item.BSORDER = order
                    BSGrid.Rows(order - 1).InvalidateRow()
                Next
                Call BuildJoinedNames("S")
                Call SetAddressControlsEnabled(True)
            End If
        End If
        ' The memo is refreshed in every case, including when the list is now empty.
        Call DisplayBuyerSellerMemoNames()
    End Sub

    ''' <summary>
    ''' Each navigation button only records its direction in iWhichWay and then closes; saving
    ''' happens in FormClosing.
    ''' </summary>
    Private Sub cmdFinished_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdFinished.Click
        Closers_Choice_Public_Variables.iWhichWay = 0
        Call Me.Close()
    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        Closers_Choice_Public_Variables.iWhichWay = 1
        Call Me.Close()
    End Sub
    Private Sub cmdPrevious_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevious.Click

        Closers_Choice_Public_Variables.iWhichWay = -1
        Call Me.Close()


    End Sub
    ''' <summary>
    ''' Copies the stored name text for the current tab into the title-vested box; any other
    ''' iCurrentTab value leaves the box unchanged.
    ''' </summary>
    Private Sub cmdRefreshTitleVested_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefreshTitleVested.Click
        Select Case iCurrentTab
            Case 0
                txtTitleVestedIn.Text = FileInfo.Instance.ccMaster.BNAMESAKA
            Case 1
                txtTitleVestedIn.Text = FileInfo.Instance.ccMaster.SNAMESAKA
        End Select
        txtTitleVestedIn.Focus()
    End Sub

    Public Sub mnuFileSettlementStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSettlementStatement.Click
        'Ignore this menu event
    End Sub

    Public Sub mnuFinished_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFinished.Click
        ' Going through PerformClick runs cmdFinished_Click, so iWhichWay is set the same way as a
        ' button click.
        Call cmdFinished.PerformClick()    'Raise the Command button's Click event.
    End Sub

    ''' <summary>
    ''' Opens the shared list editor as a modal dialog, tells it which list database to use, and
    ''' places it at this form's position. After it closes, the combo is rebound from the database
    ''' so the user's edits show up.
    ''' </summary>
    Public Sub mnuListsJoiningPhrases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuListsJoiningPhrases.Click
        Dim iCurrentDB As Short
        Dim frmPrefixJoining As New frmPrefixJoining

        With frmPrefixJoining
            'Tell the form what Database we are using here for Joining Lists
            iCurrentDB = ListsDatabases.iJoiningPhrases_ListsDB
            .iPrefixDataBase = iCurrentDB
            .nLeft = Me.Left
            .nTop = Me.Top
            .ShowDialog()
        End With
        cboJoiningPhrases.DisplayMember = "JOINING1"
        cboJoiningPhrases.ValueMember = "JOINING1"
        cboJoiningPhrases.DataSource = (New CALMENO.BLL.JoiningBLL(Closers_Choice_Public_Variables.dataPath.DatabasesPath, Closers_Choice_Public_Variables.dbEngine)).GetRecord

    End Sub

    ''' <summary>
    ''' Same pattern as the joining-phrase editor, but for the phone-types list; the phone-type
    ''' combo is then reloaded.
    ''' </summary>
    Public Sub mnuListsPhoneTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuListsPhoneTypes.Click
        Dim iCurrentDB As Short
        Dim frmPrefixJoining As New frmPrefixJoining

        With frmPrefixJoining
            'Tell the form what Database we are using here for PhoneTypes Lists
            iCurrentDB = ListsDatabases.iPhoneTypes_ListsDB
            .iPrefixDataBase = iCurrentDB
            .nLeft = Me.Left
            .nTop = Me.Top
            .ShowDialog()
        End With
        _cboPhoneType_0.DataSource = LoadPhoneTypes()


    End Sub

    ''' <summary>
    ''' Same pattern for salutations; the salutation combo is rebound with the same members as at
    ''' load.
    ''' </summary>
    Public Sub mnuListsSalutations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuListsSalutations.Click
        Dim iCurrentDB As Short
        Dim frmPrefixJoining As New frmPrefixJoining

        With frmPrefixJoining
            'Tell the form what Database we are using here for Salutations Lists
            iCurrentDB = ListsDatabases.iSalutations_ListsDB
            .iPrefixDataBase = iCurrentDB
            .nLeft = Me.Left
            .nTop = Me.Top
            .ShowDialog()
        End With
        cboSalutations.DisplayMember = "PREFIX1"
        cboSalutations.ValueMember = "PREFIX1"
        cboSalutations.DataSource = (New CALMENO.BLL.PrefixesBLL(Closers_Choice_Public_Variables.dataPath.DatabasesPath, Closers_Choice_Public_Variables.dbEngine)).GetRecord()
    End Sub


    ''' <summary>
    ''' Runs before an entity-type option turns on and can cancel the change. A prompt appears only
    ''' for an existing record outside data loading, and only when the change crosses the
    ''' corporation boundary. For example, with iCurrentBsType = 2, choosing option 0 asks "from a
    ''' Corporation?", while choosing option 1 from option 0 asks nothing. No is the default button,
    ''' and answering No keeps the old option.
    ''' </summary>
    Private Sub EntityTypeChanging(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangingEventArgs) Handles _optEntityType_1.ToggleStateChanging, _optEntityType_0.ToggleStateChanging, _optEntityType_2.ToggleStateChanging

        If bFormLoaded = True Then
            If args.NewValue = Telerik.WinControls.Enumerations.ToggleState.On Then
                If bAddMode = False Then    'Do NOT prompt when adding a person
                    Dim iButtonID As Integer = 0

                    Select Case DirectCast(sender, Telerik.WinControls.UI.RadRadioButton).Name
                        Case "_optEntityType_0"
                            iButtonID = 0
                        Case "_optEntityType_1"
                            iButtonID = 1
                        Case "_optEntityType_2"
                            iButtonID = 2
                    End Select

                    If bDataLoading = False Then
                        Dim sMessage As String = String.Empty
                        Select Case iButtonID
                            Case 0, 1  'Person, Multiple
                                If iCurrentBsType = 2 Then
                                    sMessage = "Change '" & bs.BSNAME & "' from a Corporation?"
                                End If

                            Case 2  'Corporation
                                If iCurrentBsType <> 2 Then
                                    sMessage = "Change '" & bs.BSNAME & "' to a Corporation?"
                                End If
                        End Select
                        If sMessage <> String.Empty Then
                            If MessageBox.Show(sMessage, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = MsgBoxResult.No Then
                                args.Cancel = True
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sets BSTYPE to "M", "W" or "C" for options 0, 1 and 2. During data loading it only records
    ''' the current type index and returns, before the corporate fields, tax mask and names are
    ''' touched.
    ''' </summary>
    Private Sub EntityTypeChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles _optEntityType_1.ToggleStateChanged, _optEntityType_0.ToggleStateChanged, _optEntityType_2.ToggleStateChanged

        If bFormLoaded = True Then
            If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then

                If bs Is Nothing Then Exit Sub
                Dim corpIndex As String
                Dim iIndex As Integer = 0
                Dim oldTax As String

                Select Case DirectCast(sender, Telerik.WinControls.UI.RadRadioButton).Name
                    Case "_optEntityType_0"
                        iIndex = 0
                        bs.BSTYPE = "M"
                    Case "_optEntityType_1"
                        iIndex = 1
                        bs.BSTYPE = "W"
                    Case "_optEntityType_2"
                        iIndex = 2
                        bs.BSTYPE = "C"

                End Select

                If bDataLoading Then
                    bs.BSTYPE = "M" 'don't kill the data already in place - do it when the user intentionally
                    iCurrentBsType = iIndex
                    Exit Sub
                Else

                    ' When leaving the corporation type, the single full-name text is split into
                    ' salutation, first, middle, last and suffix, and those parts fill the
                    ' separate name boxes.
                    If iIndex <> iCurrentBsType Then
                        If iCurrentBsType = 2 Then
                            Dim salutations As String = String.Empty
                            Dim fname As String = String.Empty
                            Dim mname As String = String.Empty
                            Dim lname As String = String.Empty
                            Dim suffix As String = String.Empty
                            BuyerSeller.FMLNameAll(fname, mname, lname, salutations, suffix, txtFullName.Text)
                            cboSalutations.Text = salutations
                            txtFirstName.Text = fname
                            txtMiddleName.Text = mname
                            txtLastName.Text = lname
                            txtSuffix.Text = suffix
                        End If
                        iCurrentBsType = iIndex
                    End If

                End If

                ' The text is captured before the mask switches between the corporation format and
                ' the personal format, then written back through Value after the switch.
                Call EnableDisableCorp(iIndex = 2)
                oldTax = txtTaxNumber.Text
                If iIndex = 2 Then
                    txtTaxNumber.Mask = "99-99999999"
                Else
                    txtTaxNumber.Mask = "999-99-9999"
                End If
                txtTaxNumber.Value = oldTax
                If iCurrentTab = 0 Then
                    Call BuildJoinedNames("B")
                Else
                    Call BuildJoinedNames("S")
                End If

                'Since this change causes a BUILD to the joined
                'record, we do NOT want to log that change
                Call DisplayBuyerSellerMemoNames()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the option being turned on acts: the memo is rebuilt for the newly chosen name view.
    ''' </summary>
    Private Sub DisplayNamesChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles _optNames_0.ToggleStateChanged, _optNames_1.ToggleStateChanged, _optNames_2.ToggleStateChanged

        If bFormLoaded = True Then
            If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                'The Memo should contain what ever name they have selected
                Call DisplayBuyerSellerMemoNames()
                DirectCast(sender, Telerik.WinControls.UI.RadRadioButton).TabStop = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the trimmed attachment text on bs. Names are rebuilt only for tab 0 or 1; any other
    ''' iCurrentTab value skips the rebuild but still refreshes the memo.
    ''' </summary>
    Private Sub txtAttachment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAttachment.TextChanged


        If bFormLoaded Then
            If bDataLoading Then Exit Sub
            If bs Is Nothing Then Exit Sub

            bs.BSATTACH = Trim(txtAttachment.Text)

            Select Case iCurrentTab
                Case 0
                    Call BuildJoinedNames("B")
                Case 1
                    Call BuildJoinedNames("S")
            End Select

            'Since this change causes a BUILD to the joined
            'record, we do NOT want to log that change

            Call DisplayBuyerSellerMemoNames()
        End If

    End Sub



    ''' <summary>
    ''' Any of the three signing boxes triggers CorporateSync. There is no bDataLoading check, so it
    ''' also runs while values are being loaded.
    ''' </summary>
    Private Sub CorpSigningTextChanging(ByVal sender As Object, ByVal e As Telerik.WinControls.TextChangingEventArgs) Handles _txtCorpSigning_2.TextChanging, _txtCorpSigning_1.TextChanging, _txtCorpSigning_0.TextChanging

        If bFormLoaded Then Call CorporateSync()

    End Sub

    ''' <summary>
    ''' Any of the three e-mail boxes triggers EmailSync, with the same lack of a loading check.
    ''' </summary>
    Private Sub EmailChanging(ByVal sender As Object, ByVal e As Telerik.WinControls.TextChangingEventArgs) Handles _txtEmail_2.TextChanging, _txtEmail_1.TextChanging, _txtEmail_0.TextChanging

        If bFormLoaded Then Call EmailSync()

    End Sub



    ''' <summary>
    ''' Each name part rebuilds the full name on TextChanged, which is skipped during loading, and
    ''' again on Leave, which is not, so leaving the box always brings the full name up to date.
    ''' </summary>
    Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged

        If bFormLoaded Then
            If bDataLoading Then Exit Sub
            BuildFullName()
        End If

    End Sub

    Private Sub txtFirstName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.Leave
        If bFormLoaded Then BuildFullName()
    End Sub

    ''' <summary>
    ''' Copies the trimmed full name into bs.BSNAME and the frame caption, rebuilds names for the
    ''' tab, refreshes the memo and updates the title-vested warning. The grid row is repainted even
    ''' when bs is Nothing, which needs a current row.
    ''' </summary>
    Private Sub txtFullName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFullName.TextChanged

        If bFormLoaded Then
            If bDataLoading Then Exit Sub

            If bs IsNot Nothing Then
                bs.BSNAME = txtFullName.Text.Trim
                fraBuyerSellerInfo.Text = bs.BSNAME
                Select Case iCurrentTab

                    Case 0
                        Call BuildJoinedNames("B")
                    Case 1
                        Call BuildJoinedNames("S")
                End Select

                Call DisplayBuyerSellerMemoNames()
                Call SetTitleVestedWarning()

            End If

            BSGrid.CurrentRow.InvalidateRow()
        End If

    End Sub
    ''' <summary>
    ''' Cancelling here means this box's popup never opens.
    ''' </summary>
    Private Sub txtFullName_PopupOpening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFullName.PopupOpening
        e.Cancel = True
    End Sub
    Private Sub txtLastName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.TextChanged

        If bFormLoaded = True Then
            If bDataLoading = True Then Exit Sub
            Call BuildFullName()
        End If

    End Sub
    Private Sub txtLastName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.Leave
        If bFormLoaded = True Then Call BuildFullName()
    End Sub

    Private Sub txtMiddleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMiddleName.TextChanged

        If bFormLoaded = True Then
            If bDataLoading = True Then Exit Sub
            Call BuildFullName()
        End If

    End Sub
    Private Sub txtMiddleName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMiddleName.Leave
        If bFormLoaded = True Then Call BuildFullName()
    End Sub
    ''' <summary>
    ''' Entering the names box marks a multi-line box as focused, so the KeyDown and KeyPress
    ''' handlers leave Enter alone there.
    ''' </summary>
    Private Sub txtNames_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNames.Enter
        If bFormLoaded Then bMultiLineTextWithFocus = True
    End Sub

End Class
