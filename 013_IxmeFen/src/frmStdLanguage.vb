' Edits one of four stored clause texts, picked by iClauseType (1 FHA loan, 2 VA loan, 3
' assignment of existing mortgage, 4 standard loan clause). On activation the form loads the
' clause through the matching GetStdLanguage function and moves itself to nLeft/nTop. Edits set
' bChanged through HasChanged, which enables Apply and OK. Both buttons replace the clause file
' with the trimmed text and clear bChanged only when no error occurred; OK then closes.
' iClauseType must be set before the form is shown, because any other value loads an empty box and
' saves nothing.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Friend Class frmStdLanguage
	Inherits System.Windows.Forms.Form
	
	Dim bLoading As Boolean ' don't process control changes during load
	
	''' <summary>
	''' True once the user has edited the text; it stops Activated from reloading over the edits and
	''' makes FormClosing ask about saving.
	''' </summary>
	Dim bChanged As Boolean
	
	Private l_iClauseType As Short
	''' <summary>
	''' Zero means unset, and Activated replaces it with the stored window position.
	''' </summary>
	Public nLeft, nTop As Single
	
	Public Property iClauseType() As Short
		Get
			iClauseType = l_iClauseType
		End Get
		Set
			l_iClauseType = Value
		End Set
	End Property
	
	''' <summary>
	''' Runs on every activation, not only the first, so the box is refilled from the stored text
	''' each time the form regains focus, unless it holds unsaved edits.
	''' </summary>
	Private Sub frmStdLanguage_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		If bChanged Then Exit Sub
		
		' Assigning txtStdLanguage.Text below raises TextChanged, so this flag keeps HasChanged
		' from marking freshly loaded text as an edit.
		bLoading = True
		
        Dim l_sLanguageText As String = String.Empty
        ' Passed as False here, whereas cmdDefaults_Click passes True to get the text it offers as
        ' the default.
        Dim bUseStandardCaption As Boolean = False

        Select Case l_iClauseType

            Case 1

                Me.Text = "FHA Loan Clause"
                l_sLanguageText = GetStdLanguageFHALoanClause(bUseStandardCaption)

            Case 2

                Me.Text = "VA Loan Clause"
                l_sLanguageText = GetStdLanguageVALoanClause(bUseStandardCaption)

            Case 3

                Me.Text = "Assignment of Existing Mortgage"
				l_sLanguageText = GetStdLanguageAssignmentExistingMtg(bUseStandardCaption)

            Case 4

                Me.Text = "Standard Loan Clause"
				l_sLanguageText = GetStdLanguageStandardLoanClause(bUseStandardCaption)

        End Select
		
		txtStdLanguage.Text = l_sLanguageText

        bLoading = False

        ' A Single compared with Nothing is compared with 0, so an exact 0 counts as unset: with
        ' nLeft 0 and nTop 120, left comes from windowPosition.Left and top stays 120.
        If Me.nLeft = Nothing Then
            Me.nLeft = windowPosition.Left
        End If
        If Me.nTop = Nothing Then
            Me.nTop = windowPosition.Top
        End If

        ' The zero width and height are ignored because only the location is specified.
        Me.SetBounds(Me.nLeft, Me.nTop, 0, 0, BoundsSpecified.Location)

    End Sub

    Private Sub frmStdLanguage_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		' Copied locally and written back at the end, so every branch decides the final value.
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        Dim iReply As Short
		
		If bChanged Then
			iReply = MsgBox("Save Changes?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, Me.Text)
			
			Select Case iReply
				Case MsgBoxResult.Yes
					' On a successful save cmdOk_Click clears bChanged; on a failed save bChanged
					' stays True.
					cmdOk_Click(cmdOk, New System.EventArgs())
					' The close is cancelled only if the save failed and the edits are still
					' pending.
					Cancel = bChanged
				Case MsgBoxResult.No
					bChanged = False
				Case MsgBoxResult.Cancel
					Cancel = True
			End Select
			
		End If
		
		eventArgs.Cancel = Cancel
    End Sub

    Private Sub frmStdLanguage_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Called from TextChanged; does nothing while Activated is filling the box.
    ''' </summary>
    Private Sub HasChanged()
		
		If Not bLoading Then
			
			bChanged = True
			cmdApply.Enabled = True
			cmdOk.Enabled = True
			
		End If
		
	End Sub
	
	Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
        Dim l_sLanguageText As String
        Dim l_iFileHandle As Integer

        ' Any failure deleting, opening or writing is skipped here and reported below, before
        ' bChanged is cleared.
        On Error Resume Next

        ' Trailing spaces are removed with RTrim, and the result is passed with vbCrLf to
        ' StringStrippedTrailing before saving.
        l_sLanguageText = StringStrippedTrailing(RTrim(txtStdLanguage.Text), vbCrLf)

        Select Case l_iClauseType

            Case 1

                ' The file is deleted first because Binary mode writes over an existing file
                ' without truncating it, so shorter text would leave old bytes at the end.
                System.IO.File.Delete(dbNames.FHALoanClause)
                l_iFileHandle = FreeFile()
                FileOpen(l_iFileHandle, dbNames.FHALoanClause, OpenMode.Binary)
                FilePut(l_iFileHandle, l_sLanguageText)
                FileClose(l_iFileHandle)

            Case 2

                System.IO.File.Delete(dbNames.VALoanClause)
                l_iFileHandle = FreeFile()
                FileOpen(l_iFileHandle, dbNames.VALoanClause, OpenMode.Binary)
                FilePut(l_iFileHandle, l_sLanguageText)
                FileClose(l_iFileHandle)

            Case 3

                System.IO.File.Delete(dbNames.AssignmentExistingMtg)
                l_iFileHandle = FreeFile()
                FileOpen(l_iFileHandle, dbNames.AssignmentExistingMtg, OpenMode.Binary)
                FilePut(l_iFileHandle, l_sLanguageText)
                FileClose(l_iFileHandle)

            Case 4

                System.IO.File.Delete(dbNames.StandardLoanClause)
                l_iFileHandle = FreeFile()
                FileOpen(l_iFileHandle, dbNames.StandardLoanClause, OpenMode.Binary)
                FilePut(l_iFileHandle, l_sLanguageText)
                FileClose(l_iFileHandle)

        End Select

        ' Catches an error from any step above, since Resume Next let the remaining steps run.
        If Err.Number <> 0 Then
            MsgBox("The clause text could not be saved." & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' Unlike OK, Apply leaves the form open and keeps OK enabled.
        bChanged = False

        cmdApply.Enabled = False

    End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdDefaults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDefaults.Click
		
		Dim l_sDefault As String
		Dim iReply As Short
		Dim l_sMessage As String = String.Empty
		Dim bUseStandardCaption As Boolean
		
		On Error Resume Next
		
		l_sDefault = vbNullString
		bUseStandardCaption = True
		
		Select Case Me.iClauseType
			
			Case 1
                l_sDefault = GetStdLanguageFHALoanClause(bUseStandardCaption)
				l_sMessage = "FHA Loan Clause"
				
			Case 2
                l_sDefault = GetStdLanguageVALoanClause(bUseStandardCaption)
				l_sMessage = "VA Loan Clause"
				
			Case 3
                l_sDefault = GetStdLanguageAssignmentExistingMtg(bUseStandardCaption)
				l_sMessage = "Assignment of Mortgage"
				
			Case 4
                l_sDefault = GetStdLanguageStandardLoanClause(bUseStandardCaption)

                l_sMessage = "Standard Loan Clause"

        End Select
		
		With txtStdLanguage
			
			' A non-empty box is replaced only after confirmation, with No as the default button;
			' an empty box is filled directly; an empty default changes nothing.
			If Trim(.Text) <> vbNullString Then
				
				If l_sDefault <> vbNullString Then
					
					' For example: Replace VA Loan Clause with '<default text>' ?
					l_sMessage = "Replace " & l_sMessage & " with '" & l_sDefault & "' ?"
					iReply = MsgBox(l_sMessage, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text)
					
					If iReply = MsgBoxResult.Yes Then
						.Text = l_sDefault
						.Focus()
					End If
					
				End If
				
			Else
				
				If l_sDefault <> vbNullString Then
					
					.Text = l_sDefault
					.Focus()
					
				End If
				
			End If
			
		End With
		
	End Sub
	
	Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		
		Dim l_sLanguageText As String
		Dim l_iFileHandle As Integer
		
		On Error Resume Next
		
		l_sLanguageText = StringStrippedTrailing(RTrim(txtStdLanguage.Text), vbCrLf)
		
		Select Case l_iClauseType
			
			Case 1
				
				' Kill raises an error when the file does not exist, and Err.Clear discards it so
				' a first-time save is not reported as a failure.
				Kill(dbNames.FHALoanClause)
				Err.Clear()
				l_iFileHandle = FreeFile
				FileOpen(l_iFileHandle, dbNames.FHALoanClause, OpenMode.Binary)
				FilePut(l_iFileHandle, l_sLanguageText)
				FileClose(l_iFileHandle)
				
			Case 2
				
				Kill(dbNames.VALoanClause)
				Err.Clear()
				l_iFileHandle = FreeFile
				FileOpen(l_iFileHandle, dbNames.VALoanClause, OpenMode.Binary)
				FilePut(l_iFileHandle, l_sLanguageText)
				FileClose(l_iFileHandle)
				
			Case 3
				
				Kill(dbNames.AssignmentExistingMtg)
				Err.Clear()
				l_iFileHandle = FreeFile
				FileOpen(l_iFileHandle, dbNames.AssignmentExistingMtg, OpenMode.Binary)
				FilePut(l_iFileHandle, l_sLanguageText)
				FileClose(l_iFileHandle)
				
			Case 4
				
				Kill(dbNames.StandardLoanClause)
				Err.Clear()
				l_iFileHandle = FreeFile
				FileOpen(l_iFileHandle, dbNames.StandardLoanClause, OpenMode.Binary)
				FilePut(l_iFileHandle, l_sLanguageText)
				FileClose(l_iFileHandle)
				
		End Select
		
		' Only errors from opening, writing or closing the file can reach this check.
		If Err.Number <> 0 Then
			MsgBox("The clause text could not be saved." & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, Me.Text)
			Exit Sub
		End If
		
		bChanged = False
		cmdApply.Enabled = False
		
		' bChanged is already False here, so FormClosing closes without prompting.
		Me.Close()
		
	End Sub
	
	''' <summary>
	''' Routed through Cancel so that closing still prompts when there are unsaved edits.
	''' </summary>
	Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		cmdCancel_Click(cmdCancel, New System.EventArgs())
	End Sub
	
	Private Sub txtStdLanguage_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStdLanguage.TextChanged
		HasChanged()
	End Sub
	
	Private Sub txtStdLanguage_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStdLanguage.Enter
		
		With txtStdLanguage
			' Selects the whole text on entry, so typing replaces it.
			.SelectionStart = 0
			.SelectionLength = Len(.Text)
		End With
		
	End Sub
	
	Private Sub txtStdLanguage_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtStdLanguage.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		On Error Resume Next
		
		' Keys.Return equals the carriage-return code, so Enter with the caret at the very start
		' moves focus to the next control; anywhere else it is typed as a line break.
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			
			If txtStdLanguage.SelectionStart = 0 Then
                KeyAscii = 0
                SendKeys.Send(vbTab)
            End If
			
		End If
		
		' A zeroed key is marked handled so the text box does not insert it.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
		
	End Sub
	
	Private Sub txtStdLanguage_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStdLanguage.Leave
		
		With txtStdLanguage
            .SelectionStart = 0
            ' Collapses the selection to the start and resets the background to white when focus
            ' leaves.
            .BackColor = System.Drawing.Color.White
        End With
		
	End Sub
End Class
