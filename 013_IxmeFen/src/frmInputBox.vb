''' <summary>
''' The input box MergeDocumentVariables.CCInputBox shows: the prompt and caption it is given, a
''' box holding sDefault, OK and Cancel. OK checks
''' the answer against iDataType (1 date, 2 integer, 3 text, 4 decimal) and keeps it in answer;
''' Cancel or closing the window sets bCancel.
''' </summary>
Public Class frmInputBox
    Inherits Telerik.WinControls.UI.RadForm

    Public iDataType As Integer
    Public sPrompt As String = String.Empty
    Public sFormCaption As String = String.Empty
    Public sDefault As String = String.Empty
    ''' <summary>
    ''' Starts True and Load sets it True again, so only a valid OK makes it False; closing by the
    ''' title bar leaves it True.
    ''' </summary>
    Public bCancel As Boolean = True
    Public answer As String = String.Empty

    Friend WithEvents lblPrompt As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAnswer As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents cmdOK As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdCancel As Telerik.WinControls.UI.RadButton

    Public Sub New()
        lblPrompt = New Telerik.WinControls.UI.RadLabel With {.Location = New Point(12, 12), .AutoSize = False, .Size = New Size(360, 120)}
        txtAnswer = New Telerik.WinControls.UI.RadTextBox With {.Location = New Point(12, 140), .Size = New Size(360, 22)}
        cmdOK = New Telerik.WinControls.UI.RadButton With {.Text = "OK", .Location = New Point(212, 172), .Size = New Size(75, 26)}
        cmdCancel = New Telerik.WinControls.UI.RadButton With {.Text = "Cancel", .Location = New Point(297, 172), .Size = New Size(75, 26)}
        Controls.AddRange(New Control() {lblPrompt, txtAnswer, cmdOK, cmdCancel})
        ClientSize = New Size(384, 210)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ' Enter presses OK and Esc presses Cancel, so both keys go through the same handlers as
        ' the buttons.
        AcceptButton = cmdOK
        CancelButton = cmdCancel
    End Sub

    ''' <summary>
    ''' The caption, prompt and default are read only here, so callers must set those fields before
    ''' showing the form.
    ''' </summary>
    Private Sub frmInputBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = sFormCaption
        lblPrompt.Text = sPrompt
        txtAnswer.Text = sDefault
        bCancel = True
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' The trimmed text is both checked and stored, so "  42 " is kept as "42".
        Dim text As String = txtAnswer.Text.Trim
        Dim valid As Boolean
        Select Case iDataType
            Case 1 : valid = IsDate(text)
            Case 2 : valid = Integer.TryParse(text, Nothing)
            Case 4 : valid = Decimal.TryParse(text, Nothing)
            ' Type 3, an unset 0 or any other value accepts any text, including an empty box.
            Case Else : valid = True
        End Select
        If Not valid Then
            ' Choose picks the word by position: iDataType 2 gives "Please enter a valid whole
            ' number."
            MsgBox("Please enter a valid " & Choose(Math.Max(1, Math.Min(4, iDataType)), "date", "whole number", "value", "number") & ".", MsgBoxStyle.Exclamation, Text)
            ' The form stays open and bCancel stays True, so the user can correct the entry.
            Return
        End If
        answer = text
        bCancel = False
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        bCancel = True
        Close()
    End Sub
End Class
