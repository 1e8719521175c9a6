' A reusable address-book picker: the user chooses a group in lstGroupNames, GetCards loads that
' group's cards into lstAddressMembers, and Ok copies the chosen card into SelectedCard, sTxtCode,
' MCARDCODE and MCARDNAME before hiding the form. Cancel, the File Exit menu and the window's
' close box instead set CardCancel and hide, so the same instance survives to be shown again and
' callers read the public properties after it hides. Typing in the quick-name box looks up a card
' code and switches the group list to that card's group, which reloads the grid. Toolbar and menu
' commands open edit, label, envelope and list-maintenance dialogs on the selected row, delete a
' card, or export every card to an xlsx workbook.
#Region "Imports"
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports CALMENO.DAL.EDMX
Imports CALMENO.BLL
Imports System.Diagnostics
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI.Export

#End Region

#Region "Namespace Wrapper"
#End Region
Public Class frmAddressBookSelector

#Region "Public Properties"
    ''' <summary>
    ''' A value of -1 means no group is preselected. Any other value is selected when shown and makes
    ''' Ok visible. Every hide resets it to -1, so each showing must set it again.
    ''' </summary>
    Public Property GroupToClick As Integer = -1
    ''' <summary>
    ''' Set by Ok to the chosen card's MCARDCODE; it keeps its earlier value when Ok finds no card.
    ''' </summary>
    Public Property sTxtCode As String
    Public Property EMailAddressReqd As Boolean = False
    Public Property FaxNumberReqd As Boolean = False
    ''' <summary>
    ''' Ok fills this from CardsBLL using the current row's code. It is never cleared between
    ''' showings, so an Ok with no current row leaves the earlier card in place.
    ''' </summary>
    Public Property SelectedCard As CARD = Nothing
    ''' <summary>
    ''' True after Cancel, File Exit or the close box, and False after Ok.
    ''' </summary>
    Public Property CardCancel As Boolean = False

    ''' <summary>
    ''' MCARDCODE and MCARDNAME mirror the picked card's code and name, and only Ok writes them,
    ''' when it has a card.
    ''' </summary>
    Public MCARDCODE As String
    Public MCARDNAME As String
