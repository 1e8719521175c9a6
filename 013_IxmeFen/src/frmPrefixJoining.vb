' Edits one of several simple lists, chosen through iPrefixDataBase before the form loads:
' property types kept one per line in PropertyTypes.dat, plus address book groups, marketing reps,
' joining phrases and operations staff read and written through BLL classes. Load sets captions,
' lengths and panels for the chosen list, then LoadListBox binds the grid through a per-list
' loader. Picking a row copies its fields into the text boxes, and OK either updates that row or
' adds a new entry, then reloads and reselects the saved name. The bLoading flag keeps
' SelectionChanged quiet while the grid is rebuilt in code. Grid row deletions are routed through
' cmdDelete.
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX
Imports Telerik.WinControls.UI

Public Class frmPrefixJoining


    ''' <summary>
    ''' While True, SelectionChanged returns early, so rebinding or removing rows in code does not
    ''' copy values into the text boxes or reset bNewItem.
    ''' </summary>
    Dim bLoading As Boolean

    ''' <summary>
    ''' Read and cleared in SelectionChanged; when set, that one selection skips enabling and
    ''' focusing txtPrefixJoining.
    ''' </summary>
    Dim bKeyDownClicked As Boolean
    ''' <summary>
    ''' Set by btnNew and cleared when a row is picked; while True, Addnew returns False, so OK adds
    ''' a new entry even if a row is still selected.
    ''' </summary>
    Dim bNewItem As Boolean = False
    Public nLeft As Single
    Public nTop As Single
    ''' <summary>
    ''' Must be set before Load; every handler branches on it, and values with no case of their own
    ''' leave the grid unbound.
    ''' </summary>
    Public Property iPrefixDataBase As ListsDatabases
    ''' <summary>
    ''' Set at the start of every OK click, even one that then exits on blank or duplicate text, so
    ''' a caller reading it after close only learns OK was pressed.
    ''' </summary>
    Public UpdateData As Boolean = False
    ''' <summary>
    ''' Runs with bLoading True so the initial bind in LoadListBox cannot fire the selection handler
    ''' and fill the text boxes.
    ''' </summary>
    Private Sub frmPrefixJoining_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bLoading = True

        Select Case iPrefixDataBase

            Case ListsDatabases.iPropertyTypes_ListsDB
                RadLabel1.Text = ""
                txtPrefixJoining.MaxLength = 30
                Me.Text = "Property Types"
                mnuLists.Enabled = False
                pnlExtended.Visible = False
                pnlOne.Visible = True
            Case ListsDatabases.iAddressBook_GroupsDB
                RadLabel1.Text = "Group Name:"
                txtPrefixJoining.MaxLength = 30
                Me.Text = "Address Book Groups"
                mnuLists.Enabled = False
                pnlExtended.Visible = False
                pnlOne.Visible = True

            Case ListsDatabases.iMarketingReps_ListsDB
                RadLabel1.Text = "Name:"
                txtPrefixJoining.MaxLength = 50
                Me.Text = "Marketing Representatives"
                mnuLists.Enabled = False
                pnlExtended.Visible = False
                pnlOne.Visible = True

            Case ListsDatabases.iJoiningPhrases_ListsDB
                RadLabel1.Text = "Name:"
                txtPrefixJoining.MaxLength = 50
                Me.Text = "Joining Phrases"
                mnuLists.Enabled = False
                pnlExtended.Visible = False
                pnlOne.Visible = True

            ' Only this list uses the extended panel, entering name, email and license in
            ' txtprefix, txtExtra and txtExtra1 instead of txtPrefixJoining.
            Case ListsDatabases.iOperationsStaff_ListsDB

                txtPrefixJoining.MaxLength = 50
                Me.Text = "Operations Staff"
                mnuLists.Enabled = False
                pnlExtended.Visible = True
                pnlOne.Visible = False

                With lblExtendedTextCaption
                    .Visible = True
                    .Text = "eMail &Address"
                End With
                With lblExtendedTextCaption1
                    .Visible = True
                    .Text = "License ID"
                End With
                lblTextCaption.Text = "&Name:"

            ' No settings here, so the designer defaults stay and LoadListBox binds nothing for
            ' this list.
            Case ListsDatabases.iMannersTitle_ListsDB

        End Select


        ' Appends the limit chosen above to the existing tooltip, e.g. a 30-character list adds "
        ' Maxium Length: 30 Characters".
        Me.ToolTip1.SetToolTip(txtPrefixJoining, ToolTip1.GetToolTip(txtPrefixJoining) & " Maxium Length: " & txtPrefixJoining.MaxLength.ToString & " Characters")
        txtPrefixJoining.Text = String.Empty
        txtExtra.Text = String.Empty
        txtExtra1.Text = ""
        ' lblTextCaption keeps its text only for operations staff, which set it to "&Name:" above.
        If Not iPrefixDataBase = ListsDatabases.iOperationsStaff_ListsDB Then
            lblTextCaption.Text = String.Empty
        End If
        LoadListBox()

        bLoading = False


    End Sub

    ''' <summary>
    ''' Clears the grid, dispatches to the loader for the current list and leaves no row selected,
    ''' so the text boxes stay empty until the user picks one.
    ''' </summary>
    Private Sub LoadListBox()


        ' ServiceGroups keeps its current DataSource; that value then reaches Case Else and
        ' returns before anything is rebound.
        If Not iPrefixDataBase = ListsDatabases.iServiceGroups_ListsDB Then
            Me.lstPrefixJoining.DataSource = Nothing
        End If
        Select Case iPrefixDataBase

            Case ListsDatabases.iPropertyTypes_ListsDB
                Call LoadPropertyTypes()

            Case ListsDatabases.iAddressBook_GroupsDB
                Call LoadAddressBookGroups()

            Case ListsDatabases.iMarketingReps_ListsDB
                Call LoadMarketingRep()

            Case ListsDatabases.iOperationsStaff_ListsDB
                Call LoadOperationstaff()

            Case ListsDatabases.iJoiningPhrases_ListsDB
                Call LoadJoiningPhrases()

            ' Salutations and manners titles bind nothing here but still reach the ClearSelection
            ' below.
            Case ListsDatabases.iSalutations_ListsDB

            Case ListsDatabases.iMannersTitle_ListsDB

            Case Else
                Exit Sub

        End Select
        If Not iPrefixDataBase = ListsDatabases.iServiceGroups_ListsDB Then
            Me.lstPrefixJoining.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds a single column bound to CRDGRPNAME; each grid row's DataBoundItem is then a
    ''' CARDGROUP, which the delete, OK and selection handlers cast back.
    ''' </summary>
    Private Sub LoadAddressBookGroups()
        Dim DBL As New CALMENO.BLL.CardGroupsBLL(dataPath.DatabasesPath, dbEngine)
        Dim cg As New List(Of CALMENO.DAL.EDMX.CARDGROUP)
        cg = DBL.GetRecord

        Me.lstPrefixJoining.Columns.Clear()
        Me.lstPrefixJoining.Columns.Add("CRDGRPNAME", "", "CRDGRPNAME")

        Me.lstPrefixJoining.DataSource = cg

    End Sub
    ''' <summary>
    ''' Each row's DataBoundItem becomes a SALESPERSN, whose SALESNMBR is the key used for delete
    ''' and update.
    ''' </summary>
    Private Sub LoadMarketingRep()
        Dim DBL As New CALMENO.BLL.SalesPersnBLL(dataPath.DatabasesPath, dbEngine)
        Dim cg As New List(Of CALMENO.DAL.EDMX.SALESPERSN)
        cg = DBL.GetRecord

        Me.lstPrefixJoining.Columns.Clear()
        Me.lstPrefixJoining.Columns.Add("SALESNAME", "", "SALESNAME")

        Me.lstPrefixJoining.DataSource = cg
    End Sub
    ''' <summary>
    ''' Each row carries a JOINING object; the phrase text in JOINING1 is both the displayed column
    ''' and the key passed to DeleteRecord.
    ''' </summary>
    Private Sub LoadJoiningPhrases()
        Dim DBL As New CALMENO.BLL.JoiningBLL(dataPath.DatabasesPath, dbEngine)
        Dim cg As New List(Of CALMENO.DAL.EDMX.JOINING)
        cg = DBL.GetRecord

        Me.lstPrefixJoining.Columns.Clear()
        Me.lstPrefixJoining.Columns.Add("JOINING1", "", "JOINING1")
        Me.lstPrefixJoining.DataSource = cg
    End Sub
    ''' <summary>
    ''' Shows name and email columns; the license stays on the bound OPERATOR object and reaches
    ''' txtExtra1 through SelectionChanged.
    ''' </summary>
    Private Sub LoadOperationstaff()
        Dim DBL As New CALMENO.BLL.OperatorBLL(dataPath.DatabasesPath, dbEngine)
        Dim cg As New List(Of CALMENO.DAL.EDMX.[OPERATOR])
        cg = DBL.GetRecord

        Me.lstPrefixJoining.Columns.Clear()
        Me.txtExtra.Visible = True
        Me.txtExtra1.Visible = True
        Me.txtprefix.Visible = True
        Me.lstPrefixJoining.Columns.Add("OPERNAME", "", "OPERNAME")
        Me.lstPrefixJoining.Columns.Add("OPEREMAIL", "", "OPEREMAIL")
        Me.lstPrefixJoining.DataSource = cg
    End Sub
    ''' <summary>
    ''' Wraps each line of the file in a properyTypes item whose id is its zero-based line index,
    ''' e.g. lines "House" and "Flat" become ids 0 and 1.
    ''' </summary>
    Private Sub LoadPropertyTypes()
        Me.lstPrefixJoining.Columns.Clear()

        Me.lstPrefixJoining.Columns.Add("propType", "", "propType")

        Dim propertiesPath As String = String.Empty
        ' Any failing statement is skipped; if ReadAllLines fails, propertyTypes stays the empty
        ' list created above and an empty grid is bound.
        On Error Resume Next
        ' The file name is appended straight to DatabasesPath, so that path must already end with
        ' a separator.
        If IO.File.Exists(dataPath.DatabasesPath & "PropertyTypes.dat") Then
            Dim propertyTypes As New List(Of String)
            Dim ctr As Integer = 0
            propertyTypes = IO.File.ReadAllLines(dataPath.DatabasesPath & "PropertyTypes.dat").ToList()

            Dim types As New List(Of properyTypes)
            If propertyTypes IsNot Nothing Then
                For count = 0 To propertyTypes.Count - 1
                    types.Add(New properyTypes(count, propertyTypes(count)))
                Next
            End If

            Me.lstPrefixJoining.DataSource = types
            Exit Sub
        End If
        ' With no file an empty list is bound rather than Nothing, so code casting DataSource to a
        ' list of properyTypes still gets a list.
        Me.lstPrefixJoining.DataSource = New List(Of properyTypes)

    End Sub
    ''' <summary>
    ''' Rewrites the whole file from the grid's bound list in its current order, then reloads, which
    ''' renumbers every id from its new line index.
    ''' </summary>
    Private Sub SavePropertyTypes()

        ' A failed delete or write does not stop the method; the reload then shows whatever the
        ' file actually holds.
        On Error Resume Next
        If IO.File.Exists(dataPath.DatabasesPath & "PropertyTypes.dat") Then
            IO.File.Delete(dataPath.DatabasesPath & "PropertyTypes.dat")
        End If
        Dim types As New List(Of String)
        ' DataSource must hold properyTypes items here, which LoadPropertyTypes binds for this
        ' list.
        For Each pt As properyTypes In Me.lstPrefixJoining.DataSource
            types.Add(pt.propType)
        Next

        IO.File.WriteAllLines(dataPath.DatabasesPath & "PropertyTypes.dat", types.ToArray)
        Call LoadPropertyTypes()
    End Sub
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' Delete is ignored until txtPrefixJoining is enabled, which SelectionChanged does when a
        ' row is picked.
        If txtPrefixJoining.Enabled = False Then Exit Sub

        If Me.lstPrefixJoining.SelectedRows Is Nothing OrElse Me.lstPrefixJoining.SelectedRows.Count = 0 Then
            MsgBox("Please select an item to Delete.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        Select Case iPrefixDataBase


            ' Removing the grid row also removes it from the bound list, so the save writes the
            ' list without it; bLoading stops that removal from refilling the text boxes.
            Case ListsDatabases.iPropertyTypes_ListsDB
                bLoading = True
                Me.lstPrefixJoining.Rows.Remove(Me.lstPrefixJoining.SelectedRows(0))
                bLoading = False
                Call SavePropertyTypes()

            ' bLoading stays True through the reload and is reset only after the Select, so
            ' rebinding does not trigger the selection handler.
            Case ListsDatabases.iAddressBook_GroupsDB
                bLoading = True
                Dim cg As CALMENO.DAL.EDMX.CARDGROUP = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                If New CALMENO.BLL.CardGroupsBLL(dataPath.DatabasesPath, dbEngine).DeleteRecord(cg.CRDGRPID) Then
                    Call LoadAddressBookGroups()
                End If

            ' Each BLL delete is keyed from the selected row's bound object, and the list is
            ' reloaded only when DeleteRecord returns True.
            Case ListsDatabases.iMarketingReps_ListsDB
                Dim cg As CALMENO.DAL.EDMX.SALESPERSN = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                If New CALMENO.BLL.SalesPersnBLL(dataPath.DatabasesPath, dbEngine).DeleteRecord(cg.SALESNMBR) Then
                    Call LoadMarketingRep()
                End If
            Case ListsDatabases.iJoiningPhrases_ListsDB
                Dim cg As CALMENO.DAL.EDMX.JOINING = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                If New CALMENO.BLL.JoiningBLL(dataPath.DatabasesPath, dbEngine).DeleteRecord(cg.JOINING1) Then
                    Call LoadJoiningPhrases()
                End If

            Case ListsDatabases.iOperationsStaff_ListsDB
                Dim cg As CALMENO.DAL.EDMX.[OPERATOR] = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                If New CALMENO.BLL.OperatorBLL(dataPath.DatabasesPath, dbEngine).DeleteRecord(cg.OPERNUMBER) Then
                    Call LoadOperationstaff()
                End If


            Case ListsDatabases.iMannersTitle_ListsDB

        End Select
        bLoading = False

    End Sub
    ''' <summary>
    ''' Returns True when OK should update the selected row: not in new-item mode and at least one
    ''' row selected. False means a new entry is added.
    ''' </summary>
    Private Function Addnew() As Boolean
        If bNewItem = False AndAlso Me.lstPrefixJoining.SelectedRows IsNot Nothing AndAlso Me.lstPrefixJoining.SelectedRows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        UpdateData = True
        Dim ctr As Integer = 0

        Select Case iPrefixDataBase

            Case ListsDatabases.iPropertyTypes_ListsDB
                ' Blank or all-space text saves nothing.
                If String.IsNullOrEmpty(txtPrefixJoining.Text.Trim) Then
                    Exit Sub
                End If
                Dim ppt As List(Of properyTypes) = Me.lstPrefixJoining.DataSource
                ' Duplicate check ignores case; a match reloads the list from the file and clears
                ' the selection without saving.
                Dim itm As properyTypes = ppt.Where(Function(i) i.propType.ToUpper = txtPrefixJoining.Text.ToUpper).FirstOrDefault
                If itm IsNot Nothing AndAlso itm.propType.ToUpper = txtPrefixJoining.Text.ToUpper Then
                    Call LoadListBox()
                    Exit Sub
                End If

                bLoading = True
                ' An edit is done as remove then append, so an edited type moves to the end of the
                ' file.
                If Addnew() Then
                    Me.lstPrefixJoining.Rows.Remove(Me.lstPrefixJoining.SelectedRows(0))
                End If

                ppt = Me.lstPrefixJoining.DataSource
                Dim newid As Integer = 1
                If ppt IsNot Nothing AndAlso ppt.Count > 0 Then
                    ' New id is one above the highest, e.g. ids 0, 1, 2 give 3; SavePropertyTypes
                    ' then renumbers by line anyway.
                    newid = ppt.Max(Function(i) i.id) + 1
                End If
                ppt.Add(New properyTypes(newid, txtPrefixJoining.Text.Trim))
                bLoading = False
                Me.lstPrefixJoining.DataSource = ppt
                Call SavePropertyTypes()
                bNewItem = False


            ' Address book groups are saved through UpdateRecord with an id and the raw text.
            Case ListsDatabases.iAddressBook_GroupsDB


                If String.IsNullOrEmpty(txtPrefixJoining.Text.Trim) Then
                    Exit Sub
                End If
                Dim tGroup As String = txtPrefixJoining.Text

                ctr = 0
                Dim lstCardGroups As List(Of CALMENO.DAL.EDMX.CARDGROUP) = Me.lstPrefixJoining.DataSource
                ' A case-insensitive match selects the existing row and saves nothing; this
                ' includes renaming a group only by letter case, since its own name matches.
                If lstCardGroups.Where(Function(i) i.CRDGRPNAME.ToUpper = txtPrefixJoining.Text.ToUpper).Count > 0 Then
                    Me.lstPrefixJoining.ClearSelection()
                    Me.lstPrefixJoining.CurrentRow = Nothing
                    ' ctr is used as a grid row index, so this relies on grid rows being in the
                    ' same order as the bound list.
                    For Each itm In lstCardGroups
                        If itm.CRDGRPNAME.ToUpper = tGroup.ToUpper Then
                            Me.lstPrefixJoining.Rows(ctr).IsSelected = True
                            Exit For
                        End If
                        ctr = ctr + 1
                    Next
                    Exit Sub
                End If
                Dim lCtr As Integer = 0
                ' 0 is passed when no row is being edited, otherwise the selected group's
                ' CRDGRPID.
                If Not Addnew() Then
                    lCtr = 0
                Else
                    Dim cg As CALMENO.DAL.EDMX.CARDGROUP = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                    lCtr = cg.CRDGRPID
                End If

                Dim DBL As New CALMENO.BLL.CardGroupsBLL(dataPath.DatabasesPath, dbEngine)
                DBL.UpdateRecord(lCtr, txtPrefixJoining.Text)

                ' Reload under bLoading, then select the row whose name equals the saved text
                ' exactly, so the user sees the result.
                bLoading = True
                Call LoadAddressBookGroups()
                bLoading = False
                ctr = 0
                Me.lstPrefixJoining.ClearSelection()
                Me.lstPrefixJoining.CurrentRow = Nothing
                Me.lstPrefixJoining.ClearSelection()

                Dim lstCardGroups2 As List(Of CALMENO.DAL.EDMX.CARDGROUP) = Me.lstPrefixJoining.DataSource
                For Each itm In lstCardGroups2
                    If itm.CRDGRPNAME = tGroup Then
                        Me.lstPrefixJoining.Rows(ctr).IsSelected = True
                        Exit For
                    End If
                    ctr = ctr + 1
                Next

            ' Marketing reps follow the same duplicate check and reselect steps as groups, but
            ' save a SALESPERSN through AddUpdateRecord.
            Case ListsDatabases.iMarketingReps_ListsDB

                If String.IsNullOrEmpty(txtPrefixJoining.Text.Trim) Then
                    Exit Sub
                End If

                Dim tMarkRep As String = txtPrefixJoining.Text

                Dim lstsalesP As List(Of CALMENO.DAL.EDMX.SALESPERSN) = Me.lstPrefixJoining.DataSource
                If lstsalesP.Where(Function(i) i.SALESNAME.ToUpper = txtPrefixJoining.Text.ToUpper).Count > 0 Then
                    Me.lstPrefixJoining.ClearSelection()
                    Me.lstPrefixJoining.CurrentRow = Nothing

                    ctr = 0
                    For Each itm In lstsalesP
                        If itm.SALESNAME.ToUpper = tMarkRep.ToUpper Then
                            Me.lstPrefixJoining.Rows(ctr).IsSelected = True
                            Exit For
                        End If
                        ctr = ctr + 1
                    Next
                    Exit Sub
                End If
                Dim SPID As CALMENO.DAL.EDMX.SALESPERSN = New SALESPERSN
                ' SALESNMBR 0 is sent for a new rep; an edit copies the selected rep's number into
                ' a fresh SALESPERSN with the new name.
                If Not Addnew() Then

                    SPID.SALESNMBR = 0
                    SPID.SALESNAME = txtPrefixJoining.Text
                Else
                    Dim cg As CALMENO.DAL.EDMX.SALESPERSN = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                    SPID.SALESNMBR = cg.SALESNMBR
                    SPID.SALESNAME = txtPrefixJoining.Text
                End If

                Dim DBL As New CALMENO.BLL.SalesPersnBLL(dataPath.DatabasesPath, dbEngine)
                DBL.AddUpdateRecord(SPID)
                bLoading = True
                Call LoadMarketingRep()
                bLoading = False
                ctr = 0
                Dim lstsalesp2 As List(Of CALMENO.DAL.EDMX.SALESPERSN) = Me.lstPrefixJoining.DataSource

                Me.lstPrefixJoining.CurrentRow = Nothing
                Me.lstPrefixJoining.ClearSelection()
                For Each itm In lstsalesp2
                    If itm.SALESNAME = tMarkRep Then
                        Me.lstPrefixJoining.Rows(ctr).IsSelected = True
                        Exit For
                    End If
                    ctr = ctr + 1
                Next

            Case ListsDatabases.iJoiningPhrases_ListsDB


                If String.IsNullOrEmpty(txtPrefixJoining.Text.Trim) Then
                    Exit Sub
                End If

                ctr = 0
                Dim lstJoinP As List(Of CALMENO.DAL.EDMX.JOINING) = Me.lstPrefixJoining.DataSource
                ' Duplicate test compares the upper-cased, trimmed input against every stored
                ' phrase upper-cased.
                If lstJoinP.ConvertAll(Of String)(Function(i) i.JOINING1.ToUpper).Contains(txtPrefixJoining.Text.ToUpper.Trim) Then
                    Me.lstPrefixJoining.ClearSelection()
                    Me.lstPrefixJoining.CurrentRow = Nothing
                    Dim itm As CALMENO.DAL.EDMX.JOINING = lstJoinP.Where(Function(i) i.JOINING1.ToUpper = txtPrefixJoining.Text.ToUpper).FirstOrDefault
                    ctr = 0
                    For Each nitm In lstJoinP
                        If nitm.JOINING1.ToUpper = txtPrefixJoining.Text.ToUpper Then
                            Me.lstPrefixJoining.Rows(ctr).IsSelected = True
                            Exit For
                        End If
                        ctr = ctr + 1
                    Next

                    Exit Sub
                End If

                Dim jPhrase As CALMENO.DAL.EDMX.JOINING = New JOINING
                jPhrase.JOINING1 = txtPrefixJoining.Text.Trim
                bLoading = True
                Dim bResult As Boolean = False

                ' An edit changes the bound JOINING object itself before AddUpdateRecord, so its
                ' in-memory text is already new whether or not the save succeeds.
                If Addnew() Then
                    Dim cg As CALMENO.DAL.EDMX.JOINING = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                    cg.JOINING1 = txtPrefixJoining.Text
                    bResult = New CALMENO.BLL.JoiningBLL(dataPath.DatabasesPath, dbEngine).AddUpdateRecord(cg)
                Else
                    Dim cg As CALMENO.DAL.EDMX.JOINING = New JOINING
                    cg.JOINING1 = txtPrefixJoining.Text
                    bResult = New CALMENO.BLL.JoiningBLL(dataPath.DatabasesPath, dbEngine).AddUpdateRecord(cg)
                End If
                If bResult Then
                    ' Upper-cased copy so the reselect below finds the phrase regardless of stored
                    ' case.
                    Dim lcTemp As String = txtPrefixJoining.Text.ToUpper
                    ctr = 0
                    bLoading = True
                    Call LoadJoiningPhrases()
                    bLoading = False

                    Dim lstJoinP2 As List(Of CALMENO.DAL.EDMX.JOINING) = Me.lstPrefixJoining.DataSource
                    Me.lstPrefixJoining.CurrentRow = Nothing
                    Me.lstPrefixJoining.ClearSelection()
                    For Each itm In lstJoinP2
                        If itm.JOINING1.ToUpper = lcTemp Then
                            Me.lstPrefixJoining.Rows(ctr).IsSelected = True
                            Exit For
                        End If
                        ctr = ctr + 1
                    Next
                Else
                    ' Only this list reports a failed save to the user.
                    MsgBox("Error adding/Updating new Prefix. Please try again.", MsgBoxStyle.Critical, Me.Text)
                End If


                bNewItem = False

            Case ListsDatabases.iOperationsStaff_ListsDB

                ' Operations staff are validated on txtprefix, the name box in the extended panel.
                If String.IsNullOrEmpty(txtprefix.Text.Trim) Then
                    Exit Sub
                End If

                Dim tMarkRep As String = txtprefix.Text
                Dim lstsalesP As List(Of CALMENO.DAL.EDMX.[OPERATOR]) = Me.lstPrefixJoining.DataSource
                ' Unlike the other lists, the row being edited is excluded from the duplicate
                ' check by reference, so re-saving an operator with an unchanged name updates
                ' email and license.
                If lstsalesP.Where(Function(i) i.OPERNAME.ToUpper = txtprefix.Text.ToUpper AndAlso Not (Addnew() AndAlso i Is Me.lstPrefixJoining.SelectedRows(0).DataBoundItem)).Count > 0 Then
                    Me.lstPrefixJoining.ClearSelection()
                    Me.lstPrefixJoining.CurrentRow = Nothing
                    ctr = 0
                    For Each itm In lstsalesP
                        If itm.OPERNAME.ToUpper = tMarkRep.ToUpper Then
                            Me.lstPrefixJoining.Rows(ctr).IsSelected = True
                            Exit For
                        End If
                        ctr = ctr + 1
                    Next
                    Exit Sub
                End If
                Dim OprID As CALMENO.DAL.EDMX.[OPERATOR] = New [OPERATOR]
                ' A new OPERATOR gets OPERNUMBER 0; an edit reuses the selected bound object and
                ' overwrites its name, email and license in place.
                If Not Addnew() Then

                    OprID.OPERNUMBER = 0
                    OprID.OPERNAME = txtprefix.Text
                    OprID.OPEREMAIL = txtExtra.Text
                    OprID.OPERLIC = txtExtra1.Text
                Else
                    OprID = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                    OprID.OPERNAME = txtprefix.Text
                    OprID.OPEREMAIL = txtExtra.Text
                    OprID.OPERLIC = txtExtra1.Text
                End If

                Dim DBL As New CALMENO.BLL.OperatorBLL(dataPath.DatabasesPath, dbEngine)
                DBL.AddUpdateRecord(OprID)
                bLoading = True
                Call LoadOperationstaff()
                bLoading = False
                ctr = 0
                Dim lstOperators As List(Of CALMENO.DAL.EDMX.[OPERATOR]) = Me.lstPrefixJoining.DataSource
                Me.lstPrefixJoining.ClearSelection()
                Me.lstPrefixJoining.CurrentRow = Nothing
                For Each itm In lstOperators
                    ' Reselects the saved operator by case-insensitive name after the reload.
                    If itm.OPERNAME.ToString.ToUpper = tMarkRep.ToUpper Then
                        Me.lstPrefixJoining.Rows(ctr).IsSelected = True
                        Exit For
                    End If
                    ctr = ctr + 1
                Next

            Case ListsDatabases.iMannersTitle_ListsDB

        End Select


    End Sub

    ''' <summary>
    ''' Copies the picked row's fields into the edit boxes for the current list.
    ''' </summary>
    Private Sub lstPrefixJoining_SelectionChanged(sender As Object, e As EventArgs) Handles lstPrefixJoining.SelectionChanged
        If Me.lstPrefixJoining.SelectedRows Is Nothing OrElse Me.lstPrefixJoining.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        ' The empty-selection check comes first, so ClearSelection calls return here even when
        ' bLoading is False.
        If bLoading Then Exit Sub
        ' Picking a row leaves new-item mode, so the next OK updates this row.
        bNewItem = False
        Select Case iPrefixDataBase
            Case ListsDatabases.iOperationsStaff_ListsDB
                Dim cg As CALMENO.DAL.EDMX.[OPERATOR] = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                txtprefix.Text = cg.OPERNAME
                txtExtra.Text = cg.OPEREMAIL
                txtExtra1.Text = cg.OPERLIC
            Case ListsDatabases.iPropertyTypes_ListsDB
                Dim cg As properyTypes = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                txtPrefixJoining.Text = cg.propType

            Case ListsDatabases.iAddressBook_GroupsDB
                Dim cg As CALMENO.DAL.EDMX.CARDGROUP = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                txtPrefixJoining.Text = cg.CRDGRPNAME
            Case ListsDatabases.iMarketingReps_ListsDB
                Dim cg As CALMENO.DAL.EDMX.SALESPERSN = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                txtPrefixJoining.Text = cg.SALESNAME
            Case ListsDatabases.iJoiningPhrases_ListsDB
                Dim cg As CALMENO.DAL.EDMX.JOINING = Me.lstPrefixJoining.SelectedRows(0).DataBoundItem
                txtPrefixJoining.Text = cg.JOINING1

        End Select
        ' The flag is consumed by one selection; otherwise the main text box is enabled, which
        ' also unlocks cmdDelete.
        If bKeyDownClicked Then
            bKeyDownClicked = False
        Else
            With txtPrefixJoining
                .Enabled = True
                .Focus()
            End With
        End If

        Dim gridTableElement As GridTableElement = DirectCast(Me.lstPrefixJoining.CurrentView, GridTableElement)
        Dim row = Me.lstPrefixJoining.SelectedRows(0)
    End Sub

    ''' <summary>
    ''' ClearSelection fires SelectionChanged with no rows, which exits at its first check, so
    ''' bNewItem stays True for the next OK.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        bNewItem = True
        Me.lstPrefixJoining.ClearSelection()

        txtPrefixJoining.Text = String.Empty
        txtprefix.Text = String.Empty
        txtExtra1.Text = String.Empty
        txtExtra.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Handles both the menu item and the Close button.
    ''' </summary>
    Private Sub mnuFileExit_Click(sender As Object, e As EventArgs) Handles mnuFileExit.Click, cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancels the grid's own removal so the deletion goes through cmdDelete, which deletes the
    ''' stored record and reloads the list.
    ''' </summary>
    Private Sub lstPrefixJoining_UserDeletingRow(sender As Object, e As GridViewRowCancelEventArgs) Handles lstPrefixJoining.UserDeletingRow
        e.Cancel = True
        Call Me.cmdDelete_Click(Me.cmdDelete, New EventArgs)
    End Sub
End Class
