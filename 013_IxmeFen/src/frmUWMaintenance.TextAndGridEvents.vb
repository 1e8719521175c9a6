' Handles user edits on the underwriter maintenance form: remittance option buttons, tab changes,
' text boxes and the endorsement grid. Most handlers only call NotifyUserChanged, but the code,
' name and area boxes also call CheckNewUWAlreadyUsed while cmdOKAdd is visible, which serves as
' the add-mode flag. Leaving the code box loads the matching record into entItemUWCode and refills
' the form through FillInFields. Leaving the commitment number box refreshes the remittance rates
' held in FileInfo.Instance and warns if the number is already used. The endorsement grid loads
' its document list when editing begins and copies the chosen document's class, name and suffix
' into neighbouring columns.
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX

Partial Friend Class frmUWMaintenance
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub optRemitCalcOptions_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles _optRemitCalcOptions_2.CheckStateChanged, _optRemitCalcOptions_1.CheckStateChanged, _optRemitCalcOptions_0.CheckStateChanged
        ' Acts only on the button being checked, so the button that loses its check does not rerun
        ' the logic. Checked is read through late binding on an Object sender.
        If eventSender.Checked Then

            ' The button's Tag selects the option and must convert to a Short, for example 0, 1 or
            ' 2.
            Dim Index As Short = CType(eventSender, Telerik.WinControls.UI.RadRadioButton).Tag
            NotifyUserChanged()

            ' Both premium remittance boxes are locked and greyed first, so any option other than
            ' 1 or 2 ends with them locked; options 1 and 2 unlock them below.
            txtPremRemit.Enabled = False
            txtPremRemit.BackColor = System.Drawing.Color.LightGray


            txtOwnerPremRemit.Enabled = False
            txtOwnerPremRemit.BackColor = System.Drawing.Color.LightGray

            Select Case Index
                Case 0
                    'Do nothing
                Case 1, 2
                    txtPremRemit.Enabled = True
                    txtPremRemit.BackColor = System.Drawing.Color.White
                    txtOwnerPremRemit.Enabled = True
                    txtOwnerPremRemit.BackColor = System.Drawing.Color.White
            End Select
        End If
    End Sub
    Private Sub ssTab_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles ssTab.SelectedPageChanged
        Static iLastSelected As Short = ssTab.SelectedPage.TabIndex

        Dim Index As Short

        ' With Resume Next, a Focus call that fails is skipped. The bLoading guard stops focus
        ' changes while the form is being filled.
        On Error Resume Next
        If bLoading Then Exit Sub

        Index = ssTab.SelectedPage.TabIndex
        ' Switches on the selected page's TabIndex property. On page 0, focus goes to the first
        ' enabled control in the order premium, owner premium, endorsement remittance, import
        ' button.
        Select Case Index
            Case 0
                If txtPremRemit.Enabled Then
                    txtPremRemit.Focus()
                ElseIf txtOwnerPremRemit.Enabled Then
                    txtOwnerPremRemit.Focus()
                ElseIf txtEndRemit.Enabled Then
                    txtEndRemit.Focus()
                ElseIf cmdImportRates.Enabled Then
                    cmdImportRates.Focus()
                End If
            Case 1
                EndorseGrid.Focus()
            Case 2
                chkCommitmentAutoNumbering.Focus()
        End Select

        iLastSelected = ssTab.SelectedPage.TabIndex

    End Sub
    Private Sub txtAddArea_Change(eventSender As Object, eventArgs As EventArgs) Handles txtAddArea.TextChanged
        NotifyUserChanged()
        ' Duplicate checking runs only in add mode, that is, while cmdOKAdd is shown.
        If Me.cmdOKAdd.Visible Then
            CheckNewUWAlreadyUsed()
        End If
    End Sub
    Private Sub txtEMailAddr_Change(eventSender As Object, eventArgs As EventArgs) Handles txtEmailAddr.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub txtEnd_Change(eventSender As Object, eventArgs As EventArgs) Handles txtEndEach3.TextChanged, txtEndEach2.TextChanged, txtEndPercent.TextChanged, txtEndRemit.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub txtLoanPolicyFromNos0_ValueChanged(sender As Object, e As EventArgs) Handles txtNextLoanPolicyNumber.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub txtLoanPolicyFromNos0_Enter(sender As Object, e As EventArgs) Handles txtNextLoanPolicyNumber.Enter
        ' Sets a form-level flag when the next loan policy box gains focus; this handler never
        ' resets it.
        bApexControlArrayFocus = True
    End Sub
    Private Sub txtNextCommitmentNumber_Leave(eventSender As Object, eventArgs As EventArgs) Handles txtNextCommitmentNumber.Leave
        Dim sCommitNumber As String
        Dim sMsg As String
        Dim sFileNo As String

        On Error Resume Next
        ' A blank or whitespace-only number turns auto-numbering off and skips both the rate
        ' lookup and the in-use check.
        sCommitNumber = Trim(txtNextCommitmentNumber.Text)

        If sCommitNumber = String.Empty Then
            chkCommitmentAutoNumbering.CheckState = CheckState.Unchecked
            Exit Sub
        End If

        sMsg = String.Empty
        sFileNo = ""

        ' Rates are reloaded for the current underwriter code and state before the in-use check,
        ' so they refresh even when the number turns out to be taken. Resume Next means a failing
        ' call here is silently skipped.
        FileInfo.Instance.UWRemittanceRates = UWCodes.GetUWRemittanceRates(entItemUWCode.MUWCODE, entItemUWCode.UWSTATE, sCommitNumber)

        ' The warning quotes sFileNo as the call leaves it, giving the file that already holds
        ' this commitment number for the same underwriter code and state.
        If New TICommitsBLL(dataPath.DatabasesPath, dbEngine).UWCommitmentNumberUsed(FileInfo.Instance.CurrentFileNo, entItemUWCode.MUWCODE, entItemUWCode.UWSTATE, sCommitNumber, sFileNo) Then
            sMsg = sCommitNumber & " has been used by file number " & sFileNo
            MsgBox(sMsg, MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub
    Private Sub txtOwnerPremRemit_Change(eventSender As Object, eventArgs As EventArgs) Handles txtSIAmount.TextChanged, txtOwnerPremRemit.TextChanged, txtPremRemit.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub txtUWAddr1_Change(eventSender As Object, eventArgs As EventArgs) Handles txtUWAddr1.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub txtUWAddr2_Change(eventSender As Object, eventArgs As EventArgs) Handles txtUWAddr2.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub txtUWAgentNumber_Change(eventSender As Object, eventArgs As EventArgs) Handles txtUWAgentNumber.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub txtUWCity_Change(eventSender As Object, eventArgs As EventArgs) Handles txtUWCity.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub txtUWCode_Change(eventSender As Object, eventArgs As EventArgs) Handles txtUWCode.TextChanged
        ' An empty code disables every action that needs a code: delete, the delete menu item,
        ' OK/add and rate import.
        If txtUWCode.Text = String.Empty Then
            cmdDelete.Enabled = False
            mnuFileDeleteUnderwriter.Enabled = False
            cmdOKAdd.Enabled = False
            cmdImportRates.Enabled = False
            Exit Sub
        End If
        ' In add mode, availability decides the buttons. Otherwise an existing record is being
        ' edited: OK is enabled, and each Not(cmdOKAdd.Visible) evaluates to True in this branch.
        If cmdOKAdd.Visible Then
            CheckNewUWAlreadyUsed()
        Else
            cmdOKAdd.Enabled = True
            cmdDelete.Enabled = Not (cmdOKAdd.Visible)
            mnuFileDeleteUnderwriter.Enabled = Not (cmdOKAdd.Visible)
            cmdImportRates.Enabled = Not (cmdOKAdd.Visible)
        End If
    End Sub
    Private Sub txtUWCode_KeyPressEvent(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtUWCode.KeyPress
        ' Caps the code at 8 characters. At the limit, any key except backspace (ChrW(8)) becomes
        ' ChrW(0), which discards it. Below the limit, the typed character is upper-cased.
        If Len(txtUWCode.Text) >= 8 Then
            If eventArgs.KeyChar <> ChrW(8) Then
                eventArgs.KeyChar = ChrW(0)
            End If
        Else
            eventArgs.KeyChar = CChar(eventArgs.KeyChar.ToString.ToUpper())
        End If
    End Sub
    Private Sub txtUWCode_Leave(eventSender As Object, eventArgs As EventArgs) Handles txtUWCode.Leave
        Dim entitiesUWCode As List(Of CALMENO.DAL.EDMX.Models.UWCodes)

        On Error Resume Next


        ' Only the first matching record is used. If the list is Nothing or empty, the form is
        ' left as it was.
        entitiesUWCode = New UWCodesBLL(dataPath.UnderwriterPath, dbEngine).GetRecordByCode(txtUWCode.Text)

        If entitiesUWCode IsNot Nothing AndAlso entitiesUWCode.Count > 0 Then
            entItemUWCode = entitiesUWCode(0)
            ' The stored use and area fields are blanked before FillInFields copies the record
            ' onto the form.
            entItemUWCode.UWSTUSE = String.Empty
            entItemUWCode.UWAREA = String.Empty
            FillInFields()

        End If

    End Sub
    Private Sub txtUWDocsPath_Change(eventSender As Object, eventArgs As EventArgs) Handles txtUWDocsPath.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub txtUWFax_Change(eventSender As Object, eventArgs As EventArgs) Handles txtUWFax.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub txtUWName_Change(eventSender As Object, eventArgs As EventArgs) Handles txtUWName.TextChanged
        NotifyUserChanged()
        If cmdOKAdd.Visible Then
            CheckNewUWAlreadyUsed()
        End If
    End Sub
    Private Sub txtUWPhone1_Change(eventSender As Object, eventArgs As EventArgs) Handles txtUWPhone2.TextChanged, txtUWPhone1.TextChanged, txtUWZIP.TextChanged
        NotifyUserChanged()
    End Sub
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles cmdBrowseDocsPath.Click
        ' The path changes only when the dialog returns OK. Cancel keeps the current text.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txtUWDocsPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    Private Sub EndorseGrid_CellBeginEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles EndorseGrid.CellBeginEdit
        ' Column 11 must be a combo column or the DirectCast throws. The document list is reloaded
        ' each time editing begins, and DOCNAME serves as both the displayed text and the stored
        ' value.
        If e.ColumnIndex = 11 Then
            Dim comboColumn As Telerik.WinControls.UI.GridViewComboBoxColumn = DirectCast(e.Column, Telerik.WinControls.UI.GridViewComboBoxColumn)
            LoadEndorsementDocuments()
            comboColumn.DataSource = endorseDocuments
            comboColumn.DisplayMember = "DOCNAME"
            comboColumn.ValueMember = "DOCNAME"
        End If
    End Sub
    Private Sub EndorseGrid_UserAddingRow(sender As Object, e As Telerik.WinControls.UI.GridViewRowCancelEventArgs) Handles EndorseGrid.UserAddingRow

    End Sub
    Private Sub EndorseGrid_CellValueChanged(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles EndorseGrid.CellValueChanged
        Dim endorseDoc As DOCTYPE
        NotifyUserChanged()

        Select Case e.ColumnIndex
            Case 0
                ' Column 0 values are trimmed of surrounding spaces. A Nothing value would fail on
                ' ToString.
                e.Row.Cells(0).Value = e.Row.Cells(0).Value.ToString().Trim()
            Case 11
                ' When a name is chosen, the matching document's class, name and suffix are
                ' written to columns 13, 12 and 14. When no name is chosen, those columns are
                ' cleared instead.
                If endorseDocuments Is Nothing = False AndAlso e.Row.Cells(11).Value <> "" Then
                    endorseDoc = endorseDocuments.Where(Function(i) i.DOCNAME = e.Row.Cells(11).Value).FirstOrDefault
                    If endorseDoc Is Nothing = False Then
                        e.Row.Cells(13).Value = endorseDoc.DOCCLASS
                        e.Row.Cells(12).Value = endorseDoc.DOCNAME
                        e.Row.Cells(14).Value = endorseDoc.DOCSUFFIX
                    End If

                    ' The path is DocumentsPath, then the name, then the suffix; for example, name
                    ' "END1" and suffix ".DOC" checks DocumentsPath & "END1.DOC". If the name
                    ' matched no document, the suffix cell keeps its earlier value for this check.
                    If IO.File.Exists(dataPath.DocumentsPath & e.Row.Cells(11).Value & e.Row.Cells(14).Value) = True Then
                        e.Row.Cells(15).Value = ""
                    Else
                        ' A missing file is flagged with a red "X" in column 15. A found file
                        ' clears the flag.
                        e.Row.Cells(15).Value = "X"
                        e.Row.Cells(15).Style.ForeColor = Color.Red
                    End If
                Else
                    e.Row.Cells(13).Value = String.Empty
                    e.Row.Cells(12).Value = String.Empty
                    e.Row.Cells(14).Value = String.Empty
                End If
            ' Editing column 1 sets column 10 to 0 and unlocks column 2. Editing column 3 sets
            ' column 10 to 1. Edits to column 2 change nothing else.
            Case 1
                e.Row.Cells(10).Value = 0
                e.Row.Cells(2).ReadOnly = False
            Case 2
            Case 3
                e.Row.Cells(10).Value = 1
        End Select
    End Sub
    Private Sub EndorseGrid_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles EndorseGrid.CellFormatting
        ' Column 15 always draws in red, whatever its value.
        If e.ColumnIndex = 15 Then
            e.CellElement.ForeColor = Color.Red
        End If

        Try
            Select Case e.ColumnIndex
                ' Columns 1, 3 and 4 show two decimals, so 12.5 displays as "12.50". Nothing or
                ' zero displays as blank. A value that cannot convert to Decimal shows the
                ' exception message.
                Case 1, 3, 4
                    If e.CellElement.Value Is Nothing Then
                        e.CellElement.Text = ""
                    Else
                        Dim val As Decimal = Convert.ToDecimal(e.CellElement.Value)
                        If val = 0 Then
                            e.CellElement.Text = ""
                        Else
                            e.CellElement.Text = val.ToString("0.00")
                        End If
                    End If

            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    Private Sub EndorseGrid_UserAddedRow(sender As Object, e As Telerik.WinControls.UI.GridViewRowEventArgs) Handles EndorseGrid.UserAddedRow
        ' A row added by the user starts with column 6 set to 0.
        e.Rows(0).Cells(6).Value = 0
    End Sub


End Class
''' <summary>
''' Plain holder for an underwriter's state, area and code, with no behaviour of its own.
''' </summary>
Public Class UWCopyFromCodes
    Public Property uwState As String
    Public Property uwArea As String
    Public Property UwCode As String
End Class