#End Region

    ''' <summary>
    ''' Fixes the minimum size at the designed size, orders the grid's columns and sort, and fills
    ''' the group list with its change handler detached so binding loads no cards. It then applies
    ''' GroupToClick.
    ''' </summary>
    Private Sub frmAddressBookSelector_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.MinimumSize = Me.Size
        defaultCaption = Me.Text

        With lstAddressMembers
            ' When the quick name is not shown first, column 0 moves to the end and rows sort by
            ' CARDNAME; otherwise rows sort by MCARDCODE.
            If Not CBool(ccApp.ShowQuickNameFirst) Then
                .Columns.Move(0, .Columns.Count - 1)
                lstAddressMembers.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CARDNAME", System.ComponentModel.ListSortDirection.Ascending))
            Else
                lstAddressMembers.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("MCARDCODE", System.ComponentModel.ListSortDirection.Ascending))
            End If
        End With

        ' Because the field is WithEvents, assigning a new worker moves the DoWork and
        ' RunWorkerCompleted handlers onto this instance.
        _initializeThread = New System.ComponentModel.BackgroundWorker

        lstAddressMembers.TableElement.RowHeight = 40

        bLoading = False
        ' The handler is reattached before the preselection below, so setting SelectedValue to
        ' GroupToClick does run GetCards.
        RemoveHandler lstGroupNames.SelectedValueChanged, AddressOf lstGroupNames_SelectedValueChanged
        FillGroupSelect()
        AddHandler lstGroupNames.SelectedValueChanged, AddressOf lstGroupNames_SelectedValueChanged

        If GroupToClick <> -1 Then
            ' SENDING TO SUMMARY FROM THE OPERATIONS LIST, THE GROUP NAME SELECTOR IS PASSING A -1 GROUP NUMBER TO EDIT SPECIFIC ADDRESS NOT JUST FROM GROUP LISTINGS
            lstGroupNames.SelectedValue = GroupToClick
            cmdOk.Visible = True


        Else

            cmdOk.Visible = False


        End If


    End Sub
    Private Sub frmAddressBookSelector_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
        ' Load runs only on the first showing, so each later showing applies GroupToClick here.
        If Not Me.Visible Then Exit Sub
        If GroupToClick <> -1 Then lstGroupNames.SelectedValue = GroupToClick
        cmdOk.Visible = (GroupToClick <> -1)
    End Sub
    Private Sub _initializeThread_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _initializeThread.DoWork


    End Sub
    Private Sub _initializeThread_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _initializeThread.RunWorkerCompleted


    End Sub

    ''' <summary>
    ''' Sending a Tab keystroke makes Enter move focus to the next control. A form's KeyDown sees
    ''' keys typed into child controls only when KeyPreview is on.
    ''' </summary>
    Private Sub frmAddressBookSelector_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' Keys.Enter is 13, the character code Enter produces, so Enter is swallowed here and
    ''' KeyDown's Tab is its only effect. Characters typed into txtCardCode pass through
    ''' UpperCaseAscii. A result of 0 marks the key as handled.
    ''' </summary>
    Private Sub frmAddressBookSelector_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Enter Then
            KeyAscii = 0
        ElseIf Me.ActiveControl.Name = "txtCardCode" Then
            KeyAscii = UpperCaseAscii(KeyAscii)
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' A user close is turned into a hide with CardCancel set and GroupToClick reset, exactly as
    ''' Cancel does. Owner closing and Windows shutdown fall through, so the form really closes.
    ''' CloseReason.None is cancelled outright, and any reason not listed lets the close go ahead.
    ''' </summary>
    Private Sub frmAddressBookSelector_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Select Case eventArgs.CloseReason
            Case CloseReason.None

                eventArgs.Cancel = True

            Case CloseReason.FormOwnerClosing

            Case CloseReason.WindowsShutDown

            Case CloseReason.UserClosing

                eventArgs.Cancel = True
                Me.CardCancel = True
                Me.GroupToClick = -1
                Call HideMeUntilNextTime()
        End Select

    End Sub

    ''' <summary>
    ''' Runs only when the close was not cancelled. Disposing here means this instance cannot be
    ''' shown again.
    ''' </summary>
    Private Sub frmAddressBookSelector_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Ok is enabled whenever the grid has a current row. With no row, Ok is disabled only if the
    ''' quick-name box is empty, so typed text keeps it usable.
    ''' </summary>
    Private Sub EnableCmdOk()

        On Error Resume Next

        Dim bAble As Boolean

        bAble = lstAddressMembers.CurrentRow IsNot Nothing

        If Not bAble Then
            If txtCardCode.Text.Trim.Length = 0 Then
                cmdOk.Enabled = False
            End If
        Else

            cmdOk.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Reloads every group, puts a made-up "&lt;&lt; All &gt;&gt;" entry with id -1 at index 0, and
    ''' rebinds the list with nothing selected. Refresh passes -1 when nothing was selected, so it
    ''' then lands on this All entry.
    ''' </summary>
    Private Sub FillGroupSelect()
        Dim xGroupsBll As CardGroupsBLL = New CardGroupsBLL(dataPath.DatabasesPath, dbEngine)
        xGroups = xGroupsBll.GetRecord()

        Dim grpAll As CARDGROUP = New CARDGROUP
        grpAll.CRDGRPNAME = "<< All >>"
        grpAll.CRDGRPID = -1
        xGroups.Insert(0, grpAll)

        lstGroupNames.DisplayMember = "CrdGrpName"
        lstGroupNames.ValueMember = "CrdGrpId"
        lstGroupNames.DataSource = xGroups
        ' If the change handler is attached, clearing the selection fires GetCards. With no
        ' selection GetCards does nothing, so the grid keeps its old rows.
        lstGroupNames.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Hiding rather than closing keeps this instance and its public results alive for the caller
    ''' and for the next showing.
    ''' </summary>
    Private Sub HideMeUntilNextTime()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' The Tag guard stops a loop. mnuViewInactiveAccounts_Click sets Tag to "Loading" while it
    ''' changes Checked, so only a user click on the checkbox is forwarded to the menu, which
    ''' toggles and refreshes.
    ''' </summary>
    Private Sub chkShowInactives_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkShowInactives.CheckStateChanged

        If chkShowInactives.Tag = String.Empty Then

            mnuViewInactiveAccounts.PerformClick()

        End If

    End Sub
    ''' <summary>
    ''' Marks the pick as cancelled and clears GroupToClick. SelectedCard and the code fields stay
    ''' as they were.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.CardCancel = True
        Me.GroupToClick = -1
        Call HideMeUntilNextTime()

    End Sub

    ''' <summary>
    ''' Takes the current row's bound card and replaces it with the record CardsBLL returns for that
    ''' MCARDCODE. If that lookup returns Nothing, SelectedCard becomes Nothing and the code and
    ''' name fields are left unchanged.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        If lstAddressMembers.CurrentRow IsNot Nothing Then
            SelectedCard = lstAddressMembers.CurrentRow.DataBoundItem

            Dim bllCard = New CardsBLL(dataPath.DatabasesPath, dbEngine)
            SelectedCard = bllCard.GetRecord(SelectedCard.MCARDCODE)
        End If

        If SelectedCard IsNot Nothing Then
            sTxtCode = SelectedCard.MCARDCODE
            MCARDCODE = SelectedCard.MCARDCODE
            MCARDNAME = SelectedCard.CARDNAME

        End If

        ' CardCancel turns False even when no card was found, so False alone does not prove a card
        ' was chosen.
        Me.CardCancel = False
        Me.GroupToClick = -1
        Call HideMeUntilNextTime()

    End Sub

    ''' <summary>
    ''' Runs the View Refresh menu item, so both paths share one reload.
    ''' </summary>
    Private Sub cmdRefreshList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRefreshList.Click
        mnuViewRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' LightYellow marks the group list while it has focus, and Leave restores white.
    ''' </summary>
    Private Sub lstGroupNames_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstGroupNames.Enter
        lstGroupNames.ListElement.BackColor = System.Drawing.Color.LightYellow
    End Sub

    Private Sub lstGroupNames_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstGroupNames.Leave
        lstGroupNames.ListElement.BackColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Exit on the File menu behaves exactly like Cancel.
    ''' </summary>
    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        cmdCancel_Click(cmdCancel, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Flips the menu check and copies it onto chkShowInactives under the "Loading" tag, so the
    ''' checkbox handler does not click the menu again. The refresh that follows makes GetCards
    ''' apply the new inactive filter.
    ''' </summary>
    Public Sub mnuViewInactiveAccounts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewInactiveAccounts.Click
        mnuViewInactiveAccounts.IsChecked = (mnuViewInactiveAccounts.IsChecked = False)

        chkShowInactives.Tag = "Loading"
        If mnuViewInactiveAccounts.IsChecked Then

            chkShowInactives.Checked = True

        Else

            chkShowInactives.Checked = False

        End If
        chkShowInactives.Tag = String.Empty
        mnuViewRefresh.PerformClick()

    End Sub

    ''' <summary>
    ''' Remembers the selected group id, or -1 when none is selected, and rebuilds the group list
    ''' with the change handler detached. The handler is reattached before the id is restored, so
    ''' restoring reloads cards. Example: with group 5 selected, iCur is 5, the rebind clears the
    ''' selection silently, and setting SelectedValue to 5 reloads group 5's cards.
    ''' </summary>
    Public Sub mnuViewRefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewRefresh.Click

        RemoveHandler lstGroupNames.SelectedValueChanged, AddressOf lstGroupNames_SelectedValueChanged

        Dim iCur As Integer = -1
        If lstGroupNames.SelectedItem IsNot Nothing Then
            iCur = CType(lstGroupNames.SelectedItem.Value, Integer)
        End If

        FillGroupSelect()

        AddHandler lstGroupNames.SelectedValueChanged, AddressOf lstGroupNames_SelectedValueChanged
        lstGroupNames.SelectedValue = iCur

    End Sub

    ''' <summary>
    ''' Returns early while the Tag holds "Loading". Non-empty text always enables Ok; empty text
    ''' disables it only when the grid has no current row.
    ''' </summary>
    Private Sub txtCardCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCardCode.TextChanged

        On Error Resume Next

        With txtCardCode
            Dim bAble As Boolean

            If .Tag = "Loading" Then
                Exit Sub
            End If

            If Len(.Text.Trim) = 0 Then

                bAble = lstAddressMembers.CurrentRow IsNot Nothing

                If Not bAble Then
                    cmdOk.Enabled = False
                End If

            Else

                cmdOk.Enabled = True

            End If
        End With

    End Sub

    ''' <summary>
    ''' Upper-cases the typed character and looks up the code formed by the current text plus that
    ''' character, before the character is inserted. Example: with "AB" in the box, pressing c looks
    ''' up "ABC". This lookup runs on every keystroke.
    ''' </summary>
    Private Sub txtCardCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCardCode.KeyPress

        Dim sKey As String
        e.KeyChar = Char.ToUpper(e.KeyChar)
        sKey = txtCardCode.Text + e.KeyChar

        Dim xBll As CardsBLL = New CardsBLL(dataPath.DatabasesPath, dbEngine)
        Dim xList As CARD = xBll.GetRecord(sKey)

        If xList IsNot Nothing Then
            ' Switching the group reloads the grid through GetCards. The "Loading" tag keeps
            ' CurrentRowChanged from clearing the box during that reload.
            txtCardCode.Tag = "Loading"
            lstGroupNames.SelectedValue = xList.CARDGROUP
            txtCardCode.Tag = String.Empty
        End If

    End Sub

    Private Sub txtCardCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCardCode.Leave
        txtCardCode.BackColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Every group change reloads the grid, and other code suppresses this by detaching the
    ''' handler.
    ''' </summary>
    Private Sub lstGroupNames_SelectedValueChanged(sender As Object, e As EventArgs) Handles lstGroupNames.SelectedValueChanged
        GetCards()
    End Sub

    Private Sub lstAddressMembers_CurrentRowChanged(sender As Object, e As Telerik.WinControls.UI.CurrentRowChangedEventArgs) Handles lstAddressMembers.CurrentRowChanged
        ' Picking a row clears the quick-name box so the two cannot disagree. Its TextChanged then
        ' runs with empty text. A reload started from the quick-name box keeps its text.
        If txtCardCode.Tag <> "Loading" Then txtCardCode.Text = String.Empty
        EnableCmdOk()
    End Sub

    ''' <summary>
    ''' Double-clicking a row acts as pressing Ok.
    ''' </summary>
    Private Sub lstAddressMembers_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstAddressMembers.MouseDoubleClick
        EnableCmdOk()
        If lstAddressMembers.CurrentRow IsNot Nothing Then
            Console.WriteLine(lstAddressMembers.CurrentRow.Height)
            cmdOk.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the ADDRESS cell on each formatting pass. Street lines join with ", " on the first
    ''' line, and a CrLf starts a second line holding whichever of city, state and zip exist. City
    ''' and state join with ", ", state and zip with two spaces, and city and zip with ", " when
    ''' state is blank. Example: streets "S1" and "S2", city "C", no state, zip "Z" give "S1, S2",
    ''' CrLf, "C, Z".
    ''' </summary>
    Private Sub lstAddressMembers_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles lstAddressMembers.CellFormatting

        Dim cCellName = e.Column.Name
        Select Case cCellName
            Case "ADDRESS"
                Dim sAddress As String = String.Empty
                Dim sAddress1 = Convert.ToString(e.Row.Cells.Item("CARDSTRET1").Value)
                Dim sAddress2 = Convert.ToString(e.Row.Cells.Item("CARDSTRET2").Value)

                ' With Option Strict Off, a Length used as a condition is true when it is not
                ' zero, so any non-empty part counts as present.
                If sAddress1.Length Then
                    If sAddress2.Length Then
                        sAddress = sAddress1 & ", " & sAddress2
                    Else
                        sAddress = sAddress1
                    End If
                Else
                    If sAddress2.Length Then
                        sAddress = sAddress2
                    End If
                End If

                Dim sCity = Convert.ToString(e.Row.Cells.Item("CARDCITY").Value)
                Dim sState = Convert.ToString(e.Row.Cells.Item("CARDSTATE").Value)
                Dim sZip = Convert.ToString(e.Row.Cells.Item("CARDZIP").Value)

                ' Each branch adds the CrLf only when a street part exists, so an address with no
                ' street begins with the city line.
                If sCity.Length Then
                    If sState.Length Then
                        If sZip.Length Then
                            If sAddress.Length Then
                                sAddress = sAddress & vbCrLf
                            End If
                            sAddress = sAddress & sCity & ", " & sState & "  " & sZip
                        Else
                            If sAddress.Length Then
                                sAddress = sAddress & vbCrLf
                            End If
                            sAddress = sAddress & sCity & ", " & sState
                        End If
                    Else
                        If sZip.Length Then
                            If sAddress.Length Then
                                sAddress = sAddress & vbCrLf
                            End If
                            sAddress = sAddress & sCity & ", " & sZip
                        Else
                            If sAddress.Length Then
                                sAddress = sAddress & vbCrLf
                            End If
                            sAddress = sAddress & sCity
                        End If
                    End If
                Else
                    If sState.Length Then
                        If sZip.Length Then
                            If sAddress.Length Then
                                sAddress = sAddress & vbCrLf
                            End If
                            sAddress = sAddress & sState & "  " & sZip
                        Else
                            If sAddress.Length Then
                                sAddress = sAddress & vbCrLf
                            End If
                            sAddress = sAddress & sState
                        End If

                    Else
                        If sZip.Length Then
                            If sAddress.Length Then
                                sAddress = sAddress & vbCrLf
                            End If
                            sAddress = sAddress & sZip
                        End If

                    End If
                End If
                e.Row.Cells.Item("ADDRESS").Value = sAddress
            ' Removing the mask's "_" placeholders from an empty phone mask leaves "() -", which
            ' is then shown as blank.
            Case "CARDPHONE1"
                Dim sPhone = e.Row.Cells.Item("CARDPHONE1").Value.ToString.Replace("_", String.Empty)
                If sPhone = "() -" Then
                    sPhone = String.Empty
                End If
                e.Row.Cells.Item("CARDPHONE1").Value = sPhone

        End Select
    End Sub

    Private bLoading As Boolean = True
    Private defaultCaption As String

    ''' <summary>
    ''' The list bound to lstGroupNames, with the "&lt;&lt; All &gt;&gt;" entry at index 0 after
    ''' each FillGroupSelect.
    ''' </summary>
    Dim xGroups As List(Of CARDGROUP) = New List(Of CARDGROUP)
    Private WithEvents _initializeThread As System.ComponentModel.BackgroundWorker = New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Loads the selected group's cards from CardsBLL and binds them to the grid. Unless
    ''' chkShowInactives is checked, only rows whose CARDINACT is Nothing or False are kept. With no
    ''' group selected nothing is rebound, and any error is shown in a message box instead of being
    ''' raised.
    ''' </summary>
    Private Sub GetCards()
        Try

            Dim xCards As List(Of Models.Card) = Nothing
            If lstGroupNames.SelectedItem IsNot Nothing Then
                Dim xGroup As CARDGROUP = lstGroupNames.SelectedItem.DataBoundItem
                Dim xBll As CardsBLL = New CardsBLL(dataPath.DatabasesPath, dbEngine)
                xCards = xBll.GetRecord(xGroup.CRDGRPID)

                If chkShowInactives.CheckState = CheckState.Checked Then
                    lstAddressMembers.DataSource = xCards

                Else
                    lstAddressMembers.DataSource = (From c In xCards Where c.CARDINACT Is Nothing OrElse c.CARDINACT = False Select c).ToList

                End If


            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' ReSharper disable once InconsistentNaming
    Private Sub lstAddressMembers_CreateRow(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCreateRowEventArgs) Handles lstAddressMembers.CreateRow
        ' This handler and the three below hold every row at a minimum height of 23: at creation,
        ' and on each row and cell formatting pass in both the grid and its view.
        e.RowInfo.MinHeight = 23
    End Sub

    ' ReSharper disable once InconsistentNaming
    Private Sub lstAddressMembers_RowFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles lstAddressMembers.RowFormatting
        e.RowElement.MinSize = New System.Drawing.Size(0, 23)
    End Sub

    ' ReSharper disable once InconsistentNaming
    Private Sub lstAddressMembers_ViewRowFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles lstAddressMembers.ViewRowFormatting
        e.RowElement.MinSize = New System.Drawing.Size(0, 23)
    End Sub

    ' ReSharper disable once InconsistentNaming
    Private Sub lstAddressMembers_ViewCellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles lstAddressMembers.ViewCellFormatting
        e.Row.MinHeight = 23
    End Sub

    ''' <summary>
    ''' Edit opens frmAddressBookEdit modally on the first selected row's card. Delete asks for
    ''' confirmation, deletes by MCARDCODE and reloads the grid. Any command cell click then ends
    ''' with Refresh, which rebuilds the group list and reloads the current group so the changes
    ''' appear.
    ''' </summary>
    Private Sub lstAddressMembers_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles lstAddressMembers.CommandCellClick
        If e.Column.Name = "Edit" Then
            Dim dDate As DateTime = DateTime.Now
            ' ReSharper disable once InconsistentNaming
            Using xEdit = New frmAddressBookEdit
                xEdit.selectedCard = lstAddressMembers.SelectedRows(0).DataBoundItem
                xEdit.Addnew = False
                xEdit.ShowDialog()

            End Using

        ElseIf e.Column.Name = "Delete" Then
            Dim sel As Models.Card = e.Row.DataBoundItem
            If MsgBox("Are you sure you want to delete '" & sel.CARDNAME & "'?", MsgBoxStyle.YesNo, "Delete Card") = MsgBoxResult.Yes Then
                Dim xBLL As CardsBLL = New CardsBLL(dataPath.DatabasesPath, dbEngine)
                xBLL.DeleteRecord(sel.MCARDCODE, 0)
                GetCards()
            End If
        End If
        cmdRefreshList.PerformClick()
    End Sub

    ''' <summary>
    ''' Does nothing with no selected row; otherwise it hands the first selected row's card to
    ''' frmLabelPrinter, shown modally and disposed on return.
    ''' </summary>
    Private Sub cmdLabels_Click(sender As Object, e As EventArgs) Handles cmdLabels.Click
        ' ReSharper disable once InconsistentNaming
        If lstAddressMembers.SelectedRows.Count = 0 Then Exit Sub
        Using xLabels = New frmLabelPrinter
            xLabels.selectedCard = lstAddressMembers.SelectedRows(0).DataBoundItem
            xLabels.ShowDialog()

        End Using
    End Sub

    ''' <summary>
    ''' Opens frmAddressBookEdit in add mode. The selected group's display text, which may be
    ''' "&lt;&lt; All &gt;&gt;", is passed as its group.
    ''' </summary>
    Private Sub cmdAddNew_Click(sender As Object, e As EventArgs) Handles cmdAddNew.Click
        ' ReSharper disable once InconsistentNaming
        Using xAddNew = New frmAddressBookEdit
            With xAddNew
                If lstGroupNames.SelectedItem IsNot Nothing Then
                    .group = lstGroupNames.SelectedItem.Text
                End If
                .Addnew = True
                .ShowDialog()
            End With

        End Using
    End Sub

    ''' <summary>
    ''' For Edit and Delete command cells whose button shows an image, the button's fill and border
    ''' are collapsed so only the image is drawn.
    ''' </summary>
    Private Sub lstAddressMembers_CellFormatting_1(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles lstAddressMembers.CellFormatting
        If e.Column.Name = "Edit" OrElse e.Column.Name = "Delete" Then
            If e.CellElement.GetType() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
                ' ReSharper disable once PossibleInvalidCastException
                Dim el As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
                If el IsNot Nothing AndAlso (DirectCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement)).Image IsNot Nothing Then
                    el.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    el.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Exports every card, not just the shown group, by binding the full CardsBLL list to the
    ''' separate grid RadGridView1 and exporting that grid. If the save dialog is cancelled, no file
    ''' is written, though the full list stays bound.
    ''' </summary>
    Private Sub mnuExportToExcel_Click(sender As Object, e As EventArgs) Handles mnuExportToExcel.Click

        Dim lstCards As List(Of Models.Card) = New CardsBLL(dataPath.DatabasesPath, dbEngine).GetRecord()
        RadGridView1.DataSource = Nothing
        RadGridView1.DataSource = lstCards

        Dim dlg As SaveFileDialog = New SaveFileDialog
        dlg.FileName = "AddressBook"
        dlg.Filter = "xlsx files (*.xlsx)|*.xlsx|All files (*.*)|*.*"
        If dlg.ShowDialog = DialogResult.OK Then

            Dim exportRenderer As New SpreadExportRenderer
            Dim exporter As New GridViewSpreadExport(RadGridView1)


            ' The renderer raises WorkbookCreated with the built workbook, and
            ' exportRenderer_WorkbookCreated then autofits its columns. A new renderer is made on
            ' each export, so the handler is attached to it only once.
            AddHandler exportRenderer.WorkbookCreated, AddressOf exportRenderer_WorkbookCreated

            exporter.ExportHierarchy = True
            exporter.FreezeHeaderRow = True
            exporter.FreezePinnedColumns = True
            exporter.FreezePinnedRows = True
            exporter.ExportVisualSettings = True
            exporter.SheetMaxRows = ExcelMaxRows._1048576
            exporter.ExportFormat = SpreadExportFormat.Xlsx
            ' Writes xlsx and replaces any file of the same name, then Process.Start opens the
            ' file with its associated program.
            exporter.FileExportMode = FileExportMode.CreateOrOverrideFile
            exporter.RunExport(dlg.FileName, exportRenderer)

            Process.Start(dlg.FileName)

        End If
    End Sub
    ''' <summary>
    ''' Autofits the column widths across the used range of the first sheet.
    ''' </summary>
    Private Sub exportRenderer_WorkbookCreated(ByVal sender As Object, ByVal e As WorkbookCreatedEventArgs)
        Dim worksheet As Telerik.Windows.Documents.Spreadsheet.Model.Worksheet = e.Workbook.Sheets(0)
        worksheet.Columns(worksheet.UsedCellRange).AutoFitWidth()
    End Sub
    ''' <summary>
    ''' Follows the same pattern as the labels button, but hands the card to frmEnvelopePrinter.
    ''' </summary>
    Private Sub cmdEnvelope_Click(sender As Object, e As EventArgs) Handles cmdEnvelope.Click

        ' ReSharper disable once InconsistentNaming
        If lstAddressMembers.SelectedRows.Count = 0 Then Exit Sub
        Using xEnvelope = New frmEnvelopePrinter
            xEnvelope.selectedCard = lstAddressMembers.SelectedRows(0).DataBoundItem
            xEnvelope.ShowDialog()

        End Using

    End Sub

