' Edits the underwriter, lender, customer, settlement-agent and staff parts of the current file,
' held in the shared FileInfo.Instance.ccMaster record and in a disclosure record loaded when the
' form opens. Load builds the selectors: the license list from a company file, the staff list
' bound to either the normal or the locked combos depending on a lock flag, and the underwriter
' names. LoadScreenValues then copies the master record into the controls and replays the saved
' underwriter name, state and area through the cascade handlers. The cascade runs from name to
' distinct states, then to distinct areas, and ActivateBatchIDs decides whether the batch field
' shows. SaveScreenValues writes the controls back, pushes the underwriter to four title tables,
' the disclosure and the master, and warns when the underwriter differs from its load-time values.
' It runs on close and before dialogs that read the record, while the bLoading and bLoadingData
' flags hold back event handlers during filling.
Imports dalreZa
Imports CALMENO.DAL.DBF
Imports CALMENO.DAL.EDMX.Models
Imports CALMENO.DAL.EDMX
Imports CALMENO.BLL
Imports CALMENO.COM.Model
Imports CARD = CALMENO.DAL.EDMX.CARD
Imports Telerik.WinControls.UI

Partial Friend Class frmUWLenderAgentCustomer
    Inherits Telerik.WinControls.UI.RadForm
    ''' <summary>
    ''' True from the start of Load until LoadScreenValues has finished. The underwriter-name and
    ''' signing-agent handlers return early while it is set, and FormClosing uses it to choose
    ''' between unlocking without saving and saving.
    ''' </summary>
    Private bLoading As Boolean
    ''' <summary>
    ''' Set only for the length of LoadScreenValues. While it is set, HandleUnderwriterName and
    ''' HandleUnderwriterState do not force the first state or area, so the saved state and area can
    ''' be selected next instead.
    ''' </summary>
    Private bLoadingData As Boolean
    ''' <summary>
    ''' Set by the Enter and Leave handlers of txtInsured and txtLenderLoanClause. The form-level
    ''' key handlers read it so that Return types a new line in those boxes instead of acting as
    ''' Tab.
    ''' </summary>
    Private bMultiLineTextWithFocus As Boolean
    ''' <summary>
    ''' sSaveUWCode, sSaveUWState and sSaveUWArea hold the underwriter code, state and area as read
    ''' from the master at load. SaveScreenValues compares the new values with them to decide on the
    ''' premium warning. They are not updated after a save, so later saves in the same session
    ''' compare against the load-time values.
    ''' </summary>
    Private sSaveUWCode As String
    Private sSaveUWState As String
    Private sSaveUWArea As String
    ''' <summary>
    ''' Several dialog handlers set this. Load clears it at its start and, if it has been set again
    ''' by the time of its later check, returns before LoadScreenValues runs.
    ''' </summary>
    Private bSkipSub As Boolean
    ''' <summary>
    ''' Operator list shared by every staff combo through separate BindingSources. The SetXxxCBO
    ''' methods append placeholder operators to it, with OPERNUMBER -1, for stored names that are
    ''' not in the list.
    ''' </summary>
    Dim staff As List(Of [OPERATOR])
    ''' <summary>
    ''' Full underwriter code table from the underwriter path, one row per code, state and area
    ''' combination. UWNames, UWStates and UWAreas are all distinct projections of it.
    ''' </summary>
    Private UWAll As List(Of CALMENO.DAL.EDMX.Models.UWCodes)
    Private UWAreas As List(Of String)
    ''' <summary>
    ''' Pairs of (MUWCODE, UWNAME); Item1 is the combo's value and Item2 its display text. Distinct
    ''' uses tuple value equality, so rows that share code and name but differ in state or area
    ''' produce one entry.
    ''' </summary>
    Private UWNames As List(Of Tuple(Of String, String))
    Private UWStates As List(Of String)
    Private sUWName As String
    ''' <summary>
    ''' Disclosure record of the current file, read in Load. It holds the settlement license, agent
    ''' license ID and email, and the lender NMLS fields, and SaveScreenValues writes it back.
    ''' </summary>
    Private cDisclosure As DISCLOSURE
    Dim _initializeThread As System.ComponentModel.BackgroundWorker


    ''' <summary>
    ''' The combo displays Item2 of each license tuple while SelectedValue is Item1. For a file line
    ''' "A","B" the list shows B and the label reads "- A"; with no selection the label is cleared.
    ''' </summary>
    Private Sub cboLicenseNumber_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cboLicenseNumber.SelectedIndexChanged
        If cboLicenseNumber.SelectedIndex = -1 Then
            lblLicenseState.Text = String.Empty
        Else
            lblLicenseState.Text = "- " & cboLicenseNumber.SelectedValue
        End If
    End Sub
    Private Sub cboSigningAgent_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) _
        Handles cboSigningAgent.TextChanged
        ' Blanking the text also drops the selection, so the previously bound OPERATOR is no
        ' longer selected.
        If String.IsNullOrWhiteSpace(cboSigningAgent.Text) Then
            cboSigningAgent.SelectedIndex = -1 'clear the pick and the data source
        End If
    End Sub
    Private Sub cboSigningAgent_NotInList(eventSender As System.Object, eventArgs As System.EventArgs)
        cboSigningAgent.SelectedIndex = -1 'clear the pick and the data source
    End Sub
    ''' <summary>
    ''' While loading, LoadScreenValues calls HandleUnderwriterName itself in a fixed order, so the
    ''' event-driven call is skipped to avoid resetting state and area twice.
    ''' </summary>
    Private Sub cboUWNames_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cboUWNames.SelectedIndexChanged

        If Not bLoading Then
            HandleUnderwriterName()
        End If
    End Sub
    Private Sub cboUWNames_KeyDown(sender As Object, e As KeyEventArgs) Handles cboUWNames.KeyDown

        ' Delete wipes the underwriter code, state and area in the master and hides the state,
        ' area and batch selectors. SaveScreenValues then finds the name empty and saves empty
        ' underwriter fields.
        If e.KeyCode = Keys.Delete Then
            FileInfo.Instance.ccMaster.UWCODE = ""
            FileInfo.Instance.ccMaster.UWSTUSE = ""
            FileInfo.Instance.ccMaster.UWAREA = ""
            cboUWNames.Text = ""
            cboUWNames.SelectedIndex = -1
            cboUWStates.Text = ""
            cboUWStates.SelectedIndex = -1
            cboUWStates.Visible = False
            cboUWStateAreas.Text = ""
            cboUWStateAreas.SelectedIndex = -1
            cboUWStateAreas.Visible = False
            txtBatchId.Text = ""
            txtBatchId.SelectedItem = Nothing
            txtBatchId.Visible = False
            lblBatchId.Visible = False
        End If
    End Sub
    Private Sub cboUWNames_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboUWNames.KeyPress

        ' Backspace clears the same master fields and selections as Delete. Unlike the Delete
        ' branch, the state and area combos are emptied but not hidden here.
        If e.KeyChar = ChrW(Keys.Back) Then
            FileInfo.Instance.ccMaster.UWCODE = ""
            FileInfo.Instance.ccMaster.UWSTUSE = ""
            FileInfo.Instance.ccMaster.UWAREA = ""
            cboUWNames.Text = ""
            cboUWNames.SelectedIndex = -1
            cboUWStates.Text = ""
            cboUWStates.SelectedIndex = -1
            cboUWStateAreas.Text = ""
            cboUWStateAreas.SelectedIndex = -1
            txtBatchId.Text = ""
            txtBatchId.SelectedItem = Nothing
            txtBatchId.Visible = False
            lblBatchId.Visible = False
        End If
    End Sub
    Private Sub cboUWStateAreas_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cboUWStateAreas.SelectedIndexChanged

        ' Each area change writes the area text into UWAREA and may reveal the batch field.
        HandleUnderwriterArea()

    End Sub
    Private Sub cboUWStates_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cboUWStates.SelectedIndexChanged

        ' Each state change rebuilds the area list for the selected code and state.
        HandleUnderwriterState()
    End Sub
    Private Sub cmdViewCustomerNotes_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdViewCustomerNotes.Click
        'show the card notes
        ShowCardNotes(FileInfo.Instance.ccMaster.CUSTCODE, "Customer")
    End Sub
    Private Sub cmdViewLenderNotes_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdViewLenderNotes.Click
        'show the card notes
        ShowCardNotes(FileInfo.Instance.ccMaster.LENDCODE, "Lender Information")

    End Sub
    ''' <summary>
    ''' Looks the card up by code and shows its notes in an information box titled with the caption.
    ''' Nothing is shown when the lookup returns no card.
    ''' </summary>
    Public Sub ShowCardNotes(sCardCode As String, sMessageCaption As String)

        Dim gCard As CARD


        Dim cc As New CardsBLL(dataPath.DatabasesPath, dbEngine)

        gCard = cc.GetRecord(sCardCode)

        If gCard IsNot Nothing Then MsgBox(gCard.CARDNOTES, MsgBoxStyle.Information, sMessageCaption)

    End Sub
    Private Sub frmUWLenderAgentCustomer_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        ' bLoading stays True until LoadScreenValues finishes, which keeps the underwriter-name
        ' and signing-agent handlers quiet while combos get data sources.
        bLoading = True

        bSkipSub = False
        iWhichWay = 0

        ' The option list and the select-all Enter handlers must exist before LoadScreenValues,
        ' because ClearLenderDetails and txtLenderLoanClause_TextChanged iterate optLoanClause.
        SetControlArray()

        ' Loaded before LoadScreenValues because that method, SetToDefaults and SetSigningAgentCBO
        ' all read fields of cDisclosure.
        cDisclosure = New DisclosureBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.ccMaster.FILENO)

        InitializeLicenseCombo()


        ' Lender, ordered-by and customer inputs are set up against their lock bits before any
        ' text is put into them.
        LockedInputs.LockedInputsSetup(cboLenderSelect, LockPlayerDropdowns.nLender)
        LockedInputs.LockedInputsSetup(txtOrderedBy, LockPlayerDropdowns.nLender)
        LockedInputs.LockedInputsSetup(txtCustomerSelect, LockPlayerDropdowns.nCustomer)

        ' The staff list must be loaded before the binding below; both branches bind all four
        ' staff combos to it.
        staff = New OperatorBLL(dataPath.DatabasesPath, dbEngine).GetRecord

        ' LockPlayerDropdown is a bit set. A nonzero And with nSellerInfo means that bit is on, so
        ' the locked staff combos are shown and bound, otherwise the normal ones.
        If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nSellerInfo) <> 0 Then
            cboOperatorLocked.Visible = True
            cboOperator.Visible = False
            cboPreparorLocked.Visible = True
            cboPreparor.Visible = False
            cboAttorneyLocked.Visible = True
            cboAttorney.Visible = False

            ' Each combo gets its own BindingSource over the same list, so each has its own
            ' current position and choosing in one combo does not move the others.
            Dim bs1 As New Windows.Forms.BindingSource()
            bs1.DataSource = staff
            cboOperatorLocked.DataSource = bs1
            cboOperatorLocked.DisplayMember = "OPERNAME"
            cboOperatorLocked.ValueMember = "OPERNUMBER"

            Dim bs2 As New Windows.Forms.BindingSource()
            bs2.DataSource = staff
            cboPreparorLocked.DataSource = bs2
            cboPreparorLocked.DisplayMember = "OPERNAME"
            cboPreparorLocked.ValueMember = "OPERNUMBER"

            Dim bs3 As New Windows.Forms.BindingSource()
            bs3.DataSource = staff
            cboAttorneyLocked.DataSource = bs3
            cboAttorneyLocked.DisplayMember = "OPERNAME"
            cboAttorneyLocked.ValueMember = "OPERNUMBER"

            Dim bs4 As New Windows.Forms.BindingSource()
            bs4.DataSource = staff
            cboSigningAgentLocked.DataSource = bs4
            cboSigningAgentLocked.DisplayMember = "OPERNAME"
            cboSigningAgentLocked.ValueMember = "OPERNUMBER"

        Else

            cboOperatorLocked.Visible = False
            cboOperator.Visible = True
            cboPreparorLocked.Visible = False
            cboPreparor.Visible = True
            cboAttorneyLocked.Visible = False
            cboAttorney.Visible = True

            Dim bs1 As New Windows.Forms.BindingSource
            bs1.DataSource = staff
            cboOperator.DataSource = staff
            cboOperator.DisplayMember = "OPERNAME"
            cboOperator.ValueMember = "OPERNUMBER"

            Dim bs2 As New Windows.Forms.BindingSource
            bs2.DataSource = staff
            cboPreparor.DataSource = bs2
            cboPreparor.DisplayMember = "OPERNAME"
            cboPreparor.ValueMember = "OPERNUMBER"

            Dim bs3 As New Windows.Forms.BindingSource
            bs3.DataSource = staff
            cboAttorney.DataSource = bs3
            cboAttorney.DisplayMember = "OPERNAME"
            cboAttorney.ValueMember = "OPERNUMBER"

            Dim bs4 As New Windows.Forms.BindingSource
            bs4.DataSource = staff
            cboSigningAgent.DataSource = bs4
            cboSigningAgent.DisplayMember = "OPERNAME"
            cboSigningAgent.ValueMember = "OPERNUMBER"
            ' Starts the signing agent blank instead of on the first operator; SetSigningAgentCBO
            ' later selects the stored name.
            cboSigningAgent.SelectedIndex = -1
        End If


        ' Must run before LoadScreenValues, which selects the saved code in cboUWNames by value.
        LoadUWSelectors()

        ' State, area and batch controls stay hidden until the underwriter cascade shows them.
        cboUWStates.Visible = False
        cboUWStateAreas.Visible = False
        lblBatchId.Visible = False
        txtBatchId.Visible = False

        Text = FormCaption(Me)
        'don't trap return on the multi-line textbox
        bMultiLineTextWithFocus = False

        'we just want the main title company to be a selection from the sub branches
        If companyPersonalities > 0 Then
            ' Settlement branches appear only when companyPersonalities is above zero, and are
            ' hidden again if LoadSSPs leaves the list empty.
            lblSettlementAgents.Visible = True
            With cboSettlementBranches
                .Visible = True
                .Text = String.Empty
                Call LoadSSPs()
                If .Items.Count <= 0 Then
                    .Visible = False
                    lblSettlementAgents.Visible = False
                End If
            End With
        Else
            lblSettlementAgents.Visible = False
            cboSettlementBranches.Visible = False
        End If


        ' Returns without loading screen values if bSkipSub was set again during the steps above;
        ' bLoading then stays True.
        If bSkipSub Then
            bSkipSub = False
            Return
        End If

        If bLoading Then
            LoadScreenValues()
            bLoading = False

            ' In the close module the Title menu is disabled and the Next button hidden; every
            ' other module shows both.
            Select Case moduleInOperation

                Case ePCModules.eabvasClose
                    mnuTitle.Enabled = False
                    cmdFinished.Refresh()
                    cmdNext.Visible = False
                Case Else
                    mnuTitle.Enabled = True
                    cmdNext.Visible = True
            End Select

            'Either set focus to the dropdown if not locked code or to the locked textbox
            If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nSellerInfo) = 0 Then
                cboOperator.Focus()
            Else
                cboOperatorLocked.Focus()
            End If

            'once uwnames are filled the cmdfinished is disbled and needs to be reset
            cmdFinished.Enabled = True
            ' Both buttons are set enabled at the end of every full load.
            cmdNext.Enabled = True
        End If


    End Sub
    ''' <summary>
    ''' Turns Return into Tab when no multi-line box has focus; errors are ignored.
    ''' </summary>
    Private Sub frmUWLenderAgentCustomer_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        On Error Resume Next
        'If return and not a multiline text box with focus, send tab
        If bMultiLineTextWithFocus Then
            Exit Sub
        ElseIf KeyCode = System.Windows.Forms.Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

    End Sub
    ''' <summary>
    ''' Return (13) is replaced by 0 and marked handled unless a multi-line box has focus, so the
    ''' key press is swallowed after KeyDown has already sent Tab.
    ''' </summary>
    Private Sub frmUWLenderAgentCustomer_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        'ignore the press of return in a multiline text box
        If Not bMultiLineTextWithFocus Then
            If KeyAscii = System.Windows.Forms.Keys.Return Then KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Chooses between releasing the file without saving and saving the screen, depending on how
    ''' and when the form is closed.
    ''' </summary>
    Private Sub frmUWLenderAgentCustomer_FormClosing(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason


        ' A user close while bLoading is still True, which happens only if Load returned early,
        ' unlocks the master record without saving. If the unlock fails the close is cancelled.
        If UnloadMode = System.Windows.Forms.CloseReason.UserClosing AndAlso bLoading Then
            Cancel = True
            Dim cCCMaster As New CCMasterBLL(dataPath.DatabasesPath, dbEngine)


            If Not cCCMaster.UnlockWithoutSaving(FileInfo.Instance.CurrentFileNo) Then
                MsgBox("Error unlocking CCMaster")
                eventArgs.Cancel = True
                Exit Sub
            End If
        Else
            ' In every other case the screen is saved when a file number is present; a blank file
            ' number skips the save.
            If Trim(FileInfo.Instance.CurrentFileNo) <> "" Then SaveScreenValues()
            'don't unload on user close request
            eventArgs.Cancel = Cancel
        End If

    End Sub
    Private Sub frmUWLenderAgentCustomer_FormClosed(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Disposes the form once it has closed.
        Me.Dispose()

    End Sub
    Private Sub DisplayAgentCodeNumber()

        ' Example: AGENTCODE "X1" and AGNTNUMBER "7" give "Agent: X1  Agency Number: 7". An empty
        ' agent code clears the label even if a number is stored.
        If FileInfo.Instance.ccMaster.AGENTCODE <> String.Empty Then
            lblAgencyNumber.Text = "Agent: " & FileInfo.Instance.ccMaster.AGENTCODE & "  " & "Agency Number: " & FileInfo.Instance.ccMaster.AGNTNUMBER

        Else
            lblAgencyNumber.Text = String.Empty
        End If

    End Sub
    ''' <summary>
    ''' Copies the master and disclosure values into the controls, replaying the underwriter cascade
    ''' and filling settlement defaults when the agent name is blank.
    ''' </summary>
    Private Sub LoadScreenValues()

        ' Any failing statement is skipped and loading continues, so a bad value leaves its
        ' control as it was and bLoadingData is still cleared at the end.
        On Error Resume Next

        'get card default for tracking name (and add they have been selected to prevent change events during load
        bLoadingData = True ' this prevents state and area changes to trigger reset of underwriter

        'get card default for tracking name
        With FileInfo.Instance.ccMaster
            txtTrackingName.Text = .TRACKNAME

            Dim cCard As New CardsBLL(dataPath.DatabasesPath, dbEngine)

            'this removes a possible "Select from list..." from display in the selector
            txtCustomerSelect.Text = .CUSTNAME
            ' A customer with no name shows its code instead.
            If txtCustomerSelect.Text = "" Then txtCustomerSelect.Text = .CUSTCODE 'if no name, display code
            LockedInputs.LockedInputsEmpty(txtCustomerSelect, LockPlayerDropdowns.nCustomer)
            ' The Tag keeps the code, which SaveScreenValues writes back to CUSTCODE, while the
            ' Text shows the name.
            txtCustomerSelect.Tag = .CUSTCODE
            ' The notes buttons show only for cards that have notes.
            cmdViewCustomerNotes.Visible = cCard.CardCodeHasNotes(.CUSTCODE)

            cmdViewLenderNotes.Visible = cCard.CardCodeHasNotes(.LENDCODE)

            cboLenderSelect.Text = .LENDNAME
            If cboLenderSelect.Text = "" Then cboLenderSelect.Text = .LENDCODE 'if noname display code
            LockedInputs.LockedInputsEmpty(cboLenderSelect, LockPlayerDropdowns.nLender)
            cboLenderSelect.Tag = .LENDCODE
            txtLoanNumber.Text = .LOANNO

            ' Each staff combo is matched by stored name; names missing from the list are added as
            ' placeholders.
            SetOperationsStaffCBO(.SITLEOPE)

            SetPreparedByCBO(.CLOSEPREP)
            SetAttorneyCBO(.CLOSEOFCR)
            SetSigningAgentCBO(.SETLSIGNER)

            'keep the original underwriter data around to see if the rates have changed.
            sSaveUWCode = .UWCODE
            sSaveUWState = .UWSTUSE
            sSaveUWArea = .UWAREA
            ' Replays the cascade in order: select the name and call its handler, then the state,
            ' then the area. Each level runs only when the saved value is non-empty and was found
            ' in the combo. DoEvents lets queued messages run after each data-source change before
            ' the next value is selected.
            If sSaveUWCode <> String.Empty Then
                cboUWNames.SelectedValue = sSaveUWCode

                If cboUWNames.SelectedIndex <> -1 Then
                    HandleUnderwriterName()
                    Application.DoEvents()

                    If sSaveUWState <> String.Empty Then
                        cboUWStates.SelectedValue = sSaveUWState
                        If cboUWStates.SelectedIndex <> -1 Then 'there is a state, and area needs to be selected
                            HandleUnderwriterState()
                            Application.DoEvents()

                            If sSaveUWArea <> String.Empty Then
                                cboUWStateAreas.SelectedValue = sSaveUWArea
                                If cboUWStateAreas.SelectedIndex <> -1 Then
                                    HandleUnderwriterArea()
                                    Application.DoEvents()
                                End If
                            End If
                        End If
                    End If
                End If

                ' HandleUnderwriterName blanks UWSTUSE and UWAREA, and the state and area handlers
                ' may store other values when a saved one is not in the list, so the saved triple
                ' is put back.
                .UWCODE = sSaveUWCode
                .UWSTUSE = sSaveUWState
                .UWAREA = sSaveUWArea

            Else
                ' With no saved code, the name is cleared and the state, area and batch controls
                ' are hidden and unbound.
                cboUWNames.Text = ""
                cboUWNames.SelectedIndex = -1


                cboUWStates.Visible = False
                cboUWStates.DataSource = Nothing
                cboUWStates.Text = ""
                cboUWStates.SelectedIndex = -1

                cboUWStateAreas.Visible = False
                cboUWStateAreas.SelectedIndex = -1 'remove any existing data
                cboUWStateAreas.DataSource = Nothing 'remove any existing data
                cboUWStateAreas.Text = "" 'convert from null to string
                lblBatchId.Visible = False
                txtBatchId.Visible = False


            End If

            ' An empty insured name defaults to the lender text. Under the third-party lock the
            ' "Select from list..." text is not copied.
            If .LENDINSURE = String.Empty Then
                If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nThirdParties) = 0 Then
                    txtInsured.Text = cboLenderSelect.Text
                Else
                    If cboLenderSelect.Text <> "Select from list..." Then
                        txtInsured.Text = cboLenderSelect.Text
                    End If
                End If
            Else
                txtInsured.Text = .LENDINSURE
            End If
            txtLenderLoanClause.Text = .LENDATTMNT
            txtOrderedBy.Text = .ORDEREDBY
            'this puts the file number digits (above the customer combo box) in for settlement agents
            txtCustomerFileNo.Text = .AGNTFILENO
            txtSettlementName.Text = .SETLAGENT
            txtSettlementStreet.Text = .SETLSTREET
            txtSettlementCityStateZip.Text = .SETLCITYST
            ' Phone values go through Cards.GetPhoneNumber for display.
            txtPhone.Text = Cards.GetPhoneNumber(.SETLPHONE)
            txtSettlementCounty.Text = .SETLCOUNTY
            ' The license combo takes its text from the disclosure, not from the master.
            cboLicenseNumber.Text = cDisclosure.SETLSTLIC
            DisplayAgentCodeNumber()

            'make sure that the setlagent field is set even if the agent code is not
            'there are then changes to several fields before the cmd button is pushed
            'we we can have changes from a prior fileno session
            If Trim(txtSettlementName.Text) = "" Then 'this is here in case the form is not reloaded when it goes back to a different fileno
                ' A blank settlement name means no agent data was saved for this file, so the
                ' company defaults fill the settlement fields.
                SetToDefaults()
            End If

            ' If the phone is still empty, the company's first phone number is used.
            If txtPhone.Value = String.Empty Then
                txtPhone.Text = Cards.GetPhoneNumber(ccApp.CompanyInfo.CompanyPhone1)
            End If

            ' The branch combo shows PREVFILENO only when it is visible.
            If cboSettlementBranches.Visible Then
                If FileInfo.Instance.ccMaster.PREVFILENO <> String.Empty Then
                    cboSettlementBranches.Text = FileInfo.Instance.ccMaster.PREVFILENO
                Else
                    cboSettlementBranches.Text = ""
                End If
            End If

            ' The batch ID text is restored first; ActivateBatchIDs then decides whether it is
            ' shown.
            txtBatchId.Text = FileInfo.Instance.ccMaster.BATCHID
        End With

        ' Runs once here, because HandleUnderwriterArea skips ActivateBatchIDs while bLoading is
        ' set.
        Call ActivateBatchIDs()

        bLoadingData = False

    End Sub
    ''' <summary>
    ''' Binds empty state and area lists and rebuilds the name list from the whole underwriter
    ''' table. It is also called again after underwriter maintenance.
    ''' </summary>
    Private Sub LoadUWSelectors()

        If UWStates Is Nothing Then UWStates = New List(Of String)
        cboUWStates.DataSource = UWStates
        If UWAreas Is Nothing Then UWAreas = New List(Of String)
        cboUWStateAreas.DataSource = UWAreas

        Dim uw = New UWCodesBLL(dataPath.UnderwriterPath, dbEngine)

        UWAll = uw.GetRecord(False)
        ' Example: rows (A, "Name1", TX) and (A, "Name1", OK) give one tuple (A, "Name1").
        UWNames = UWAll.Select(Function(i) New Tuple(Of String, String)(i.MUWCODE, i.UWNAME)).Distinct.ToList()
        With cboUWNames
            .DisplayMember = "Item2"
            .ValueMember = "Item1"
            .DataSource = UWNames
        End With

    End Sub
    ''' <summary>
    ''' Hides the batch controls, then, if a name is selected, reads the record for the current
    ''' code, state text and area text into FileInfo.Instance.entUWCode. The controls are shown
    ''' again only when its BATCHIDS is "T".
    ''' </summary>
    Private Sub ActivateBatchIDs()


        lblBatchId.Visible = False
        txtBatchId.Visible = False

        'dont enable batch if user is selecting 'Select from list ... ' 
        If cboUWNames.SelectedIndex <> -1 Then

            Dim sUWCode = CStr(cboUWNames.SelectedValue)
            Dim sUWState = cboUWStates.Text
            Dim sUWArea = cboUWStateAreas.Text
            Dim cUWCode = New UWCodesBLL(dataPath.UnderwriterPath, dbEngine)
            FileInfo.Instance.entUWCode = cUWCode.GetRecord(sUWCode, sUWState, sUWArea)
            If FileInfo.Instance.entUWCode.BATCHIDS = "T" Then
                lblBatchId.Visible = True
                txtBatchId.Visible = True
            End If

        End If

    End Sub
    ''' <summary>
    ''' Clears the lender on screen, in the master and in the disclosure NMLS fields.
    ''' </summary>
    Private Sub ClearLenderDetails()

        cboLenderSelect.Text = ""
        Call LockedInputs.LockedInputsEmpty(cboLenderSelect, LockPlayerDropdowns.nLender)
        cboLenderSelect.Tag = String.Empty

        'clear card data
        CCMasterBLL.InitializeLender(FileInfo.Instance.ccMaster)

        'set screen values
        chkLenderInsured.CheckState = System.Windows.Forms.CheckState.Unchecked
        txtInsured.Text = ""
        txtLenderLoanClause.Text = ""
        txtLoanNumber.Text = ""
        Dim i As Integer
        ' Unchecks every loan-clause option; txtLenderLoanClause_TextChanged re-enables them once
        ' the clause text is empty.
        For i = 0 To optLoanClause.Count - 1
            optLoanClause(i).IsChecked = False
        Next
        With cDisclosure

            .LENDNMLSID = String.Empty
            .LENDCTNMLS = String.Empty

        End With

    End Sub
    ''' <summary>
    ''' Writes the screen into the master and disclosure, updates the title tables, and warns when
    ''' the underwriter differs from load time unless bSkipWarning is True.
    ''' </summary>
    Private Sub SaveScreenValues(Optional ByVal bSkipWarning As Boolean = False)

        ' A failing statement is skipped and the rest of the method still runs, so later fields
        ' and the database updates still happen.
        On Error Resume Next

        Dim bUnderWriterRateChanged As Boolean
        Dim cResult As Boolean

        With FileInfo.Instance.ccMaster

            ' Staff values come from whichever set of combos the nSellerInfo bit made visible.
            If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nSellerInfo) = 0 Then
                .TITLEOPER = cboOperator.SelectedValue
                .TITLEOPER = CInt(cboOperator.Text)
                .CLOSEPREP = cboPreparor.Text
                .CLOSEOFCR = cboAttorney.Text
                .SETLSIGNER = cboSigningAgent.Text
            Else
                .TITLEOPER = cboOperatorLocked.SelectedValue
                .TITLEOPER = CInt(cboOperatorLocked.Text)
                .CLOSEPREP = cboPreparorLocked.Text
                .CLOSEOFCR = cboAttorneyLocked.Text
                .SETLSIGNER = cboSigningAgentLocked.Text

            End If

            'get card default for tracking name
            .TRACKNAME = txtTrackingName.Text
            ' Codes come from the Tags, which hold codes, while names come from LockedInputsSave.
            .CUSTCODE = CStr((txtCustomerSelect.Tag))
            .CUSTNAME = LockedInputs.LockedInputsSave(txtCustomerSelect, LockPlayerDropdowns.nCustomer)
            .LENDNAME = LockedInputs.LockedInputsSave(cboLenderSelect, LockPlayerDropdowns.nLender)
            .LENDCODE = CStr((cboLenderSelect.Tag))

            .LOANNO = txtLoanNumber.Text
            ' RTrim removes trailing spaces before StringStrippedTrailing is applied with vbCrLf.
            .LENDINSURE = StringStrippedTrailing(RTrim(txtInsured.Text), vbCrLf)
            .LENDATTMNT = StringStrippedTrailing(RTrim(txtLenderLoanClause.Text), vbCrLf)
            .ORDEREDBY = txtOrderedBy.Text
            .AGNTFILENO = txtCustomerFileNo.Text
            .SETLAGENT = txtSettlementName.Text
            .SETLSTREET = txtSettlementStreet.Text
            .SETLCITYST = txtSettlementCityStateZip.Text
            .SETLPHONE = txtPhone.Text
            .SETLCOUNTY = txtSettlementCounty.Text

            cDisclosure.SETLEMAIL = txtAgentEmail.Text
            cDisclosure.SETLAGTSTL = txtLicenseID.Text
            cDisclosure.SETLSTLIC = cboLicenseNumber.Text


            ' PREVFILENO is kept only while the branch combo is visible; otherwise it is stored
            ' empty.
            If cboSettlementBranches.Visible Then
                .PREVFILENO = cboSettlementBranches.Text
            Else
                .PREVFILENO = String.Empty
            End If

            ' The three fields are cleared, then filled down the hierarchy, so an area is stored
            ' only with a state and a state only with a name. Example: name set, state blank, area
            ' "X" stores UWCODE only.
            .UWCODE = ""
            .UWSTUSE = ""
            .UWAREA = ""

            'fill the UW code
            If cboUWNames.Text <> "" Then
                .UWCODE = CStr(cboUWNames.SelectedValue)
                If cboUWStates.Text <> "" Then
                    .UWSTUSE = cboUWStates.Text
                    If cboUWStateAreas.Text <> "" Then
                        .UWAREA = cboUWStateAreas.Text
                    End If

                End If
            End If

            'the underwriter could have changed.  create the warning, then adjust GMasters
            bUnderWriterRateChanged = True
            If sSaveUWCode = String.Empty Then
                If sSaveUWState = String.Empty Then
                    If sSaveUWArea = String.Empty Then
                        bUnderWriterRateChanged = False
                    End If
                End If
            End If

            If bUnderWriterRateChanged Then
                If (StrComp(sSaveUWCode, .UWCODE, CompareMethod.Text) = 0) Then
                    If (StrComp(sSaveUWState, .UWSTUSE, CompareMethod.Text) = 0) Then
                        If (StrComp(sSaveUWArea, .UWAREA, CompareMethod.Text) = 0) Then
                            bUnderWriterRateChanged = False
                        End If
                    End If
                End If
            End If

            .BATCHID = txtBatchId.Text

        End With

        ' The new underwriter triple goes to the commitment, lender, owner and endorsement tables.
        ' The last three also receive the agent code and batch ID.
        cResult = New TICommitsBLL(dataPath.DatabasesPath, dbEngine).AddUpdateRecord(FileInfo.Instance.CurrentFileNo, FileInfo.Instance.ccMaster.UWCODE, FileInfo.Instance.ccMaster.UWSTUSE, FileInfo.Instance.ccMaster.UWAREA)
        cResult = New TILendersBLL(dataPath.DatabasesPath, dbEngine).AddUpdateRecord(FileInfo.Instance.CurrentFileNo, FileInfo.Instance.ccMaster.UWCODE, FileInfo.Instance.ccMaster.UWSTUSE, FileInfo.Instance.ccMaster.UWAREA, FileInfo.Instance.ccMaster.AGENTCODE, FileInfo.Instance.ccMaster.BATCHID)
        cResult = New TIOwnersBLL(dataPath.DatabasesPath, dbEngine).AddUpdateRecord(FileInfo.Instance.CurrentFileNo, FileInfo.Instance.ccMaster.UWCODE, FileInfo.Instance.ccMaster.UWSTUSE, FileInfo.Instance.ccMaster.UWAREA, FileInfo.Instance.ccMaster.AGENTCODE, FileInfo.Instance.ccMaster.BATCHID)
        cResult = New TIEndorsementsBLL(dataPath.DatabasesPath, dbEngine).UpdateRecord(FileInfo.Instance.CurrentFileNo, FileInfo.Instance.ccMaster.UWCODE, FileInfo.Instance.ccMaster.UWSTUSE, FileInfo.Instance.ccMaster.UWAREA, FileInfo.Instance.ccMaster.AGENTCODE, FileInfo.Instance.ccMaster.BATCHID)

        'commit disclosure
        Call New DisclosureDAL(dataPath.DatabasesPath, dbEngine).UpdateRecord(cDisclosure, FileInfo.Instance.CurrentFileNo)

        cResult = New CCMasterBLL(dataPath.DatabasesPath, dbEngine).UpdateRecord(FileInfo.Instance.CurrentFileNo, FileInfo.Instance.ccMaster)

        If cResult = False Then
            MsgBox("Error saving data. Please contact TelteNex", MsgBoxStyle.Critical, Text)
        End If

        ' Warns only after the save and only when bSkipWarning is False; every call in this form
        ' uses the default.
        If bSkipWarning = False Then
            If bUnderWriterRateChanged Then 'if the users accept the change
                MsgBox("Changing the underwriter could affect calculated premiums.  Please verify the premiums are correct.", MsgBoxStyle.Information, "Underwriter Change Warning")
            End If
        End If


    End Sub
    ''' <summary>
    ''' Fills the settlement fields from the company info and clears the agent association in the
    ''' master.
    ''' </summary>
    Private Sub SetToDefaults()


        On Error Resume Next

        'settlement agent defaults to the company name
        Dim sCompanyAddress As String
        With ccApp
            txtSettlementName.Text = (.CompanyInfo.CompanyName)
            sCompanyAddress = (.CompanyInfo.CompanyStreet1)
            ' Example: "1 Main" with "Suite 2" gives "1 Main, Suite 2"; a blank second street adds
            ' nothing.
            If Not String.IsNullOrWhiteSpace(.CompanyInfo.CompanyStreet2) Then
                sCompanyAddress = sCompanyAddress & ", " & (.CompanyInfo.CompanyStreet2)
            End If
            txtSettlementStreet.Text = (sCompanyAddress)
            txtSettlementCityStateZip.Text = (.CompanyInfo.CompanyCityStateZip)
            txtPhone.Text = Cards.GetPhoneNumber((.CompanyInfo.CompanyPhone1))
            txtSettlementCounty.Text = (.CompanyInfo.CompanyCounty)
            cboLicenseNumber.Text = cDisclosure.SETLSTLIC
            ' If the company agent name matches an operator, that operator's license and email
            ' fill the fields.
            cboSigningAgent.Text = (.CompanyInfo.CompanyAgent)
            If cboSigningAgent.SelectedIndex <> -1 Then
                Dim dataItem As [OPERATOR] = CType(cboSigningAgent.SelectedItem.DataBoundItem, [OPERATOR])
                txtLicenseID.Text = dataItem.OPERLIC
                txtAgentEmail.Text = dataItem.OPEREMAIL
            End If


        End With

        ' Clears the agent code, agency number and branch, so the settlement data no longer ties
        ' to an address-book agent.
        lblAgencyNumber.Text = String.Empty
        With FileInfo.Instance.ccMaster
            .AGENTCODE = String.Empty
            .AGNTNUMBER = String.Empty
            .PREVFILENO = String.Empty
        End With
        cboSettlementBranches.Text = String.Empty

    End Sub

    Private Sub cboAttorney_KeyDown(sender As Object, e As KeyEventArgs) Handles cboAttorney.KeyDown
        ' Delete or Backspace in a staff combo clears its text; SaveScreenValues then stores the
        ' empty text.
        If e.KeyCode = Keys.Delete Then cboAttorney.Text = ""

    End Sub
    Private Sub cboAttorney_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboAttorney.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Then cboAttorney.Text = ""

    End Sub
    Private Sub cboAttorneyLocked_KeyDown(sender As Object, e As KeyEventArgs) Handles cboAttorneyLocked.KeyDown
        If e.KeyCode = Keys.Delete Then cboAttorneyLocked.Text = ""

    End Sub
    Private Sub cboAttorneyLocked_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboAttorneyLocked.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Then cboAttorneyLocked.Text = ""

    End Sub
    Private Sub cboOperator_KeyDown(sender As Object, e As KeyEventArgs) Handles cboOperator.KeyDown
        If e.KeyCode = Keys.Delete Then cboOperator.Text = ""

    End Sub
    Private Sub cboOperator_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboOperator.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Then cboOperator.Text = ""

    End Sub
    Private Sub cboOperatorLocked_KeyDown(sender As Object, e As KeyEventArgs) Handles cboOperatorLocked.KeyDown
        If e.KeyCode = Keys.Delete Then cboOperatorLocked.Text = ""

    End Sub
    Private Sub cboOperatorLocked_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboOperatorLocked.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Then
            cboOperatorLocked.Text = ""
        End If

    End Sub
    Private Sub cboPreparor_KeyDown(sender As Object, e As KeyEventArgs) Handles cboPreparor.KeyDown
        If e.KeyCode = Keys.Delete Then cboPreparor.Text = ""
    End Sub
    Private Sub cboPreparor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboPreparor.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Then cboPreparor.Text = ""
    End Sub
    Private Sub cboPreparorLocked_KeyDown(sender As Object, e As KeyEventArgs) Handles cboPreparorLocked.KeyDown
        If e.KeyCode = Keys.Delete Then
            cboPreparorLocked.Text = ""
        End If

    End Sub
    Private Sub cboPreparorLocked_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboPreparorLocked.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Then
            cboPreparorLocked.Text = ""
        End If
    End Sub
    Private Sub cboSettlementBranches_KeyDown(sender As Object, e As KeyEventArgs) Handles cboSettlementBranches.KeyDown
        If e.KeyCode = Keys.Delete Then
            cboSettlementBranches.Text = ""
        End If
    End Sub
    Private Sub cboSettlementBranches_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboSettlementBranches.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Then
            cboSettlementBranches.Text = ""
        End If
    End Sub
    Private Sub cboSigningAgent_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles cboSigningAgent.SelectedIndexChanged
        On Error Resume Next
        If bLoading Then Return
        ' Fills license ID and email from the selected operator. It is skipped during load so the
        ' disclosure values set by SetSigningAgentCBO stay in place.
        If cboSigningAgent.SelectedIndex <> -1 Then
            Dim dataItem As [OPERATOR] = CType(cboSigningAgent.SelectedItem.DataBoundItem, [OPERATOR])
            txtLicenseID.Text = dataItem.OPERLIC
            txtAgentEmail.Text = dataItem.OPEREMAIL

        End If

    End Sub
    Private Sub cboSigningAgentLocked_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSigningAgentLocked.SelectedIndexChanged

        ' Same as the unlocked handler, for the locked combo.
        If bLoading Then Return

        If cboSigningAgentLocked.SelectedIndex <> -1 Then
            Dim dataItem As [OPERATOR] = CType(cboSigningAgentLocked.SelectedItem.DataBoundItem, [OPERATOR])
            txtLicenseID.Text = dataItem.OPERLIC
            txtAgentEmail.Text = dataItem.OPEREMAIL

        End If

    End Sub
    Private Sub chkLenderInsured_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles chkLenderInsured.CheckStateChanged

        ' Checking the box copies the lender text into the insured name. txtInsured_TextChanged
        ' disables the box again once the insured text is non-blank.
        If chkLenderInsured.CheckState = System.Windows.Forms.CheckState.Checked Then
            txtInsured.Text = cboLenderSelect.Text
            txtInsured.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Lets the user pick an agent card and copies its name, address, phone, county and signer into
    ''' the settlement fields, with its code and number into the master.
    ''' </summary>
    Private Sub cmdAgentsAddressBook_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdAgentsAddressBook.Click

        Dim sAddress = String.Empty
        Dim sAddress2 = String.Empty
        bSkipSub = True


        Dim pickedCard As CARD
        Using frmAddressBookSelector = New frmAddressBookSelector With
        {
            .GroupToClick = AddressbookEnum.ABuwagent
        }

        End Using
        pickedCard = Nothing

        ' The settlement fields and master change only when a card was picked.
        If FormsHelper.AddressBookSelector(AddressbookEnum.ABuwagent, pickedCard, -1) Then
            With FileInfo.Instance.ccMaster


                .AGENTCODE = pickedCard.MCARDCODE
                .AGNTNUMBER = (pickedCard.AGNTNUMBER)

                txtSettlementName.Text = ((pickedCard.CARDNAME))
                ' move to strings
                Cards.GetCARDSAddrCityState((pickedCard), sAddress, sAddress2)
                txtSettlementStreet.Text = (sAddress)
                txtSettlementCityStateZip.Text = (sAddress2)

                txtPhone.Text = Cards.GetPhoneNumber((pickedCard.CARDPHONE1))
                txtSettlementCounty.Text = (pickedCard.CARDCOUNTY)
                cboSigningAgent.Text = pickedCard.AGNTSIGNER


                If cboSettlementBranches.Visible Then
                    ' The branch combo is matched by the agent number.
                    cboSettlementBranches.SelectedValue = (pickedCard.AGNTNUMBER)
                End If

            End With
        End If

        'make sure we aren't showing the select from list option for the lenders
        Call LockedInputs.LockedInputsEmpty(cboLenderSelect, LockPlayerDropdowns.nLender)

        Call DisplayAgentCodeNumber()
        If (txtSettlementName.Enabled And txtSettlementName.Visible) Then
            txtSettlementName.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Clears only the agent association and branch; the settlement text fields keep their values.
    ''' </summary>
    Private Sub cmdResetAgent_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdResetAgent.Click


        lblAgencyNumber.Text = String.Empty
        With FileInfo.Instance.ccMaster
            .AGENTCODE = String.Empty
            .AGNTNUMBER = String.Empty
            .PREVFILENO = String.Empty
        End With

    End Sub
    Private Sub cmdDefaultSettlement_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdDefaultSettlement.Click
        'reset settlement fields to default
        On Error Resume Next
        Dim nResult As Short
        ' A blank name or the company name resets straight away. A different name asks first, and
        ' No leaves the fields unchanged.
        If txtSettlementName.Text = String.Empty Then
            SetToDefaults()
        ElseIf txtSettlementName.Text <> ccApp.CompanyInfo.CompanyName Then

            Dim strPrompt = "Change Settlement Agent to '" & (ccApp.CompanyInfo.CompanyName) & "' ?"
            nResult = MsgBox(strPrompt, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Text)

            If nResult = MsgBoxResult.Yes Then SetToDefaults()
        Else
            SetToDefaults()
        End If

        With txtSettlementName
            If (.Enabled And .Visible) Then .Focus()
        End With

    End Sub
    Private Sub cmdFinished_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdFinished.Click

        ' Closing raises FormClosing, which saves the screen.
        bMenuFromClick = False
        iWhichWay = 0
        Me.Close()

    End Sub
    Private Sub cmdEditCustomer_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdEditCustomer.Click

        If txtCustomerSelect.Visible = False Then Exit Sub
        'handle manual data entry to save the data in the grids
        On Error Resume Next
        ' The screen is saved first so the edit dialog and the master hold the current values; the
        ' fields are refreshed from the master afterwards.
        SaveScreenValues()

        bSkipSub = True
        Using frmAddressBookEdit = New frmAddressBookEdit()
            frmAddressBookEdit.selectedCard = New CardsBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.ccMaster.CUSTCODE)

            frmAddressBookEdit.Addnew = False
            frmAddressBookEdit.ShowDialog()
        End Using


        txtOrderedBy.Text = FileInfo.Instance.ccMaster.ORDEREDBY
        txtCustomerFileNo.Text = FileInfo.Instance.ccMaster.AGNTFILENO

        'display after return to screen
        With txtCustomerSelect
            .Text = FileInfo.Instance.ccMaster.CUSTNAME
            LockedInputs.LockedInputsEmpty(txtCustomerSelect, LockPlayerDropdowns.nCustomer)
            If .Enabled Then .Focus()
        End With

        With txtCustomerSelect
            If .Enabled Then txtCustomerSelect.Focus()
        End With

    End Sub
    ''' <summary>
    ''' After the dialog, SaveFileLender copies the edited card into the master, and the lender name
    ''' and loan number are shown again from it.
    ''' </summary>
    Private Sub cmdEditLender_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdEditLender.Click

        If cboLenderSelect.Visible Then

            Using frmAddressBookEdit = New frmAddressBookEdit()
                frmAddressBookEdit.selectedCard = New CardsBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.ccMaster.LENDCODE)
                frmAddressBookEdit.Addnew = False
                With frmAddressBookEdit
                    .ShowDialog()
                    CCMasterBLL.SaveFileLender(.selectedCard, FileInfo.Instance.ccMaster)
                End With
            End Using


            With cboLenderSelect
                .Text = FileInfo.Instance.ccMaster.LENDNAME
                LockedInputs.LockedInputsEmpty(cboLenderSelect, LockPlayerDropdowns.nLender)
                txtLoanNumber.Text = FileInfo.Instance.ccMaster.LOANNO
                If .Enabled Then .Focus()
            End With
        End If

    End Sub
    Public Sub mnuEditBilledTo_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuEditBilledTo.Click

        ' The menu items call the matching button handlers.
        Call cmdEditCustomer_Click(cmdEditCustomer, New System.EventArgs())

    End Sub
    Public Sub mnuEditLender_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuEditLender.Click

        Call cmdEditLender_Click(cmdEditLender, New System.EventArgs())

    End Sub
    Public Sub mnuFileExit_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuFileExit.Click

        Call cmdFinished_Click(cmdFinished, New System.EventArgs())

    End Sub
    ''' <summary>
    ''' Opens the clause dialog with type 1 after saving the screen.
    ''' </summary>
    Public Sub mnuListsFHALoanClause_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuListsFHALoanClause.Click

        'resource 436

        SaveScreenValues()
        Using frmStdLanguage = New frmStdLanguage()
            frmStdLanguage.nLeft = Left
            frmStdLanguage.nTop = Top

            frmStdLanguage.iClauseType = 1

            frmStdLanguage.ShowDialog()
        End Using

        ' The screen is saved before the dialog and reloaded from the file master after it.
        LoadScreenValues()

    End Sub
    ''' <summary>
    ''' Shows the operations staff list dialog; the staff combos are reloaded only by Refresh
    ''' Selections.
    ''' </summary>
    Public Sub mnuListsOperationsStaff_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuListsOperationsStaff.Click

        'show the operations staff
        On Error Resume Next

        'resource 435

        Dim pForm As New frmPrefixJoining

        With pForm
            .iPrefixDataBase = ListsDatabases.iOperationsStaff_ListsDB
            .ShowDialog()
        End With
        pForm.Dispose()


    End Sub
    ''' <summary>
    ''' Captures the current staff picks, reloads operators, gives each combo a fresh BindingSource,
    ''' then selects the captured names again.
    ''' </summary>
    Public Sub mnuListsRefreshSelections_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuListsRefreshSelections.Click

        Dim sOperName As String
        With FileInfo.Instance.ccMaster
            If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nSellerInfo) = 0 Then
                .TITLEOPER = cboOperator.SelectedValue
                sOperName = cboOperator.Text
                .CLOSEPREP = cboPreparor.Text
                .CLOSEOFCR = cboAttorney.Text
            Else
                .TITLEOPER = cboOperatorLocked.SelectedValue
                sOperName = cboOperatorLocked.Text
                .CLOSEPREP = cboPreparorLocked.Text
                .CLOSEOFCR = cboAttorneyLocked.Text
            End If
        End With

        Dim sOpers As List(Of [OPERATOR])

        sOpers = New OperatorBLL(dataPath.DatabasesPath, dbEngine).GetRecord
        staff = sOpers

        Dim bs2 As New Windows.Forms.BindingSource
        bs2.DataSource = sOpers
        cboPreparorLocked.DataSource = bs2


        Dim bs3 As New Windows.Forms.BindingSource
        bs3.DataSource = sOpers
        cboPreparor.DataSource = bs3

        Dim bs4 As New Windows.Forms.BindingSource
        bs4.DataSource = sOpers
        cboAttorney.DataSource = bs4

        Dim bs1 As New Windows.Forms.BindingSource
        bs1.DataSource = sOpers
        cboOperator.DataSource = bs1

        Dim bs5 As New Windows.Forms.BindingSource
        bs5.DataSource = sOpers
        cboOperatorLocked.DataSource = bs5

        Dim bs6 As New Windows.Forms.BindingSource
        bs6.DataSource = sOpers
        cboAttorneyLocked.DataSource = bs6

        With FileInfo.Instance.ccMaster
            Call SetOperationsStaffCBO(sOperName)
            Call SetPreparedByCBO(.CLOSEPREP)
            Call SetAttorneyCBO(.CLOSEOFCR)
        End With

    End Sub

    ''' <summary>
    ''' Selects the operator by exact name. A missing name is added to staff as a placeholder with
    ''' OPERNUMBER -1 so it can still be shown and saved. A blank name leaves the selection
    ''' unchanged.
    ''' </summary>
    Private Sub SetOperationsStaffCBO(sStaffMember As String)
        On Error Resume Next

        If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nSellerInfo) = 0 Then
            If Not String.IsNullOrWhiteSpace(sStaffMember) Then

                Dim nIndex As Integer = cboOperator.FindStringExact(sStaffMember)

                'User action will be to remove the user from the underwriters file.
                If nIndex = -1 Then
                    Dim newOperator As New [OPERATOR]
                    newOperator.OPERNAME = sStaffMember

                    newOperator.OPERNUMBER = -1
                    staff.Add(newOperator)
                    ' All four combos in the set share the staff list, so each is rebound to show
                    ' the added entry.
                    cboOperator.Rebind()
                    cboPreparor.Rebind()
                    cboAttorney.Rebind()
                    cboSigningAgent.Rebind()
                    nIndex = cboOperator.FindStringExact(sStaffMember)
                End If
                cboOperator.SelectedIndex = nIndex
            End If

        Else
            If Not String.IsNullOrWhiteSpace(sStaffMember) Then

                Dim nIndex As Integer = cboOperatorLocked.FindStringExact(sStaffMember)

                'User action will be to remove the user from the underwriters file.
                If nIndex = -1 Then

                    Dim newOperator As New [OPERATOR]
                    newOperator.OPERNAME = sStaffMember

                    newOperator.OPERNUMBER = -1
                    staff.Add(newOperator)
                    cboOperatorLocked.Rebind()
                    cboPreparorLocked.Rebind()
                    cboAttorneyLocked.Rebind()
                    cboSigningAgentLocked.Rebind()
                    nIndex = cboOperatorLocked.FindStringExact(sStaffMember)
                End If
                cboOperatorLocked.SelectedIndex = nIndex
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same matching and placeholder rule as SetOperationsStaffCBO, for the preparer combo.
    ''' </summary>
    Private Sub SetPreparedByCBO(sStaffMember As String)
        On Error Resume Next

        If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nSellerInfo) = 0 Then
            If Not String.IsNullOrWhiteSpace(sStaffMember) Then

                Dim nIndex As Integer = cboPreparor.FindStringExact(sStaffMember)

                'User action will be to remove the user from the underwriters file.
                If nIndex = -1 Then
                    Dim newOperator As New [OPERATOR]
                    newOperator.OPERNAME = sStaffMember

                    newOperator.OPERNUMBER = -1
                    staff.Add(newOperator)
                    cboOperator.Rebind()
                    cboPreparor.Rebind()
                    cboAttorney.Rebind()
                    cboSigningAgent.Rebind()
                    nIndex = cboPreparor.FindStringExact(sStaffMember)
                End If
                cboPreparor.SelectedIndex = nIndex
            End If
        Else
            If Not String.IsNullOrWhiteSpace(sStaffMember) Then

                Dim nIndex As Integer = cboPreparorLocked.FindStringExact(sStaffMember)

                'User action will be to remove the user from the underwriters file.
                If nIndex = -1 Then
                    Dim newOperator As New [OPERATOR]
                    newOperator.OPERNAME = sStaffMember

                    newOperator.OPERNUMBER = -1
                    staff.Add(newOperator)
                    cboOperatorLocked.Rebind()
                    cboPreparorLocked.Rebind()
                    cboAttorneyLocked.Rebind()
                    cboSigningAgentLocked.Rebind()
                    nIndex = cboPreparorLocked.FindStringExact(sStaffMember)
                End If
                cboPreparorLocked.SelectedIndex = nIndex
            End If

        End If

    End Sub
    ''' <summary>
    ''' Same matching and placeholder rule, for the attorney combo.
    ''' </summary>
    Private Sub SetAttorneyCBO(sStaffMember As String)
        On Error Resume Next
        If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nSellerInfo) = 0 Then
            If Not String.IsNullOrWhiteSpace(sStaffMember) Then

                Dim nIndex As Integer = cboAttorney.FindStringExact(sStaffMember)

                'User action will be to remove the user from the underwriters file.
                If nIndex = -1 Then
                    Dim newOperator As New [OPERATOR]
                    newOperator.OPERNAME = sStaffMember
                    newOperator.OPERNUMBER = -1
                    staff.Add(newOperator)
                    cboOperator.Rebind()
                    cboPreparor.Rebind()
                    cboAttorney.Rebind()
                    cboSigningAgent.Rebind()
                    nIndex = cboAttorney.FindStringExact(sStaffMember)

                End If
                cboAttorney.SelectedIndex = nIndex
            End If
        Else
            If Not String.IsNullOrWhiteSpace(sStaffMember) Then
                Dim nIndex As Integer = cboAttorneyLocked.FindStringExact(sStaffMember)

                'User action will be to remove the user from the underwriters file.
                If nIndex = -1 Then
                    Dim newOperator As New [OPERATOR]
                    newOperator.OPERNAME = sStaffMember
                    newOperator.OPERNUMBER = -1
                    staff.Add(newOperator)
                    cboOperatorLocked.Rebind()
                    cboPreparorLocked.Rebind()
                    cboAttorneyLocked.Rebind()
                    cboSigningAgentLocked.Rebind()
                    nIndex = cboAttorneyLocked.FindStringExact(sStaffMember)

                End If
                cboAttorneyLocked.SelectedIndex = nIndex
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same matching and placeholder rule, for the signing agent.
    ''' </summary>
    Private Sub SetSigningAgentCBO(sStaffMember As String)
        On Error Resume Next

        If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nSellerInfo) = 0 Then
            If Not String.IsNullOrWhiteSpace(sStaffMember) Then
                Dim nIndex As Integer = cboSigningAgent.FindStringExact(sStaffMember)

                'User action will be to remove the user from the underwriters file.
                If nIndex = -1 Then
                    Dim newOperator As New [OPERATOR]
                    newOperator.OPERNAME = sStaffMember
                    newOperator.OPERNUMBER = -1
                    staff.Add(newOperator)
                    cboOperator.Rebind()
                    cboPreparor.Rebind()
                    cboAttorney.Rebind()
                    cboSigningAgent.Rebind()
                    nIndex = cboSigningAgent.FindStringExact(sStaffMember)


                End If
                cboSigningAgent.SelectedIndex = nIndex
            End If
        Else
            If Not String.IsNullOrWhiteSpace(sStaffMember) Then
                Dim nIndex As Integer = cboSigningAgentLocked.FindStringExact(sStaffMember)

                'User action will be to remove the user from the underwriters file.
                If nIndex = -1 Then
                    Dim newOperator As New [OPERATOR]
                    newOperator.OPERNAME = sStaffMember
                    newOperator.OPERNUMBER = -1
                    staff.Add(newOperator)
                    cboOperatorLocked.Rebind()
                    cboPreparorLocked.Rebind()
                    cboAttorneyLocked.Rebind()
                    cboSigningAgentLocked.Rebind()
                    nIndex = cboSigningAgentLocked.FindStringExact(sStaffMember)
                End If
                cboSigningAgentLocked.SelectedIndex = nIndex
            End If
        End If
        ' Non-empty disclosure values for license ID and email override whatever a selection
        ' wrote.
        If cDisclosure.SETLAGTSTL <> String.Empty Then
            txtLicenseID.Text = cDisclosure.SETLAGTSTL
        End If

        If cDisclosure.SETLEMAIL <> String.Empty Then
            txtAgentEmail.Text = cDisclosure.SETLEMAIL
        End If

    End Sub
    ''' <summary>
    ''' Opens the clause dialog with type 4 after saving; the screen is not reloaded afterwards.
    ''' </summary>
    Public Sub mnuListsStandardLoanClause_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuListsStandardLoanClause.Click

        SaveScreenValues()

        bSkipSub = True

        Using frmStdLanguage = New frmStdLanguage()
            frmStdLanguage.nLeft = Left
            frmStdLanguage.nTop = Top

            frmStdLanguage.iClauseType = 4

            frmStdLanguage.ShowDialog()
        End Using


    End Sub
    Public Sub mnuListsUnderwriterMaintenance_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuListsUnderwriterMaintenance.Click

        Using frmUWMaintenance = New frmUWMaintenance()
            frmUWMaintenance.nLeft = Left
            frmUWMaintenance.nTop = Top
            frmUWMaintenance.ShowDialog()
        End Using

        ' Rebuilds the underwriter name list so codes changed in maintenance appear.
        LoadUWSelectors()


    End Sub
    ''' <summary>
    ''' Opens the clause dialog with type 2 after saving.
    ''' </summary>
    Public Sub mnuListsVALoanClause_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnuListsVALoanClause.Click

        'resource 435

        SaveScreenValues()
        bSkipSub = True
        Using frmStdLanguage = New frmStdLanguage()

            frmStdLanguage.nLeft = Left
            frmStdLanguage.nTop = Top

            frmStdLanguage.iClauseType = 2

            frmStdLanguage.ShowDialog()
        End Using

    End Sub
    Private Sub optLoanClause_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles _optLoanClause_0.CheckStateChanged, _optLoanClause_1.CheckStateChanged, _optLoanClause_2.CheckStateChanged, _optLoanClause_3.CheckStateChanged, _optLoanClause_4.CheckStateChanged
        Dim eventSender1 As Telerik.WinControls.UI.RadRadioButton = DirectCast(eventSender, Telerik.WinControls.UI.RadRadioButton)
        ' Only the option that became checked acts; the uncheck event of the others returns here.
        If Not eventSender1.IsChecked Then Exit Sub

        With txtLenderLoanClause
            Select Case eventSender1.Name

                ' Option 0 clears the clause, option 1 uses LENDATTACH from the master, and
                ' options 2 to 4 use the FHA, VA and standard texts. Any non-empty text then
                ' disables the options through TextChanged.
                Case "_optLoanClause_0"
                    .Text = String.Empty
                    _optLoanClause_0.TabStop = False

                Case "_optLoanClause_1"
                    txtLenderLoanClause.Text = FileInfo.Instance.ccMaster.LENDATTACH
                    _optLoanClause_1.TabStop = False

                Case "_optLoanClause_2"
                    txtLenderLoanClause.Text = GetStdLanguageFHALoanClause(False)
                    _optLoanClause_2.TabStop = False

                Case "_optLoanClause_3"
                    txtLenderLoanClause.Text = GetStdLanguageVALoanClause(False)
                    _optLoanClause_3.TabStop = False

                Case "_optLoanClause_4"
                    txtLenderLoanClause.Text = GetStdLanguageStandardLoanClause(False)
                    _optLoanClause_4.TabStop = False

            End Select
            .Focus()
        End With
    End Sub
    Private Sub txtInsured_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtInsured.TextChanged

        ' The checkbox is enabled only while the insured name is blank.
        If Trim(txtInsured.Text) = vbNullString Then
            chkLenderInsured.Enabled = True
        Else
            chkLenderInsured.Enabled = False
        End If

    End Sub
    Private Sub txtInsured_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtInsured.Enter
        ' Lets Return add lines here instead of moving focus.
        bMultiLineTextWithFocus = True
    End Sub
    Private Sub txtInsured_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtInsured.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        With txtInsured
            Select Case eventArgs.KeyCode

                ' Ctrl+A selects the whole text only when nothing is already selected.
                Case System.Windows.Forms.Keys.A
                    'control A in a multiline did not work
                    If eventArgs.Control Then
                        If .SelectionLength = 0 Then
                            .SelectionStart = 0
                            .SelectionLength = Len(.Text)
                        End If
                    End If
            End Select
        End With
    End Sub
    Private Sub txtInsured_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInsured.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        'allow trapping return for multiline textboxes.  if focus has readcareful messages trap if they press return at the start of the field
        On Error Resume Next
        ' Return at the very start of the box moves to the next field; anywhere else it adds a new
        ' line.
        If KeyAscii = System.Windows.Forms.Keys.Return Then

            If txtInsured.SelectionStart = 0 Then
                KeyAscii = 0
                SendKeys.Send("{TAB}")
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub
    Private Sub txtInsured_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtInsured.Leave
        bMultiLineTextWithFocus = False
    End Sub
    Private Sub txtLenderLoanClause_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtLenderLoanClause.TextChanged

        ' Options are enabled only while the clause is empty. Example: text "X" disables all five;
        ' clearing it enables and unchecks them.
        If Trim(txtLenderLoanClause.Text) = vbNullString Then
            fraLoanClauseOptions.Enabled = True
            Dim i As Integer
            For i = 0 To optLoanClause.Count - 1
                optLoanClause(i).IsChecked = False
                optLoanClause(i).TabStop = False
                optLoanClause(i).Enabled = True
            Next
        Else
            fraLoanClauseOptions.Enabled = False
            Dim i As Integer
            For i = 0 To optLoanClause.Count - 1
                optLoanClause(i).Enabled = False
                optLoanClause(i).TabStop = False
            Next
        End If

    End Sub
    Private Sub txtLenderLoanClause_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtLenderLoanClause.Enter
        bMultiLineTextWithFocus = True
    End Sub
    Private Sub txtLenderLoanClause_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtLenderLoanClause.Leave
        bMultiLineTextWithFocus = False
    End Sub
    Private Sub cboLenderSelect_KeyDownEvent(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboLenderSelect.KeyDown

        With cboLenderSelect
            Select Case eventArgs.KeyCode
                Case System.Windows.Forms.Keys.Delete, System.Windows.Forms.Keys.Back

                    ' Delete or Backspace clears the lender only when the whole text is selected;
                    ' partial edits are left alone.
                    If .SelectionLength = Len(.Text) Then
                        Call ClearLenderDetails()
                        Call LockedInputs.LockedInputsEmpty(cboLenderSelect, LockPlayerDropdowns.nLender)
                    End If
            End Select
        End With
    End Sub
    Private Sub cboLenderSelect_KeyPressEvent(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboLenderSelect.KeyPress

        ' When the lender input is locked or empty, Space opens the dropdown, and under the lock
        ' any key does. Every such key press is swallowed, so nothing is typed.
        If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nThirdParties) <> 0 OrElse
                    String.IsNullOrWhiteSpace(cboLenderSelect.Text) Then
            'mimic the arrow button click
            If eventArgs.KeyChar = Convert.ToChar(Windows.Forms.Keys.Space) Then
                cboLenderSelect.ShowDropDown()
            ElseIf (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nThirdParties) <> 0 Then
                cboLenderSelect.ShowDropDown()
            End If
            eventArgs.Handled = True

        End If
    End Sub

    Private Sub cmdCustomerBillTo_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        'clear all the data associated with the previous buyer
        On Error Resume Next
        ' Clears the customer input's lock display only.
        LockedInputs.LockedInputsEmpty(txtCustomerSelect, LockPlayerDropdowns.nCustomer)


    End Sub
    ''' <summary>
    ''' Copies the customer card into the master's customer fields, with phones formatted by
    ''' GetPhoneNumber. Errors skip the failing field only.
    ''' </summary>
    Public Sub SaveFileCustomer(custCard As CARD)
        'Customer information

        'don't let a lock do save a card with a name but no address.  this would occur when the select is clicked and then the card is closed with no data input

        On Error Resume Next
        With FileInfo.Instance.ccMaster
            .CUSTCODE = (custCard.MCARDCODE)
            .CUSTNAME = (custCard.CARDNAME)
            .CUSTSTRET1 = (custCard.CARDSTRET1)
            .CUSTSTRET2 = (custCard.CARDSTRET2)
            .CUSTCITY = (custCard.CARDCITY)
            .CUSTSTATE = (custCard.CARDSTATE)
            .CUSTZIP = (custCard.CARDZIP)
            .CUSTPHONE1 = Cards.GetPhoneNumber((custCard.CARDPHONE1))
            .CUSTPHEXT1 = Cards.GetPhoneNumber((custCard.CARDPHEXT1))
            .CUSTPHONE2 = Cards.GetPhoneNumber((custCard.CARDPHONE2))
            .CUSTPHEXT2 = Cards.GetPhoneNumber((custCard.CARDPHEXT2))
            .CUSTFAX = (custCard.CARDFAX)
            .CUSTEMAIL = (custCard.CARDEMAIL)
            .CUSTCONTCT = (custCard.CARDCONTCT)

            .CUT2STRET1 = (custCard.CRD2STRET1)
            .CUT2STRET2 = (custCard.CRD2STRET2)
            .CUT2CITY = (custCard.CRD2CITY)
            .CUT2STATE = (custCard.CRD2STATE)
            .CUT2ZIP = (custCard.CRD2ZIP)

            .AGNTSEARCH = (custCard.AGNTSEARCH)
            .AGNTREMIT = (custCard.AGNTREMIT)
            .AGNTUWRATE = (custCard.AGNTUWRATE)
            .AGNTNUMBER = (custCard.AGNTNUMBER)

        End With


    End Sub

    Private Sub txtCustomerSelect_KeyDownEvent(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs)

        With txtCustomerSelect
            Select Case eventArgs.KeyCode
                Case System.Windows.Forms.Keys.Delete
                    'we need to  clear the file data and lock indicator
                    If .SelectionLength = Len(.Text) Then
                        .Text = ""
                        Call LockedInputs.LockedInputsEmpty(txtCustomerSelect, LockPlayerDropdowns.nCustomer)
                        .Tag = String.Empty
                        CCMasterBLL.InitializeFileCustomer(FileInfo.Instance.ccMaster)
                        txtOrderedBy.Text = String.Empty
                        'don't have file number from customer
                        txtCustomerFileNo.Text = String.Empty
                    End If
            End Select
        End With
    End Sub

    Private Sub txtCustomerSelect_KeyPressEvent(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ' Mirrors the lender key rule for the customer input, using the nCustomer lock bit.
        If (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nCustomer) <> 0 OrElse String.IsNullOrWhiteSpace(txtCustomerSelect.Text) Then
            'mimic the arrow button click
            If eventArgs.KeyChar = Convert.ToChar(Windows.Forms.Keys.Space) Then
                txtCustomerSelect.ShowDropDown()

            ElseIf (ccApp.LockPlayerDropdown And LockPlayerDropdowns.nCustomer) <> 0 Then
                txtCustomerSelect.ShowDropDown()

            End If


        End If

    End Sub
    ''' <summary>
    ''' Reads License.dat from the company folder, one entry per line, with the first comma field as
    ''' value and the second as display. Quotes are removed and the list is sorted by display text.
    ''' A missing file gives an empty list, and a line with fewer than two fields is not added.
    ''' </summary>
    Private Sub InitializeLicenseCombo()

        Dim GridItemLicense As String = String.Empty
        Dim GridItemLicenseState As String = String.Empty

        On Error Resume Next

        Dim lstLicense As New List(Of Tuple(Of String, String))

        If System.IO.File.Exists(dataPath.CompanyFolderPath & ("License.dat")) Then
            For Each sLine In System.IO.File.ReadAllLines(dataPath.CompanyFolderPath & ("License.dat"))

                Dim license() As String = sLine.Split(","c)
                lstLicense.Add(Tuple.Create(license(0).Replace("""", ""), (license(1).Replace("""", ""))))
            Next
        End If

        lstLicense = lstLicense.OrderBy(Function(i) i.Item2).ToList()

        With cboLicenseNumber
            .DisplayMember = "Item2"
            .ValueMember = "Item1"
            .DataSource = lstLicense
        End With

    End Sub
    ''' <summary>
    ''' Clears state and area, stores the selected code, and blanks UWSTUSE and UWAREA. With no
    ''' selection it picks the first name, or exits if there are none. It then binds the code's
    ''' distinct states and picks the first unless data is loading.
    ''' </summary>
    Private Sub HandleUnderwriterName()

        On Error Resume Next

        'when a name is selected the state and area dropdowns need to populate
        'the uwcode needs to be placed in GMasters
        'the BATCHID field needs to be populated with the available batchids
        cboUWStates.DataSource = Nothing
        cboUWStates.Text = ""
        cboUWStates.Visible = False
        cboUWStateAreas.DataSource = Nothing
        cboUWStateAreas.Text = ""
        cboUWStateAreas.Visible = False

        FileInfo.Instance.ccMaster.UWCODE = CStr(cboUWNames.SelectedValue)
        sUWName = cboUWNames.Text 'save off the handled underwriter name
        FileInfo.Instance.ccMaster.UWSTUSE = String.Empty
        FileInfo.Instance.ccMaster.UWAREA = String.Empty

        'if not clear value set a default
        If cboUWNames.SelectedIndex = -1 Then
            If UWNames.Count > 0 Then
                cboUWNames.SelectedIndex = 0
                FileInfo.Instance.ccMaster.UWCODE = CStr(cboUWNames.SelectedValue)
                sUWName = cboUWNames.SelectedText
            Else
                cboUWStates.Rebind()
                cboUWStates.SelectedIndex = -1
                Exit Sub
            End If
        End If

        '*********************************
        '*  Load the underwriter state  *
        '********************************
        UWStates = (From i In UWAll Where i.MUWCODE = FileInfo.Instance.ccMaster.UWCODE Select i.UWSTUSE).Distinct.ToList
        With cboUWStates
            .DataSource = UWStates
            ' The state combo shows only when the code has states.
            If UWStates.Count > 0 Then
                .Visible = True
                If Not bLoadingData Then    'don't change values if there's existing data get there
                    .SelectedIndex = 0
                End If
            End If
        End With

    End Sub
    ''' <summary>
    ''' Hides the area combo, defaults to the first state if none is selected, stores the state, and
    ''' binds the distinct areas for code and state.
    ''' </summary>
    Private Sub HandleUnderwriterState()
        Dim sUWST As String
        cboUWStateAreas.SelectedIndex = -1
        cboUWStateAreas.Visible = False
        If cboUWStates.SelectedIndex = -1 Then
            If UWStates.Count > 0 Then
                cboUWStates.SelectedIndex = 0
            Else
                cboUWStateAreas.Rebind()
                cboUWStateAreas.SelectedIndex = -1
            End If
        End If

        sUWST = cboUWStates.Text
        FileInfo.Instance.ccMaster.UWSTUSE = sUWST

        UWAreas = (From i In UWAll Where i.MUWCODE = FileInfo.Instance.ccMaster.UWCODE And
           i.UWSTUSE = sUWST Select i.UWAREA).Distinct.ToList
        With cboUWStateAreas
            .DataSource = UWAreas
            ' The area combo shows only with more than one area; with one it stays hidden.
            If UWAreas.Count > 1 Then
                cboUWStateAreas.Visible = True
                If Not bLoadingData Then    'don't change values if there's existing data get there
                    .SelectedIndex = 0
                End If
            End If
        End With

    End Sub
    Private Sub HandleUnderwriterArea()
        With cboUWStateAreas

            ' The area text is stored even when nothing is selected. The batch check runs only
            ' after loading and when an area is selected.
            FileInfo.Instance.ccMaster.UWAREA = .Text
            If .SelectedIndex <> -1 Then
                If bLoading = False Then
                    Call ActivateBatchIDs()
                End If
            End If

        End With

    End Sub
    ' Creating a represenation of the array control.   To handle select all code in all text fields, not just those on this screen


#Disable Warning IDE1006 ' Naming Styles
    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As EventArgs)
#Enable Warning IDE1006 ' Naming Styles
        ' BeginInvoke defers SelectAll until the current Enter message finishes, so focus handling
        ' does not undo the selection.
        BeginInvoke(Sub()
                        sender.SelectAll()
                    End Sub)
    End Sub
    ''' <summary>
    ''' Index 0 to 4 matches _optLoanClause_0 to _optLoanClause_4, the same order the clause handler
    ''' uses.
    ''' </summary>
    Dim optLoanClause As List(Of RadRadioButton)
    Private Sub SetControlArray()
        optLoanClause = New List(Of RadRadioButton)
        optLoanClause.Add(_optLoanClause_0)
        optLoanClause.Add(_optLoanClause_1)
        optLoanClause.Add(_optLoanClause_2)
        optLoanClause.Add(_optLoanClause_3)
        optLoanClause.Add(_optLoanClause_4)


        ' Each listed input selects all its text on entry.
        AddHandler txtLenderLoanClause.Enter, AddressOf TextBox_Enter

        AddHandler txtAgentEmail.Enter, AddressOf TextBox_Enter

        AddHandler txtBatchId.Enter, AddressOf TextBox_Enter

        AddHandler txtCustomerFileNo.Enter, AddressOf TextBox_Enter

        AddHandler txtCustomerSelect.Enter, AddressOf TextBox_Enter

        AddHandler txtInsured.Enter, AddressOf TextBox_Enter

        AddHandler txtLicenseID.Enter, AddressOf TextBox_Enter

        AddHandler txtLoanNumber.Enter, AddressOf TextBox_Enter

        AddHandler txtOrderedBy.Enter, AddressOf TextBox_Enter

        AddHandler txtPhone.Enter, AddressOf TextBox_Enter

        AddHandler txtSettlementCityStateZip.Enter, AddressOf TextBox_Enter

        AddHandler txtSettlementCounty.Enter, AddressOf TextBox_Enter

        AddHandler txtSettlementName.Enter, AddressOf TextBox_Enter

        AddHandler txtSettlementStreet.Enter, AddressOf TextBox_Enter

        AddHandler txtTrackingName.Enter, AddressOf TextBox_Enter

    End Sub
    ''' <summary>
    ''' Hides the popup and opens the address-book selector. A picked lender is copied into the
    ''' master and fills a blank insured name.
    ''' </summary>
    Private Sub cboLenderSelect_PopupOpening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cboLenderSelect.PopupOpening
        'Because dropdowns behave differently than textboxes when they're clicked, we need to 1) take away the select list option, which might be there,
        ' 2) handle the change event programmatically

        'close the dropdown - no need to show a list that is disappearing
        cboLenderSelect.Popup.Hide()

        Dim lstCard As CARD = Nothing

        LockedInputs.LockedInputsReset(cboLenderSelect, LockPlayerDropdowns.nLender)

        If FormsHelper.AddressBookSelector(cboLenderSelect, AddressbookEnum.ABlender, lstCard, -1) Then
            CCMasterBLL.SaveFileLender(lstCard, FileInfo.Instance.ccMaster)
            If Trim(txtInsured.Text) = vbNullString Then
                txtInsured.Text = cboLenderSelect.Text
            End If

        End If
        Call LockedInputs.LockedInputsEmpty(cboLenderSelect, LockPlayerDropdowns.nLender)

    End Sub
    Private Sub txtCustomerSelect_PopupOpening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtCustomerSelect.PopupOpening

        'Because dropdowns behave differently than textboxes when they're clicked, we need to 1) take away the select list option, which might be there,
        ' 2) handle the change event programmatically

        Try

            ' Shows the customer-group selector; any exception is swallowed.
            Using frmPickCard = New frmAddressBookSelector With {
                .GroupToClick = AddressbookEnum.CustTGroup}
                frmPickCard.ShowDialog()
            End Using

        Catch ex As Exception

        End Try


    End Sub

End Class
