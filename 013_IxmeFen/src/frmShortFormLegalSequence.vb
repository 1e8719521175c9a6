' Lets the user arrange the parts of a short-form legal description into an output order and pick
' the "County"/"Parish" and "Book"/alternative recording wording. LoadLabels fetches the stored
' sequence through ShortFormLegalRoutines into the target list, and the add, remove, up and down
' buttons move or reorder items between the two lists. Every change refreshes the preview through
' GetOutput, which also shows OK only while the source list is empty. The menu handlers edit the
' shared legal record and rename the matching list item, and SaveValues copies the list order back
' into the record and persists it. bLoading mutes the menu handlers during programmatic changes,
' and bChanges drives the save prompt on closing.
Imports IxmeFen.Model
Imports Telerik.WinControls.UI

Public Class frmShortFormLegalSequence

    Inherits RadForm

    ''' <summary>
    ''' Set by list and caption edits, cleared by LoadLabels and SaveValues; FormClosing prompts
    ''' only while it is True.
    ''' </summary>
    Private bChanges As Boolean
    ''' <summary>
    ''' While True, the menu click handlers return early, so checkbox changes made in code do not
    ''' cascade into caption rewrites.
    ''' </summary>
    Private bLoading As Boolean
    ''' <summary>
    ''' nLeft and nTop are applied in Load as the window's X and Y position.
    ''' </summary>
    Public nLeft As Single
    Public nTop As Single

    ''' <summary>
    ''' Filled by LoadLabels, changed by the menu handlers and written back by SaveValues, so it
    ''' stays Nothing until LoadLabels runs.
    ''' </summary>
    Private legal As ShortFormLegal

    Private Sub frmShortFormLegalSequence_Load(eventSender As Object, eventArgs As EventArgs) Handles Me.Load

        ' Must run before the Select Case below, because legal is only assigned inside LoadLabels.
        Me.LoadLabels()
        Me.bLoading = True
        Select Case legal.sSFLglCountyParish
            Case "County"
                Me.mnuCaptionUseCounty.IsChecked = True
            Case "Parish"
                Me.mnuCaptionUseParish.IsChecked = True
        End Select
        ' The Tag keeps the designer caption so it can be restored whenever the choice goes back
        ' to "Book".
        mnuCaptionUseOtherBook.Tag = mnuCaptionUseOtherBook.Text
        Select Case legal.sSFLglBookDescription
            Case "Book"
                Me.mnuCaptionUseBook.IsChecked = True
            ' Any other description, for example "Volume", checks the alternative item and
            ' captions it "Use 'Volume'".
            Case Else
                With Me.mnuCaptionUseOtherBook
                    .IsChecked = True
                    .Text = "Use '" & legal.sSFLglBookDescription & "'"
                End With
        End Select
        Me.bLoading = False
        Me.Location = TelteNex_Public_Variables.windowPosition.windowLocation
        ' Only X and Y are specified, so this overrides the Location set just above while leaving
        ' the size untouched.
        Me.SetBounds(CInt(nLeft), CInt(nTop), 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)

    End Sub

    Private Sub frmShortFormLegalSequence_Shown(eventSender As Object, eventArgs As EventArgs) Handles Me.Shown

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub frmShortFormLegalSequence_FormClosing(eventSender As Object, eventArgs As FormClosingEventArgs) Handles Me.FormClosing

        ' OK is visible only when every part has been assigned. In that case Yes saves, No closes
        ' without saving and Cancel keeps the form open. Otherwise saving is impossible, so the
        ' user can only confirm discarding.
        If bChanges Then
            If Me.cmdOk.Visible Then
                Select Case MessageBox.Show("Save Changes?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        SaveValues()
                    Case DialogResult.Cancel
                        eventArgs.Cancel = True
                End Select
            Else
                If Telerik.WinControls.RadMessageBox.Show(Me, "Unassinged items left. Changes will not be saved. Are you sure you want to close? ", Me.Text, MessageBoxButtons.YesNo, Telerik.WinControls.RadMessageIcon.Question) <> DialogResult.Yes Then
                    eventArgs.Cancel = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Joins the target-list texts with ", " and then strips the trailing separator, so "Lot" and
    ''' "Block" give "Lot, Block, ", which becomes "Lot, Block". An empty list gives an empty
    ''' string. It also refreshes OK's visibility, so every preview update re-evaluates it.
    ''' </summary>
    Private Function GetOutput() As String

        Dim s As String = String.Empty

        For Each item As Telerik.WinControls.UI.ListViewDataItem In Me.rdToList.Items
            s &= item.Text & ", "
        Next

        s = s.Trim
        ' The empty check keeps Substring from receiving a start index of -1.
        If s <> String.Empty AndAlso s.Substring(s.Length - 1, 1) = "," Then
            s = s.Substring(0, s.Length - 1)
        End If

        SetEnableStateCmdOk()

        Return s

    End Function

    ''' <summary>
    ''' Both lists are cleared but only the target list is refilled, so after loading the source
    ''' list is empty and OK becomes visible.
    ''' </summary>
    Private Sub LoadLabels()

        bLoading = True
        rdToList.Items.Clear()
        rdFromList.Items.Clear()

        legal = ShortFormLegalRoutines.GetShortFormLegalComposeSequence()
        Dim item As Telerik.WinControls.UI.ListViewDataItem
        If legal.nSFLglParts > 0 Then
            ' Reads the first nSFLglParts entries of sSFLglParts in stored order.
            For i As Short = 0 To legal.nSFLglParts - 1
                item = New Telerik.WinControls.UI.ListViewDataItem()
                item.Text = legal.sSFLglParts(i).Trim()
                Me.rdToList.Items.Add(item)
            Next i
        End If

        Me.txtOutput.Text = GetOutput()
        bChanges = False
        bLoading = False

    End Sub

    Private Sub NotifyUserOfChange()
        If Not bLoading Then
            bChanges = True
        End If
    End Sub

    ''' <summary>
    ''' Overwrites sSFLglParts from index 0 in the current list order. nSFLglParts is not changed
    ''' here, and entries past the list's count keep their old values.
    ''' </summary>
    Private Sub SaveValues()
        Dim i As Short = 0
        For Each item As Telerik.WinControls.UI.ListViewDataItem In rdToList.Items
            legal.sSFLglParts(i) = item.Text
            i = i + 1
        Next
        ShortFormLegalRoutines.PutShortFormLegalComposeSequence(legal)
        bChanges = False
    End Sub

    Private Sub cmdCancel_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdDefaults_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdDefaults.Click

        ' Any error in the statements below is skipped and execution continues with the next one.
        On Error Resume Next

        ' Deletes the stored sequence, then reloads whatever GetShortFormLegalComposeSequence
        ' returns afterwards, which also resets bChanges.
        ShortFormLegalRoutines.Delete()
        LoadLabels()
        ' Raised while the menu checks are set in code, so the menu handlers do nothing during the
        ' resync.
        bLoading = True
        Select Case legal.sSFLglCountyParish
            Case "County"
                Me.mnuCaptionUseCounty.IsChecked = True
                Me.mnuCaptionUseParish.IsChecked = False
            Case "Parish"
                Me.mnuCaptionUseParish.IsChecked = True
                Me.mnuCaptionUseCounty.IsChecked = False
        End Select
        Select Case legal.sSFLglBookDescription
            Case "Book"
                Me.mnuCaptionUseBook.IsChecked = True
                With Me.mnuCaptionUseOtherBook
                    .IsChecked = False
                    .Text = .Tag
                End With
            Case Else
                Me.mnuCaptionUseOtherBook.IsChecked = True
                Me.mnuCaptionUseBook.IsChecked = False
        End Select
        Me.bLoading = False

    End Sub

    Private Sub cmdOk_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdOk.Click

        SaveValues()
        Me.Close()

    End Sub

    Private Sub SetEnableStateCmdOk()
        ' OK is shown only when nothing is left unassigned in the source list.
        If rdFromList.Items Is Nothing OrElse rdFromList.Items.Count = 0 Then
            cmdOk.Visible = True
        Else
            cmdOk.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Acts only when Book becomes checked. It unchecks the alternative item under bLoading so that
    ''' handler stays idle, restores its caption, then renames the list item holding the old
    ''' description.
    ''' </summary>
    Sub mnuCaptionUseBook_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuCaptionUseBook.Click

        If bLoading = False Then
            If Me.mnuCaptionUseBook.IsChecked Then
                bLoading = True
                With mnuCaptionUseOtherBook
                    .IsChecked = False
                    .Text = mnuCaptionUseOtherBook.Tag
                End With
                bLoading = False
                Dim sOldCaption As String
                sOldCaption = legal.sSFLglBookDescription
                legal.sSFLglBookDescription = "Book"
                UpdateBookOtherCaption(sOldCaption)
            End If
        End If

    End Sub

    ''' <summary>
    ''' When checked, the user is prompted for a description. An empty result reverts to "Book",
    ''' otherwise the trimmed text is used. Unchecking also reverts to "Book". The old description
    ''' is then replaced in the list.
    ''' </summary>
    Sub mnuCaptionUseOtherBook_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuCaptionUseOtherBook.Click

        If bLoading = False Then

            Dim s As String, sOldCaption As String

            With mnuCaptionUseOtherBook
                sOldCaption = legal.sSFLglBookDescription
                Select Case .IsChecked
                    Case True
                        s = RadInputBox.Show("Change " & legal.sSFLglBookDescription & " to:", "Use Alternative Recording Description", legal.sSFLglBookDescription)
                        ' VB string comparison treats an empty string as equal to vbNullString, so
                        ' both an empty entry and a cancelled box take this branch.
                        If s = vbNullString Then
                            .IsChecked = False
                            .Text = mnuCaptionUseOtherBook.Tag
                            Me.mnuCaptionUseBook.IsChecked = True
                            legal.sSFLglBookDescription = "Book"
                        Else
                            legal.sSFLglBookDescription = Trim(s)
                            Me.mnuCaptionUseBook.IsChecked = False
                            .Text = "Use '" & legal.sSFLglBookDescription & "'"
                        End If
                    Case False
                        Me.mnuCaptionUseBook.IsChecked = True
                        .Text = mnuCaptionUseOtherBook.Tag
                        legal.sSFLglBookDescription = "Book"
                End Select
            End With
            UpdateBookOtherCaption(sOldCaption)

        End If

    End Sub

    ''' <summary>
    ''' Case-insensitive substring match; only the first item containing the old description is
    ''' replaced, and its whole text becomes the new description. For example, item "BOOK" with old
    ''' "Book" becomes "Volume".
    ''' </summary>
    Private Sub UpdateBookOtherCaption(ByRef sOldCaption As String)

        For Each item As Telerik.WinControls.UI.ListViewDataItem In rdToList.Items
            If item.Text.ToLower.Contains(sOldCaption.ToLower) Then
                item.Text = legal.sSFLglBookDescription
                bChanges = True
                Exit For
            End If
        Next
        txtOutput.Text = GetOutput()

    End Sub

    Public Sub mnuFileExit_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Mirrors the Parish handler: it acts only on checking, and clears the other option under
    ''' bLoading so its handler stays idle.
    ''' </summary>
    Sub mnuCaptionUseCounty_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuCaptionUseCounty.Click
        If bLoading = False Then
            If Me.mnuCaptionUseCounty.IsChecked Then
                bLoading = True
                Me.mnuCaptionUseParish.IsChecked = False
                bLoading = False
                legal.sSFLglCountyParish = "County"
                UpdateCountyParishCaption()
            End If
        End If
    End Sub

    Sub mnuCaptionUseParish_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuCaptionUseParish.Click
        If bLoading = False Then
            If Me.mnuCaptionUseParish.IsChecked Then
                bLoading = True
                Me.mnuCaptionUseCounty.IsChecked = False
                bLoading = False
                legal.sSFLglCountyParish = "Parish"
                UpdateCountyParishCaption()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the first item containing ", State" with, for example, "Parish, State". Items
    ''' without that text are left alone.
    ''' </summary>
    Private Sub UpdateCountyParishCaption()
        For Each item As Telerik.WinControls.UI.ListViewDataItem In rdToList.Items
            If item.Text.Contains(", State") Then
                item.Text = legal.sSFLglCountyParish & ", State"
                bChanges = True
                Exit For
            End If
        Next
        txtOutput.Text = GetOutput()

    End Sub

    ''' <summary>
    ''' The selection is copied to a list first because the originals are removed afterwards. Copies
    ''' are appended to the end of the target list.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If rdFromList.SelectedItems IsNot Nothing Then
            Dim selectedItems As List(Of ListViewDataItem) = rdFromList.SelectedItems.ToList()
            For Each item As ListViewDataItem In selectedItems
                Dim newItm = New ListViewDataItem
                newItm.Text = item.Text
                newItm.Value = item.Value
                rdToList.Items.Add(newItm)
            Next
            For Each item In selectedItems
                rdFromList.Items.Remove(item)
            Next
            txtOutput.Text = GetOutput()
            bChanges = True
        End If
    End Sub

    ''' <summary>
    ''' The reverse of btnAdd: removed items are recreated and appended to the end of the source
    ''' list, which hides OK again.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If rdToList.SelectedItems IsNot Nothing Then
            Dim selectedItems As List(Of ListViewDataItem) = rdToList.SelectedItems.ToList()
            For Each item In selectedItems
                rdToList.Items.Remove(item)
            Next
            For Each item In selectedItems
                Dim newItm = New ListViewDataItem
                newItm.Text = item.Text
                newItm.Value = item.Value
                rdFromList.Items.Add(newItm)
            Next
            txtOutput.Text = GetOutput()
            bChanges = True
        End If
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        If rdToList.SelectedItems IsNot Nothing Then
            Dim selectedItems As List(Of ListViewDataItem) = rdToList.SelectedItems.ToList()
            ' Sorted top-first, so each item moves into a slot already vacated. Skipping items
            ' whose upper neighbour is selected keeps a block at the top in place. Selections at 0
            ' and 1 stay put, while selections at 2 and 4 move to 1 and 3.
            selectedItems.Sort(Function(a, b) rdToList.Items.IndexOf(a).CompareTo(rdToList.Items.IndexOf(b)))
            For Each item In selectedItems
                Dim i = rdToList.Items.IndexOf(item) - 1
                If i >= 0 AndAlso Not selectedItems.Contains(rdToList.Items(i)) Then
                    rdToList.Items.RemoveAt(rdToList.Items.IndexOf(item))
                    rdToList.Items.Insert(i, item)
                End If
            Next
            txtOutput.Text = GetOutput()
            ' Flagged as changed even if no item could move.
            bChanges = True
        End If
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        If rdToList.SelectedItems IsNot Nothing Then
            Dim selectedItems As List(Of ListViewDataItem) = rdToList.SelectedItems.ToList()
            ' Sorted bottom-first, mirroring btnUp, so a selected block at the end does not move
            ' and separated items each shift down one.
            selectedItems.Sort(Function(a, b) rdToList.Items.IndexOf(b).CompareTo(rdToList.Items.IndexOf(a)))
            For Each item In selectedItems
                Dim i = rdToList.Items.IndexOf(item) + 1
                If i < rdToList.Items.Count AndAlso Not selectedItems.Contains(rdToList.Items(i)) Then
                    rdToList.Items.RemoveAt(rdToList.Items.IndexOf(item))
                    rdToList.Items.Insert(i, item)
                End If
            Next
            txtOutput.Text = GetOutput()
            bChanges = True
        End If
    End Sub
End Class