#Region "Menu Items"
    ''' <summary>
    ''' Opens the shared list editor on the address-book groups database and rebuilds the group list
    ''' only when the editor reports UpdateData. The local xGroups is the dialog and hides the field
    ''' of the same name; FillGroupSelect refills the field. The change handler stays attached and
    ''' the old selection is not restored, so the list ends with nothing selected.
    ''' </summary>
    Private Sub mnuGroups_Click(sender As Object, e As EventArgs) Handles mnuGroups.Click
        ' ReSharper disable once InconsistentNaming
        Using xGroups = New frmPrefixJoining
            xGroups.iPrefixDataBase = ListsDatabases.iAddressBook_GroupsDB
            With xGroups
                .ShowDialog()
                If .UpdateData Then

                    FillGroupSelect()
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Points the same list editor at the operations staff list. Nothing on this form reloads
    ''' afterwards.
    ''' </summary>
    Private Sub mnuOpsStaff_Click(sender As Object, e As EventArgs) Handles mnuOpsStaff.Click
        ' ReSharper disable once InconsistentNaming
        Using xOps = New frmPrefixJoining
            xOps.iPrefixDataBase = ListsDatabases.iOperationsStaff_ListsDB
            xOps.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Points the same list editor at the marketing reps list, again with no reload here.
    ''' </summary>
    Private Sub mnuMarketingRep_Click(sender As Object, e As EventArgs) Handles mnuMarketingRep.Click
        ' ReSharper disable once InconsistentNaming
        Using xMkt = New frmPrefixJoining
            xMkt.iPrefixDataBase = ListsDatabases.iMarketingReps_ListsDB
            xMkt.ShowDialog()
        End Using
    End Sub
#End Region
End Class
#Region "Namespace Wrapper"
#End Region
