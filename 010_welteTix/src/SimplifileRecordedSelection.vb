' Lets the user match recorded documents from a list against six instrument slots and writes the
' matched recording data back: three slots on the lender record and three on the owner record of
' one file. On load the grid is bound to recordedInfo. Each dropdown shows the instrument name
' already stored for its slot, and is locked when that slot has a recording date. Opening any
' dropdown shows the one shared grid below it instead of a popup, and picking a row copies its
' docName into the dropdown held in currentDropdown. HandleEnableDisableItems then flags every row
' already named by a dropdown so it cannot be picked twice. Accept reloads both records, copies
' each row's data into the slot whose dropdown text equals its docName, saves both records and
' closes.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls

Public Class SimplifileRecordedSelection

    ''' <summary>
    ''' Rows shown in the grid. It must be filled before the form loads, because Load binds it as
    ''' the data source and later handlers cast each row's DataBoundItem back to this type.
    ''' </summary>
    Public recordedInfo As List(Of SimplifileRecordedInfo) = Nothing
    ''' <summary>
    ''' Passed to DbRoutines.InitializeCodebase and to both data-access objects, in Load and again
    ''' in Accept.
    ''' </summary>
    Public DataPath As String = String.Empty
    ''' <summary>
    ''' Key used to fetch the lender and owner records and later to update them.
    ''' </summary>
    Public FileNo As String = String.Empty
    ''' <summary>
    ''' Set True only by Cancel and False by Accept; the caller can read it after the form closes,
    ''' and FormClosing uses it to skip the save prompt.
    ''' </summary>
    Public Canceled As Boolean = False
    Public Partner As String = String.Empty
    ''' <summary>
    ''' True once Accept has run; keeps FormClosing from asking to save when Accept's own Close call
    ''' raises it.
    ''' </summary>
    Private accepted As Boolean = False
    ''' <summary>
    ''' The dropdown whose popup last opened the grid; grid picks are written into it and focus
    ''' returns to it when the grid hides. It is Nothing until a dropdown is first opened, so the
    ''' handlers check for that.
    ''' </summary>
    Private currentDropdown As RadDropDownList = Nothing

    ''' <summary>
    ''' Dropdowns 1 to 3 take INSTRNAME, INSTRNAME2 and INSTRNAME3 of the lender record, and 4 to 6
    ''' take the same fields of the owner record. A slot whose matching RECDATE field is set is
    ''' disabled, which also keeps it out of the unsaved-changes test in FormClosing.
    ''' </summary>
    Private Sub SimplifileRecordedSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The grid is bound once here; Accept and HandleEnableDisableItems walk its rows and read
        ' each DataBoundItem, so they work on this same list.
        RadGridView1.DataSource = recordedInfo

        ' Both data-access objects share one DbRoutines set up for DataPath.
        Dim dbrLender As New DbRoutines
        dbrLender.InitializeCodebase(DataPath)
        Dim tiLendersDAL As New TiLendersDAL(DataPath, dbrLender)
        Dim tlendRecord As ccLink.TILENDER = tiLendersDAL.GetRecord(FileNo)

        Dim tiOwnersDAL As New TiOwnersDAL(DataPath, dbrLender)
        Dim tOwnRecord As ccLink.TIOWNER = tiOwnersDAL.GetRecord(FileNo)

        RadDropDownList1.Text = tlendRecord.INSTRNAME
        If tlendRecord.RECDATE IsNot Nothing Then
            RadDropDownList1.Enabled = False
        End If

        RadDropDownList2.Text = tlendRecord.INSTRNAME2
        If tlendRecord.RECDATE2 IsNot Nothing Then
            RadDropDownList2.Enabled = False
        End If

        RadDropDownList3.Text = tlendRecord.INSTRNAME3
        If tlendRecord.RECDATE3 IsNot Nothing Then
            RadDropDownList3.Enabled = False
        End If

        RadDropDownList4.Text = tOwnRecord.INSTRNAME
        If tOwnRecord.RECDATE IsNot Nothing Then
            RadDropDownList4.Enabled = False
        End If

        RadDropDownList5.Text = tOwnRecord.INSTRNAME2
        If tOwnRecord.RECDATE2 IsNot Nothing Then
            RadDropDownList5.Enabled = False
        End If

        RadDropDownList6.Text = tOwnRecord.INSTRNAME3
        If tOwnRecord.RECDATE3 IsNot Nothing Then
            RadDropDownList6.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Marks the form canceled so the caller can see it and FormClosing skips its save prompt;
    ''' nothing is written.
    ''' </summary>
    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Canceled = True
        accepted = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads both records again rather than reusing the ones from Load, applies each grid row to
    ''' its slot, then saves. The flags are set before the loop so the Close at the end does not
    ''' raise the save prompt.
    ''' </summary>
    Private Sub uxAccept_Click(sender As Object, e As EventArgs) Handles uxAccept.Click

        Dim dbrLender As New DbRoutines
        dbrLender.InitializeCodebase(DataPath)
        Dim tiLendersDAL As New TiLendersDAL(DataPath, dbrLender)
        Dim tlendRecord As ccLink.TILENDER = tiLendersDAL.GetRecord(FileNo)

        Dim tiOwnersDAL As New TiOwnersDAL(DataPath, dbrLender)
        Dim tOwnRecord As ccLink.TIOWNER = tiOwnersDAL.GetRecord(FileNo)

        Canceled = False
        accepted = True

        Dim rowElement As GridViewRowInfo
        ' A row whose docName matches no dropdown is skipped. Select Case runs only the first
        ' matching Case, so if two dropdowns hold the same text, only the earlier slot is written.
        For Each rowElement In RadGridView1.Rows
            Dim selection As SimplifileRecordedInfo = TryCast(rowElement.DataBoundItem, SimplifileRecordedInfo)

            ' Each Case writes the same set of fields to a different slot: type, recording date
            ' and time, book and page.
            Select Case selection.docName
                Case RadDropDownList1.Text
                    ' A record that was not found leaves its three slots untouched, and it is not
                    ' saved below.
                    If tlendRecord IsNot Nothing Then
                        tlendRecord.INSTRNAME = selection.instramentType
                        If selection.recordedDate IsNot Nothing Then
                            tlendRecord.RECDATE = selection.recordedDate.Value
                            ' RECTIME keeps the time of day as an integer built from the HHmmss
                            ' text. 14:05:09 gives "140509" and so 140509, while 09:05:00 gives
                            ' "090500" and so 90500, losing the leading zero.
                            tlendRecord.RECTIME = CInt(selection.recordedDate.Value.ToString("HHmmss"))
                        End If
                        tlendRecord.BOOKNO = selection.bookNo
                        tlendRecord.PAGENO = selection.pageNo
                        ' When the row has neither book nor page, the instrument number goes into
                        ' BOOKNO in place of the empty book, and PAGENO stays empty.
                        If selection.bookNo = String.Empty AndAlso selection.pageNo = String.Empty Then
                            tlendRecord.BOOKNO = selection.instrumentNumber
                        End If
                    End If
                ' Slots 2 and 3 repeat the slot 1 steps on the fields ending in 2 and 3.
                Case RadDropDownList2.Text
                    If tlendRecord IsNot Nothing Then
                        tlendRecord.INSTRNAME2 = selection.instramentType
                        If selection.recordedDate IsNot Nothing Then
                            tlendRecord.RECDATE2 = selection.recordedDate.Value
                            tlendRecord.RECTIME2 = CInt(selection.recordedDate.Value.ToString("HHmmss"))
                        End If
                        tlendRecord.BOOKNO2 = selection.bookNo
                        tlendRecord.PAGENO2 = selection.pageNo
                        If selection.bookNo = String.Empty AndAlso selection.pageNo = String.Empty Then
                            tlendRecord.BOOKNO2 = selection.instrumentNumber
                        End If
                    End If
                Case RadDropDownList3.Text
                    If tlendRecord IsNot Nothing Then
                        tlendRecord.INSTRNAME3 = selection.instramentType
                        If selection.recordedDate IsNot Nothing Then
                            tlendRecord.RECDATE3 = selection.recordedDate.Value
                            tlendRecord.RECTIME3 = CInt(selection.recordedDate.Value.ToString("HHmmss"))
                        End If
                        tlendRecord.BOOKNO3 = selection.bookNo
                        tlendRecord.PAGENO3 = selection.pageNo
                        If selection.bookNo = String.Empty AndAlso selection.pageNo = String.Empty Then
                            tlendRecord.BOOKNO3 = selection.instrumentNumber
                        End If
                    End If
                ' Dropdowns 4 to 6 map to the owner record in the same way that 1 to 3 map to the
                ' lender record.
                Case RadDropDownList4.Text
                    If tOwnRecord IsNot Nothing Then
                        tOwnRecord.INSTRNAME = selection.instramentType
                        If selection.recordedDate IsNot Nothing Then
                            tOwnRecord.RECDATE = selection.recordedDate.Value
                            tOwnRecord.RECTIME = CInt(selection.recordedDate.Value.ToString("HHmmss"))
                        End If
                        tOwnRecord.BOOKNO = selection.bookNo
                        tOwnRecord.PAGENO = selection.pageNo
                        If selection.bookNo = String.Empty AndAlso selection.pageNo = String.Empty Then
                            tOwnRecord.BOOKNO = selection.instrumentNumber
                        End If
                    End If
                Case RadDropDownList5.Text
                    If tOwnRecord IsNot Nothing Then
                        tOwnRecord.INSTRNAME2 = selection.instramentType
                        If selection.recordedDate IsNot Nothing Then
                            tOwnRecord.RECDATE2 = selection.recordedDate.Value
                            tOwnRecord.RECTIME2 = CInt(selection.recordedDate.Value.ToString("HHmmss"))
                        End If
                        tOwnRecord.BOOKNO2 = selection.bookNo
                        tOwnRecord.PAGENO2 = selection.pageNo
                        If selection.bookNo = String.Empty AndAlso selection.pageNo = String.Empty Then
                            tOwnRecord.BOOKNO2 = selection.instrumentNumber
                        End If
                    End If
                Case RadDropDownList6.Text
                    If tOwnRecord IsNot Nothing Then
                        tOwnRecord.INSTRNAME3 = selection.instramentType
                        If selection.recordedDate IsNot Nothing Then
                            tOwnRecord.RECDATE3 = selection.recordedDate.Value
                            tOwnRecord.RECTIME3 = CInt(selection.recordedDate.Value.ToString("HHmmss"))
                        End If
                        tOwnRecord.BOOKNO3 = selection.bookNo
                        tOwnRecord.PAGENO3 = selection.pageNo
                        If selection.bookNo = String.Empty AndAlso selection.pageNo = String.Empty Then
                            tOwnRecord.BOOKNO3 = selection.instrumentNumber
                        End If
                    End If
            End Select
        Next
        ' Each record is saved only if it was found. A failed update shows a message, but the form
        ' still closes and accepted stays True.
        If tlendRecord IsNot Nothing Then
            If Not tiLendersDAL.UpdateRecord(tlendRecord, FileNo) Then
                MsgBox("Error updating Lender Recording date. Please contact TelteNex Support")
            End If
        End If
        If tOwnRecord IsNot Nothing Then
            If Not tiOwnersDAL.UpdateRecord(tOwnRecord, FileNo) Then
                MsgBox("Error updating Owner Recording date. Please contact TelteNex Support")
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancels the list's own popup and shows the shared grid instead, placed just under this
    ''' dropdown. The dropdown's location is relative to its group box, so the box's location is
    ''' added to reach form coordinates, and the dropdown's height puts the grid below the control.
    ''' </summary>
    Private Sub RadDropDownList1_PopupOpening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles RadDropDownList1.PopupOpening
        e.Cancel = True
        currentDropdown = RadDropDownList1
        RadGridView1.Location = New Point(RadGroupBox1.Location.X + currentDropdown.Location.X, RadGroupBox1.Location.Y + currentDropdown.Location.Y + currentDropdown.Size.Height)
        RadGridView1.Visible = True
        ' Focus moves to the grid first and the colors are set afterwards. This keeps the dropdown
        ' highlighted even if its LostFocus handler reset it to white when the grid took focus.
        RadGridView1.Focus()
        currentDropdown.BackColor = Color.DarkBlue
        currentDropdown.ForeColor = Color.White
    End Sub

    Private Sub RadDropDownList2_PopupOpening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles RadDropDownList2.PopupOpening
        e.Cancel = True
        currentDropdown = RadDropDownList2
        RadGridView1.Location = New Point(RadGroupBox1.Location.X + currentDropdown.Location.X, RadGroupBox1.Location.Y + currentDropdown.Location.Y + currentDropdown.Size.Height)
        RadGridView1.Visible = True
        RadGridView1.Focus()
        currentDropdown.BackColor = Color.DarkBlue
        currentDropdown.ForeColor = Color.White
    End Sub

    Private Sub RadDropDownList3_PopupOpening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles RadDropDownList3.PopupOpening
        e.Cancel = True
        currentDropdown = RadDropDownList3
        RadGridView1.Location = New Point(RadGroupBox1.Location.X + currentDropdown.Location.X, RadGroupBox1.Location.Y + currentDropdown.Location.Y + currentDropdown.Size.Height)
        RadGridView1.Visible = True
        RadGridView1.Focus()
        currentDropdown.BackColor = Color.DarkBlue
        currentDropdown.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' The owner dropdowns sit in RadGroupBox2, so their grid position is offset from that box
    ''' rather than the first one.
    ''' </summary>
    Private Sub RadDropDownList4_PopupOpening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles RadDropDownList4.PopupOpening
        e.Cancel = True
        currentDropdown = RadDropDownList4
        RadGridView1.Location = New Point(RadGroupBox2.Location.X + currentDropdown.Location.X, RadGroupBox2.Location.Y + currentDropdown.Location.Y + currentDropdown.Size.Height)
        RadGridView1.Visible = True
        RadGridView1.Focus()
        currentDropdown.BackColor = Color.DarkBlue
        currentDropdown.ForeColor = Color.White
    End Sub

    Private Sub RadDropDownList5_PopupOpening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles RadDropDownList5.PopupOpening
        e.Cancel = True
        currentDropdown = RadDropDownList5
        RadGridView1.Location = New Point(RadGroupBox2.Location.X + currentDropdown.Location.X, RadGroupBox2.Location.Y + currentDropdown.Location.Y + currentDropdown.Size.Height)
        RadGridView1.Visible = True
        RadGridView1.Focus()
        currentDropdown.BackColor = Color.DarkBlue
        currentDropdown.ForeColor = Color.White
    End Sub

    Private Sub RadDropDownList6_PopupOpening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles RadDropDownList6.PopupOpening
        e.Cancel = True
        currentDropdown = RadDropDownList6
        RadGridView1.Location = New Point(RadGroupBox2.Location.X + currentDropdown.Location.X, RadGroupBox2.Location.Y + currentDropdown.Location.Y + currentDropdown.Size.Height)
        RadGridView1.Visible = True
        RadGridView1.Focus()
        currentDropdown.BackColor = Color.DarkBlue
        currentDropdown.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Only a row whose selected value is "false" can be picked; a double click on a row already
    ''' named by a dropdown does nothing.
    ''' </summary>
    Private Sub RadGridView1_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView1.CellDoubleClick
        ' selected is compared as the text "false", matching the strings HandleEnableDisableItems
        ' writes.
        If e.Row.Cells("selected").Value = "false" Then
            RadGridView1.Visible = False
            RadGridView1.CurrentRow = Nothing

            If currentDropdown IsNot Nothing Then
                currentDropdown.Text = e.Row.Cells("docName").Value.ToString()
                currentDropdown.Focus()
            End If
            ' The flags are derived from the dropdown texts, so they must be recomputed after the
            ' text changes.
            HandleEnableDisableItems()
        End If
    End Sub

    ''' <summary>
    ''' Greys out every cell of a row already named by a dropdown, so used documents look
    ''' unavailable.
    ''' </summary>
    Private Sub RadGridView1_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles RadGridView1.CellFormatting

        If e.Row.Cells("selected").Value = "true" Then
            e.CellElement.Enabled = False
        Else
            e.CellElement.Enabled = True
        End If

        ' For command cells whose button shows an image, the button's fill and border are
        ' collapsed so only the image appears.
        If e.CellElement.GetType() Is GetType(GridCommandCellElement) Then
            Dim cell As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)

            If cell IsNot Nothing AndAlso DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every row's selected flag from the six dropdown texts: "true" when its docName
    ''' equals any dropdown's text, otherwise "false". For example, if dropdown 2 holds "Deed" and
    ''' no other dropdown names an existing row, only the row with docName "Deed" becomes "true".
    ''' Clearing a dropdown and calling this again frees its row.
    ''' </summary>
    Private Sub HandleEnableDisableItems()
        Dim rowElement As GridViewRowInfo
        For Each rowElement In RadGridView1.Rows

            Dim selection As SimplifileRecordedInfo = DirectCast(rowElement.DataBoundItem, SimplifileRecordedInfo)

            ' Reset first, so that a row freed by a cleared or changed dropdown goes back to
            ' "false".
            selection.selected = "false"

            Select Case selection.docName
                Case RadDropDownList1.Text
                    selection.selected = "true"
                Case RadDropDownList2.Text
                    selection.selected = "true"
                Case RadDropDownList3.Text
                    selection.selected = "true"
                Case RadDropDownList4.Text
                    selection.selected = "true"
                Case RadDropDownList5.Text
                    selection.selected = "true"
                Case RadDropDownList6.Text
                    selection.selected = "true"
            End Select
        Next

        ' The bound items change without the grid noticing, so this refresh makes CellFormatting
        ' run again and show the new enabled state.
        RadGridView1.TableElement.Update(GridUINotifyAction.DataChanged)
    End Sub

    ''' <summary>
    ''' Any focus loss closes the grid, so clicking elsewhere dismisses it; focus goes back to the
    ''' dropdown that opened it.
    ''' </summary>
    Private Sub RadGridView1_LostFocus(sender As Object, e As EventArgs) Handles RadGridView1.LostFocus
        RadGridView1.Visible = False
        RadGridView1.CurrentRow = Nothing
        If currentDropdown IsNot Nothing Then
            currentDropdown.Focus()
        End If

    End Sub

    Private Sub RadGridView1_ToolTipTextNeeded(sender As Object, e As ToolTipTextNeededEventArgs) Handles RadGridView1.ToolTipTextNeeded

    End Sub

    ''' <summary>
    ''' A click on the bare form hides the grid, closes any open list of the current dropdown and
    ''' returns focus to it.
    ''' </summary>
    Private Sub SimplifileRecordedSelection_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        RadGridView1.Visible = False
        RadGridView1.CurrentRow = Nothing
        If currentDropdown IsNot Nothing Then
            If currentDropdown.IsPopupVisible Then
                currentDropdown.CloseDropDown()
            End If
            currentDropdown.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles clicks on either group box in the same way as a click on the form.
    ''' </summary>
    Private Sub RadGroupBox1_Click(sender As Object, e As EventArgs) Handles RadGroupBox1.Click, RadGroupBox2.Click
        RadGridView1.Visible = False
        RadGridView1.CurrentRow = Nothing
        If currentDropdown IsNot Nothing Then
            If currentDropdown.IsPopupVisible Then
                currentDropdown.CloseDropDown()
            End If
            currentDropdown.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter picks the current row with the same rule and steps as a double click; Escape hides the
    ''' grid without changing any dropdown.
    ''' </summary>
    Private Sub RadGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RadGridView1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            If RadGridView1.CurrentRow IsNot Nothing AndAlso RadGridView1.CurrentRow.Cells("selected").Value = "false" Then
                ' docName is read before CurrentRow is cleared below, because the row can no
                ' longer be reached through CurrentRow after that.
                Dim docName As String = RadGridView1.CurrentRow.Cells("docName").Value.ToString()
                RadGridView1.Visible = False
                RadGridView1.CurrentRow = Nothing

                If currentDropdown IsNot Nothing Then
                    currentDropdown.Text = docName
                    currentDropdown.Focus()
                End If
                HandleEnableDisableItems()
            End If
        ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            RadGridView1.Visible = False
            RadGridView1.CurrentRow = Nothing
            If currentDropdown IsNot Nothing Then
                currentDropdown.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the user closes the window without Cancel or Accept, this asks to save if any enabled
    ''' dropdown has text, including text loaded from a record whose date is still empty. Yes runs
    ''' the Accept handler, which writes the records; No closes without writing. Closes for other
    ''' reasons skip the prompt.
    ''' </summary>
    Private Sub SimplifileRecordedSelection_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If Not Canceled AndAlso Not accepted Then
            If e.CloseReason = CloseReason.UserClosing Then
                Dim changed As Boolean = False
                ' Only enabled dropdowns count, since disabled ones hold names of slots that
                ' already have a recording date.
                If RadDropDownList1.Text <> String.Empty AndAlso RadDropDownList1.Enabled Then
                    changed = True
                ElseIf RadDropDownList2.Text <> String.Empty AndAlso RadDropDownList2.Enabled Then
                    changed = True
                ElseIf RadDropDownList3.Text <> String.Empty AndAlso RadDropDownList3.Enabled Then
                    changed = True
                ElseIf RadDropDownList4.Text <> String.Empty AndAlso RadDropDownList4.Enabled Then
                    changed = True
                ElseIf RadDropDownList5.Text <> String.Empty AndAlso RadDropDownList5.Enabled Then
                    changed = True
                ElseIf RadDropDownList6.Text <> String.Empty AndAlso RadDropDownList6.Enabled Then
                    changed = True
                End If
                If changed Then
                    If MessageBox.Show("Save Changes?", "Save", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                        uxAccept.PerformClick()
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Delete empties the dropdown that raised the key and recomputes the flags, freeing its
    ''' document row for another slot.
    ''' </summary>
    Private Sub RadDropDownList1_KeyUp(sender As Object, e As KeyEventArgs) Handles RadDropDownList1.KeyUp, RadDropDownList2.KeyUp, RadDropDownList3.KeyUp, RadDropDownList4.KeyUp, RadDropDownList5.KeyUp, RadDropDownList6.KeyUp
        If e.KeyCode = Keys.Delete Then
            Dim dropDown As RadDropDownList = TryCast(sender, RadDropDownList)
            If dropDown IsNot Nothing Then
                dropDown.Text = String.Empty
            End If
            HandleEnableDisableItems()
        End If

    End Sub

    ''' <summary>
    ''' Highlights the focused dropdown; the LostFocus handler below restores white on black.
    ''' </summary>
    Private Sub RadDropDownList1_GotFocus(sender As Object, e As EventArgs) Handles RadDropDownList1.GotFocus, RadDropDownList2.GotFocus, RadDropDownList3.GotFocus, RadDropDownList4.GotFocus, RadDropDownList5.GotFocus, RadDropDownList6.GotFocus
        Dim dropDown As RadDropDownList = TryCast(sender, RadDropDownList)
        If dropDown IsNot Nothing Then
            dropDown.BackColor = Color.DarkBlue
            dropDown.ForeColor = Color.White
        End If
    End Sub

    Private Sub RadDropDownList1_LostFocus(sender As Object, e As EventArgs) Handles RadDropDownList1.LostFocus, RadDropDownList2.LostFocus, RadDropDownList3.LostFocus, RadDropDownList4.LostFocus, RadDropDownList5.LostFocus, RadDropDownList6.LostFocus
        Dim dropDown As RadDropDownList = TryCast(sender, RadDropDownList)
        If dropDown IsNot Nothing Then
            dropDown.BackColor = Color.White
            dropDown.ForeColor = Color.Black
        End If
    End Sub

    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Gives the items in each dropdown's own list the dropdown's font.
    ''' </summary>
    Private Sub RadDropDownList1_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles RadDropDownList1.VisualListItemFormatting
        args.VisualItem.Font = RadDropDownList1.Font
    End Sub

    Private Sub RadDropDownList2_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles RadDropDownList2.VisualListItemFormatting
        args.VisualItem.Font = RadDropDownList2.Font
    End Sub

    Private Sub RadDropDownList3_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles RadDropDownList3.VisualListItemFormatting
        args.VisualItem.Font = RadDropDownList3.Font
    End Sub

    Private Sub RadDropDownList4_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles RadDropDownList4.VisualListItemFormatting
        args.VisualItem.Font = RadDropDownList4.Font
    End Sub

    Private Sub RadDropDownList5_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles RadDropDownList5.VisualListItemFormatting
        args.VisualItem.Font = RadDropDownList5.Font
    End Sub

    Private Sub RadDropDownList6_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles RadDropDownList6.VisualListItemFormatting
        args.VisualItem.Font = RadDropDownList6.Font
    End Sub
End Class
