' Manages the dashboard's critical-items and tracking grids and its file-number grid. The
' critical-items list is grouped, sorted and filtered from the shared criticalItemsAll collection
' according to dropdown choices. Edit and Finish command cells update a record, persist it through
' a DAL class, and copy the change into any open file tab for that file number. Double-clicking a
' file opens or reuses one tab per file. Each grid's auto-refresh timer is stopped around edits
' and started again afterward, and several actions wait until the background loaders are idle. On
' close, the form closes the database engines and saves its layout.
Imports System.ComponentModel
Imports ccData.ccData
Imports dalreZa
Imports ccTables
Imports welteTix.ccLink
Imports welteTix
Imports TRACKACT = welteTix.TRACKACT
Imports CRITITEM = welteTix.CRITITEM
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls

Partial Public Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Rebuilds grouping and sorting from scratch on every call, so earlier descriptors never pile
    ''' up. If nothing is selected in the sort dropdown, index 0 is forced first so that its Text
    ''' resolves to a real entry. Any text other than the two known choices leaves the grid with no
    ''' groups and no sorts.
    ''' </summary>
    Private Sub ApplyCriticalItemsGrouping()
        uxCriticalItemsGridView.GroupDescriptors.Clear()
        uxCriticalItemsGridView.SortDescriptors.Clear()
        uxCriticalItemsGridView.EnableSorting = True
        uxCriticalItemsGridView.EnableGrouping = True

        If uxCriticalItemsSortDropdown.SelectedIndex < 0 Then
            uxCriticalItemsSortDropdown.SelectedIndex = 0
        End If

        Select Case uxCriticalItemsSortDropdown.Text.ToUpper
            Case "ITEM NAME"
                ' "Item name" groups by TYPE, and rows inside each group are ordered by the
                ' critical date string and then by file number.
                Dim group1 As New GroupDescriptor(New SortDescriptor("TYPE", ListSortDirection.Ascending))

                uxCriticalItemsGridView.GroupDescriptors.Add(group1)
                uxCriticalItemsGridView.SortDescriptors.Add(New SortDescriptor("CRITDATESTRING", ListSortDirection.Ascending))
                uxCriticalItemsGridView.SortDescriptors.Add(New SortDescriptor("FILENO", ListSortDirection.Ascending))
            Case "CRITICAL DATE"
                ' "Critical date" reverses the roles: it groups by the critical date string and
                ' orders rows by TYPE and then by file number.
                Dim group1 As New GroupDescriptor(New SortDescriptor("CRITDATESTRING", ListSortDirection.Ascending))

                uxCriticalItemsGridView.GroupDescriptors.Add(group1)
                uxCriticalItemsGridView.SortDescriptors.Add(New SortDescriptor("TYPE", ListSortDirection.Ascending))
                uxCriticalItemsGridView.SortDescriptors.Add(New SortDescriptor("FILENO", ListSortDirection.Ascending))
            Case Else
        End Select

        ' Groups open already expanded, and column widths are recalculated because regrouping
        ' changes the visible content.
        uxCriticalItemsGridView.AutoExpandGroups = True
        ResizeGridColumns(uxCriticalItemsGridView)
    End Sub

    ''' <summary>
    ''' Chooses the grid's data source in two stages: first by status, then optionally by age in
    ''' days. If criticalItemsAll is Nothing, or the status is neither OPEN nor CRITICAL,
    ''' bdgFiltered stays Nothing and the grid is left with no data source.
    ''' </summary>
    Private Sub ApplyCriticalItemsFiltering()
        Dim bdgFiltered As BindingList(Of CRITITEM) = Nothing
        Dim bdgFilteredOnNumberOfDays As New BindingList(Of CRITITEM)

        If criticalItemsAll IsNot Nothing Then
            Select Case uxCriticalItemsStatusDropdown.Text.Trim.ToUpper
                Case "OPEN"
                    ' OPEN binds the shared list instance itself, not a copy, unless the day
                    ' filter below replaces it.
                    bdgFiltered = criticalItemsAll

                Case "CRITICAL"
                    ' CRITICAL builds a new list that holds only the items whose ISCRITICAL flag
                    ' is set.
                    bdgFiltered = New BindingList(Of CRITITEM)(criticalItemsAll.Where(Function(c) c.ISCRITICAL).ToList)

                Case Else
            End Select
        End If

        ' A value of -1 turns the day filter off, while any other value N keeps only items whose
        ' critical date falls within the last N days or later.
        Dim numberOfDaysInt As Integer = GetRequiredFilterDays()
        If numberOfDaysInt <> -1 AndAlso bdgFiltered IsNot Nothing Then
            For Each rowData In bdgFiltered
                If rowData IsNot Nothing Then
                    Dim openDueDate = rowData.CRITDATE
                    If openDueDate IsNot Nothing Then
                        Dim openDueDateValue = openDueDate.Value
                        ' The cutoff includes the current time of day. With N = 30 at 10:00, the
                        ' cutoff is 10:00 thirty days earlier, so an item dated midnight on that
                        ' same earlier day is dropped. Items with no CRITDATE are always dropped
                        ' while this filter is active.
                        Dim openFilteredOnNumberOfDays = openDueDateValue >= Now.AddDays(-numberOfDaysInt)
                        If openFilteredOnNumberOfDays Then bdgFilteredOnNumberOfDays.Add(rowData)
                    End If
                End If
            Next
            ' After day filtering, the grid is bound to a new list in every case, even when the
            ' status was OPEN.
            bdgFiltered = bdgFilteredOnNumberOfDays
        End If

        uxCriticalItemsGridView.DataSource = bdgFiltered
        ResizeGridColumns(uxCriticalItemsGridView)

        ' Makes the first child row current so the grid has a selection. The Count check keeps
        ' ChildRows.Item(0) from being reached when the list is empty.
        If bdgFiltered IsNot Nothing AndAlso bdgFiltered.Count > 0 Then
            uxCriticalItemsGridView.ChildRows.Item(0).IsCurrent = True
        End If
    End Sub

    ''' <summary>
    ''' Refilters only after the form has finished loading and while the critical-items loader is
    ''' idle. The timer is stopped during refiltering and then started again.
    ''' </summary>
    Private Sub uxCriticalItemsStatusDropDown_SelectedValueChanged(sender As Object, e As Telerik.WinControls.UI.Data.ValueChangedEventArgs) Handles uxCriticalItemsStatusDropdown.SelectedValueChanged
        If _isLoaded AndAlso CriticalItemsOpenThread.IsBusy = False Then
            uxCriticalItemsAllTimer.Stop()
            Call ApplyCriticalItemsFiltering()
            uxCriticalItemsAllTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Opens a tab for the double-clicked file, but only while both the tracking loader and the
    ''' critical-items loader are idle. Rows that are not bound to DashboardFiles are ignored.
    ''' </summary>
    Private Sub uxFileNumberGridView_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles uxFileNumberGridView.CellDoubleClick
        If TrackingOpenThread.IsBusy = False AndAlso CriticalItemsOpenThread.IsBusy = False Then
            Dim row = TryCast(e.Row.DataBoundItem, DashboardFiles)

            If row IsNot Nothing Then
                ' Tabs are matched by caption equal to the file number, so a file that is already
                ' open is just brought forward and is never loaded twice.
                For Each page In uxMainPageView.Pages
                    If page.Text = row.fileNO Then
                        uxMainPageView.SelectedPage = page
                        Return
                    End If
                Next

                ' Loads the master record for the file number through the data-link engine. If no
                ' record comes back, no tab is created.
                Dim fileRecord As CCMASTER = New CcMasterDAL(dataPaths.DatabasesPath, dbEngineDataLink).GetRecord(row.fileNO)

                If fileRecord IsNot Nothing Then
                    Dim panelUserControl As New FileNumberInfo(fileRecord, _clientId, _clientNo, dataPaths, _docsInCloud)

                    Dim fileNumberPage As New RadPageViewPage() With {
                        .Name = row.fileNO & "_Page",
                        .Text = row.fileNO,
                        .Font = uxMainPageView.Font
                    }
                    ' The page is added and selected before its content exists. SuspendUpdate and
                    ' ResumeUpdate surround the insertion of the user control so the layout is
                    ' redrawn once.
                    uxMainPageView.Pages.Add(fileNumberPage)
                    uxMainPageView.SelectedPage = fileNumberPage

                    uxMainPageView.SuspendUpdate()
                    panelUserControl.AutoScaleMode = Windows.Forms.AutoScaleMode.None
                    panelUserControl.Dock = DockStyle.Fill
                    panelUserControl.Name = row.fileNO & "_PanelControl"
                    fileNumberPage.Controls.Add(panelUserControl)

                    ' Gives the tab header a minimum width of 120 pixels.
                    fileNumberPage.Item.MinSize = New Size(120, 0)
                    uxMainPageView.ResumeUpdate()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Column 0 shows a status icon: a checkmark when IsCritical is False, and the importance icon
    ''' otherwise. Column 2 is shown as a date.
    ''' </summary>
    Private Sub uxFileNumberGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxFileNumberGridView.CellFormatting
        Select Case e.ColumnIndex
            Case 0
                If e.Row.Cells("IsCritical").Value = False Then
                    CType(e.CellElement, LightVisualElement).Image = My.Resources.checkmark
                    CType(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                    CType(e.CellElement, LightVisualElement).TextImageRelation = Windows.Forms.TextImageRelation.ImageBeforeText
                Else
                    CType(e.CellElement, LightVisualElement).Image = My.Resources.Importance16
                    CType(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                    CType(e.CellElement, LightVisualElement).TextImageRelation = Windows.Forms.TextImageRelation.ImageBeforeText
                End If

            Case 2
                If e.CellElement.Value IsNot Nothing _
                    AndAlso e.CellElement.Text <> String.Empty Then
                    Dim cellDate As Date = CType(e.CellElement.Value, Date)
                    ' A value at exactly midnight is shown as a date only. Any other time gets a
                    ' 12-hour clock, so 14:30 is shown as "02:30 PM".
                    If cellDate.TimeOfDay = TimeSpan.Zero Then
                        e.CellElement.Text = cellDate.ToString("MM/dd/yyyy")
                    Else
                        e.CellElement.Text = cellDate.ToString("MM/dd/yyyy hh:mm tt")
                    End If
                End If
                ' Cell elements are reused for different cells as the grid scrolls. Clearing the
                ' local image here stops column 0's icon from appearing in other columns.
                e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
            Case Else
                e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
        End Select

        ' The exact type check skips subclasses of GridCommandCellElement. For command buttons
        ' that carry an image, the fill and border are collapsed so that only the image shows.
        If e.CellElement.GetType() Is GetType(GridCommandCellElement) Then
            Dim commandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
            If commandCellElement IsNot Nothing Then
                If DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                    commandCellElement.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    commandCellElement.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edit opens the modal editor on the bound item and then reclassifies the row. A received date
    ''' means the item is done and its row is removed. Otherwise the critical flag is recomputed
    ''' from the critical date and the grid is regrouped.
    ''' </summary>
    Private Sub uxCriticalItemsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxCriticalItemsGridView.CommandCellClick
        If e.Column.Name = "Edit" Then
            uxCriticalItemsAllTimer.Stop()
            Using popUpEdit = New RequiredItemsEditForm
                popUpEdit.CritItem = TryCast(e.Row.DataBoundItem, CRITITEM)
                popUpEdit.ShowDialog()
            End Using
            e.Row.InvalidateRow()
            uxCriticalItemsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
            Dim criticalItem As CRITITEM = TryCast(e.Row.DataBoundItem, CRITITEM)
            If criticalItem.RECVDDATE.HasValue Then
                e.Row.Delete()
                e.Row.InvalidateRow()
                uxTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)
            ElseIf criticalItem.CRITDATE.HasValue Then
                Dim criticalDelta As TimeSpan = Now.Subtract(criticalItem.CRITDATE.Value)
                ' TimeSpan.Days truncates toward zero. A critical date 10 hours in the future
                ' gives a delta of -10 hours, so Days is 0 and the item becomes critical. In
                ' effect, anything due less than a full day ahead counts as critical.
                If criticalDelta.Days >= 0 Then
                    criticalItem.ISCRITICAL = True
                Else
                    criticalItem.ISCRITICAL = False
                End If
                e.Row.InvalidateRow()
                uxCriticalItemsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                ApplyCriticalItemsGrouping()
            End If
            uxCriticalItemsAllTimer.Start()
        ElseIf e.Column.Name = "Finish" Then
            ' Finish marks the item as received now, clears its critical flag, and saves it
            ' through the critical-items DAL keyed by file number before its row is removed.
            uxCriticalItemsAllTimer.Stop()
            Dim criticalItem As CRITITEM = TryCast(e.Row.DataBoundItem, CRITITEM)
            criticalItem.RECVDDATE = Now
            criticalItem.RECVDDATESTRING = criticalItem.RECVDDATE.Value.ToString("MM/dd/yyyy")
            criticalItem.ISCRITICAL = False
            Dim recvdCritDal As New CritItemsDAL(dataPaths.DatabasesPath, dbEngine1)
            recvdCritDal.UpdateRecord(criticalItem, criticalItem.FILENO)
            e.Row.Delete()
            e.Row.InvalidateRow()
            uxCriticalItemsGridView.TableElement.Update(GridUINotifyAction.DataChanged)

            ' Only the first tab whose caption matches the file number is searched. The matching
            ' item is found by RECORDID, and because SingleOrDefault throws on duplicates,
            ' RECORDID must be unique in that tab's list. Every field is copied over so the open
            ' tab shows the finished state without a reload.
            For Each page In uxMainPageView.Pages
                If page.Text = criticalItem.FILENO Then
                    Dim popUpEdit As FileNumberInfo = TryCast(page.Controls(0), FileNumberInfo)
                    Dim critItem = (From c As CRITITEM In popUpEdit.FileRequired Where c.RECORDID = criticalItem.RECORDID Select c).SingleOrDefault
                    If critItem IsNot Nothing Then
                        critItem.BOOKNO = criticalItem.BOOKNO
                        critItem.CONTACT = criticalItem.CONTACT
                        critItem.COVERAGE = criticalItem.COVERAGE
                        critItem.CRITDATE = criticalItem.CRITDATE
                        critItem.CRITDATESTRING = criticalItem.CRITDATESTRING
                        critItem.EXPMTGDATE = criticalItem.EXPMTGDATE
                        critItem.FILENO = criticalItem.FILENO
                        critItem.ID = criticalItem.ID
                        critItem.ISCRITICAL = criticalItem.ISCRITICAL
                        critItem.NAMEADDRX = criticalItem.NAMEADDRX
                        critItem.NOTES = criticalItem.NOTES
                        critItem.ORDERDATE = criticalItem.ORDERDATE
                        critItem.ORDERDATESTRING = criticalItem.ORDERDATESTRING
                        critItem.OrderID = criticalItem.OrderID
                        critItem.PAGENO = criticalItem.PAGENO
                        critItem.POLLOANNO = criticalItem.POLLOANNO
                        critItem.PREMIUM = criticalItem.PREMIUM
                        critItem.RECORDID = criticalItem.RECORDID
                        critItem.RECVDDATE = criticalItem.RECVDDATE
                        critItem.RECVDDATESTRING = criticalItem.RECVDDATESTRING
                        critItem.TOCODE = criticalItem.TOCODE
                        critItem.TYPE = criticalItem.TYPE
                        critItem.ZONE = criticalItem.ZONE
                        popUpEdit.uxFileRequiredItemsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                    End If
                    Exit For
                End If
            Next
            uxCriticalItemsAllTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Works like the critical-items handler, but for tracking activities. An end date removes the
    ''' row. Otherwise ISCRITICAL is recomputed from the due date with the same truncating Days
    ''' rule, and the tracking filter is applied again.
    ''' </summary>
    Private Sub uxTrackingGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTrackingGridView.CommandCellClick
        If e.Column.Name = "Edit" Then
            uxTrackingAllTimer.Stop()
            Using popUpEdit = New TrackingEditForm()
                popUpEdit.Activity = TryCast(e.Row.DataBoundItem, TRACKACT)
                popUpEdit.ShowDialog()
                e.Row.InvalidateRow()
                uxTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                Dim trackAct As TRACKACT = TryCast(e.Row.DataBoundItem, TRACKACT)
                If trackAct.TACTEDDATE.HasValue Then
                    e.Row.Delete()
                    e.Row.InvalidateRow()
                    uxTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                ElseIf trackAct.TACTNDDATE.HasValue Then
                    Dim criticalDelta As TimeSpan = Now.Subtract(trackAct.TACTNDDATE.Value)
                    If criticalDelta.Days >= 0 Then
                        trackAct.ISCRITICAL = True
                    Else
                        trackAct.ISCRITICAL = False
                    End If
                    e.Row.InvalidateRow()
                    uxTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                    ApplyTrackingFiltering()
                End If
            End Using

            uxTrackingAllTimer.Start()
        ElseIf e.Column.Name = "Finish" Then
            uxTrackingAllTimer.Stop()

            Dim activity As TRACKACT = TryCast(e.Row.DataBoundItem, TRACKACT)
            ' The end time is stored as the integer HHmmss, so 14:05:09 becomes 140509. Before 10
            ' AM the leading zero disappears, and 09:05:09 becomes 90509.
            activity.TACTEDDATE = Now
            activity.TACTEDTIME = CInt(activity.TACTEDDATE.Value.ToString("HHmmss"))
            ' The finished activity is saved through the tracking DAL keyed by its file number
            ' before its row leaves the grid.
            Dim trackActDal As New TrackActDAL(dataPaths.DatabasesPath, dbEngine)
            trackActDal.UpdateRecord(activity, activity.TACTFILENO)
            e.Row.Delete()
            e.Row.InvalidateRow()
            uxTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)

            ' If a tab is open for this file, the activity with the same RECORDID in that tab's
            ' tracking list receives every field, and that tab's grid is refreshed.
            For Each page In uxMainPageView.Pages
                If page.Text = activity.TACTFILENO Then
                    Dim popUpEdit As FileNumberInfo = TryCast(page.Controls(0), FileNumberInfo)
                    Dim trackItem = (From c As TRACKACT In popUpEdit.FileTracking Where c.RECORDID = activity.RECORDID Select c).SingleOrDefault
                    If trackItem IsNot Nothing Then
                        trackItem.ISCRITICAL = activity.ISCRITICAL
                        trackItem.RECORDID = activity.RECORDID
                        trackItem.TACTCODE = activity.TACTCODE
                        trackItem.TACTEDDATE = activity.TACTEDDATE
                        trackItem.TACTEDTIME = activity.TACTEDTIME
                        trackItem.TACTNDDATE = activity.TACTNDDATE
                        trackItem.TACTNDTIME = activity.TACTNDTIME
                        trackItem.TACTSTDATE = activity.TACTSTDATE
                        trackItem.TACTSTTIME = activity.TACTSTTIME
                        trackItem.TACTELAPSD = activity.TACTELAPSD
                        trackItem.TACTFILENO = activity.TACTFILENO
                        trackItem.TACTMANGER = activity.TACTMANGER
                        trackItem.TACTMANGNM = activity.TACTMANGNM
                        trackItem.TACTNAME = activity.TACTNAME
                        trackItem.TACTNOTES = activity.TACTNOTES
                        trackItem.TACTOPER = activity.TACTOPER
                        trackItem.TACTOPERNM = activity.TACTOPERNM
                        popUpEdit.uxFileTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                    End If
                    Exit For
                End If
            Next
            uxTrackingAllTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' The start and due date columns use the same rule as the file grid: date only at midnight,
    ''' otherwise a 12-hour time. Empty cells are left as they are.
    ''' </summary>
    Private Sub uxTrackingGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTrackingGridView.CellFormatting
        If (e.Column.Name = "TACTSTDATE" Or e.Column.Name = "TACTNDDATE") _
            AndAlso e.CellElement.Value IsNot Nothing _
                AndAlso e.CellElement.Text <> String.Empty Then
            Dim cellDate As Date = CType(e.CellElement.Value, Date)
            If cellDate.TimeOfDay = TimeSpan.Zero Then
                e.CellElement.Text = cellDate.ToString("MM/dd/yyyy")
            Else
                e.CellElement.Text = cellDate.ToString("MM/dd/yyyy hh:mm tt")
            End If
        End If

        ' This applies the same image-only styling for command buttons as the file-number grid.
        If e.CellElement.GetType() Is GetType(GridCommandCellElement) Then
            Dim commandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
            If commandCellElement IsNot Nothing Then
                If DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                    commandCellElement.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    commandCellElement.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing is cancelled while any of the three background loaders is still running, so the user
    ''' has to try again after they finish. Only then are the engines shut down and the layout
    ''' saved.
    ''' </summary>
    Private Sub MainForm1_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If TrackingOpenThread.IsBusy Then
            e.Cancel = True
            Exit Sub
        ElseIf CriticalItemsOpenThread.IsBusy Then
            e.Cancel = True
            Exit Sub
        ElseIf FilesOpenThread.IsBusy Then
            e.Cancel = True
            Exit Sub
        Else
            ' Each of the four engines is closed only if it exists and its Cb member is set.
            ' Closing all databases comes before FinishCodebase for each engine.
            If dbEngine IsNot Nothing Then
                If dbEngine.Cb <> Nothing Then
                    dbEngine.CloseDatabasesAll()
                    dbEngine.FinishCodebase()
                End If
            End If
            If dbEngine1 IsNot Nothing Then
                If dbEngine1.Cb <> Nothing Then
                    dbEngine1.CloseDatabasesAll()
                    dbEngine1.FinishCodebase()
                End If
            End If
            If dbEngine2 IsNot Nothing Then
                If dbEngine2.Cb <> Nothing Then
                    dbEngine2.CloseDatabasesAll()
                    dbEngine2.FinishCodebase()
                End If
            End If
            If dbEngineDataLink IsNot Nothing Then
                If dbEngineDataLink.Cb <> Nothing Then
                    dbEngineDataLink.CloseDatabasesAll()
                    dbEngineDataLink.FinishCodebase()
                End If
            End If
            ' In the Normal state, position and size are saved. In the Maximized state, only the
            ' state and position are saved, so the previously stored size is kept. In the
            ' Minimized state, none of the window values are changed.
            Select Case Me.WindowState
                Case FormWindowState.Normal
                    _dashboardOptions.WindowState = Me.WindowState
                    _dashboardOptions.Location = Me.Location
                    _dashboardOptions.Size = Me.Size
                Case FormWindowState.Maximized
                    _dashboardOptions.WindowState = Me.WindowState
                    _dashboardOptions.Location = Me.Location
                Case FormWindowState.Minimized
                Case Else
            End Select
            ' Saves the width of the first split panel and the widths of the first three
            ' file-number grid columns, read by position.
            _dashboardOptions.SplitWidth = uxMainSplitContainer.SplitPanels("SplitPanel1").SizeInfo.AbsoluteSize.Width
            _dashboardOptions.FileColWidth = uxFileNumberGridView.Columns(0).Width
            _dashboardOptions.TrackingColWidth = uxFileNumberGridView.Columns(1).Width
            _dashboardOptions.ClosingDateColWidth = uxFileNumberGridView.Columns(2).Width

            DashboardOptions.SaveSettings(_dashboardOptions)
        End If
    End Sub

    ''' <summary>
    ''' Opens the tracking editor with no activity, then refreshes the tracking grid. The tracking
    ''' timer stays paused while the dialog is open.
    ''' </summary>
    Private Sub uxAddTracking_Click(sender As Object, e As EventArgs) Handles uxAddTracking.Click
        uxTrackingAllTimer.Stop()

        Using popUpEdit = New TrackingEditForm()
            popUpEdit.Activity = Nothing
            popUpEdit.ShowDialog()
            uxTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)
        End Using

        uxTrackingAllTimer.Start()
    End Sub

End Class
