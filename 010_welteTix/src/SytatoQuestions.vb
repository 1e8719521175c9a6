' Shows a list of Question objects in a Telerik grid as a modal questionnaire and returns
' DialogResult.Yes only once every answer cell holds a real value. On load, each question that has
' an answer list gets a preselected answer: either the one flagged as default or a placeholder
' inserted at the front. EditorRequired picks the editor type from the row's inputMethod, and
' CellEditorInitialized then fills that editor, so their branches must stay in step. Dropdown
' popups are widened to fit their longest item. Changing the selection opens the answer cell for
' editing, except while the bloading flag is set during binding.
Imports Telerik.WinControls
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.UI.Localization


Public Class SytatoQuestions
    ''' <summary>
    ''' The caller must assign this before the form loads. Load changes these Question objects in
    ''' place, rewriting their answers arrays and answer values.
    ''' </summary>
    Public sytatoQuestions As List(Of Question) = Nothing
    ''' <summary>
    ''' Stays True while the grid is being bound so that SelectionChanged does not start an edit
    ''' during binding.
    ''' </summary>
    Dim bloading As Boolean = False
    Private Sub SytatoQuestions_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'This is the form for sytato questionnaires. Sytato requires some weird magic so we are handling their behavior from here.
        Try
            ' If sytatoQuestions was not set before the form loads, this throws and the catch
            ' below leaves the grid empty.
            For Each o In sytatoQuestions
                If Not o.answers Is Nothing Then
                    'add default option if need be.
                    Dim defaultAnswer As Answer = o.answers.Where(Function(i) i.defaultSpecified AndAlso i.defaultVal = True).FirstOrDefault
                    If Not defaultAnswer Is Nothing Then
                        o.answer = defaultAnswer.value
                    Else
                        Dim newDefault As New Answer
                        newDefault.defaultVal = True
                        newDefault.value = "--Please Select--"

                        ' ReDim takes an upper bound, so the array grows by one. With 3 answers
                        ' the array becomes 4 slots, with slot 3 empty. The copy then moves items
                        ' 0..2 to 1..3, which Array.Copy handles even though source and target
                        ' overlap. The placeholder goes into slot 0.
                        ReDim Preserve o.answers(o.answers.Count)
                        Array.Copy(o.answers, 0, o.answers, 1, o.answers.Count - 1)
                        o.answers(0) = newDefault
                        o.answer = "--Please Select--"
                    End If

                End If
            Next

            'Initialize the grid source based on the class's datasource
            bloading = True
            uxEndoReplacement.DataSource = sytatoQuestions
            ' Called while bloading is still True, so clearing the selection does not open an
            ' editor.
            uxEndoReplacement.ClearSelection()
            bloading = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub uxEndoReplacement_CellFormatting(sender As System.Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxEndoReplacement.CellFormatting
        'Format the tooltip
        If TypeOf e.Row Is Telerik.WinControls.UI.GridViewDataRowInfo Then
            ' Column 0 shows the question, so its tooltip gives the longer description.
            If e.ColumnIndex = 0 Then
                Dim q = TryCast(e.Row.DataBoundItem, Question)
                e.CellElement.ToolTipText = q.questionDescription

            End If
        End If
    End Sub

    Private Sub btnCancelEndo_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelEndo.Click
        'Close form.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub uxEndoReplacement_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles uxEndoReplacement.CellEditorInitialized
        If e.Column.Name = "SytatoVal" Then
            ' The editor belongs to the current row, so that row's Question decides how it is
            ' filled.
            Dim q As Question = TryCast(uxEndoReplacement.CurrentRow.DataBoundItem, Question)
            If q.inputMethod = "Dropdown" Then
                'Convert the default editor to dropdown
                Dim editor As RadDropDownListEditorElement = (TryCast(uxEndoReplacement.ActiveEditor, RadDropDownListEditor)).EditorElement
                editor.DataSource = q.answers
                editor.DisplayMember = "value"
                editor.ValueMember = "value"

                ' Set after DataSource, so the list opens on the default answer or the
                ' placeholder.
                editor.SelectedValue = q.answer
                ' Sizes the list once right away, passing the editor as the sender the handler
                ' expects.
                AdjustWidth_PopupOpened(editor, New EventArgs())

                ' Removing before adding keeps a single subscription when the same editor instance
                ' is initialized again.
                RemoveHandler editor.PopupOpening, AddressOf AdjustWidth_PopupOpened
                AddHandler editor.PopupOpening, AddressOf AdjustWidth_PopupOpened
            ElseIf q.inputMethod = "Date" OrElse q.inputMethod = "Number" OrElse q.inputMethod = "Currency" Then
                'do nothing default works well. We should not attempt to alter the default formatting applied in cell formatting
            Else
                'The cell is a boolean
                'Convert the default editor to dropdown
                Dim editor As RadDropDownListEditorElement = (TryCast(uxEndoReplacement.ActiveEditor, RadDropDownListEditor)).EditorElement

                ' Keys are shown and Values are stored. The blank entry therefore stores "--Please
                ' Select--", which the confirm button rejects.
                Dim values As Dictionary(Of String, String) = New Dictionary(Of String, String)
                values.Add("", "--Please Select--")
                values.Add("Yes", "Yes")
                values.Add("No", "No")
                editor.DisplayMember = "Key"
                editor.ValueMember = "Value"
                editor.DataSource = values
                RemoveHandler editor.PopupOpening, AddressOf AdjustWidth_PopupOpened
                AddHandler editor.PopupOpening, AddressOf AdjustWidth_PopupOpened
            End If
        End If
    End Sub

    Private Sub AdjustWidth_PopupOpened(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim dropDownListElement As RadDropDownListEditorElement = DirectCast(sender, RadDropDownListEditorElement)
            Dim highestWidth As Integer = 0
            ' Any cast or layout failure is swallowed by the Catch, leaving the popup width
            ' unchanged.
            Dim listElement As DefaultListControlStackContainer = CType(dropDownListElement.ListElement.Children(0), DefaultListControlStackContainer)
            For Each visualItem As RadListVisualItem In listElement.Children
                '1:Calculate the length of the text.
                Dim ip As TextParams = New TextParams()
                ip.text = visualItem.Text
                If (visualItem.GetTextSize(ip).Width > highestWidth) Then
                    'get the size
                    highestWidth = visualItem.GetTextSize(ip).ToSize().Width
                End If
            Next
            ' Adds 20 pixels of padding to the widest measured text width, with a minimum height
            ' of 20.
            DirectCast(dropDownListElement.Popup, RadControl).MinimumSize = New System.Drawing.Size(highestWidth + 20, 20)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnReplaceEndo_Click(sender As System.Object, e As System.EventArgs) Handles btnReplaceEndo.Click
        'Ensure we have a specific answer for every question.
        For Each r In uxEndoReplacement.Rows
            ' Cells(1) is the answer column. Both an empty value and the placeholder count as
            ' unanswered.
            If r.Cells(1).Value = String.Empty OrElse r.Cells(1).Value = "--Please Select--" Then
                MsgBox("All questions must be answered.", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        Next
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        ' Cancel closes the form, while confirming only hides it, so the instance and its bound
        ' list stay usable after the dialog returns.
        Me.Hide()
    End Sub

    Private Sub uxEndoReplacement_EditorRequired(sender As System.Object, e As Telerik.WinControls.UI.EditorRequiredEventArgs) Handles uxEndoReplacement.EditorRequired
        'Sytato questions dictates input method
        Dim q As Question = TryCast(uxEndoReplacement.CurrentRow.DataBoundItem, Question)
        ' Both "Number" and "Currency" use a spin editor. "Dropdown" and every other value,
        ' including the yes/no case, get a dropdown editor that CellEditorInitialized fills.
        Select Case q.inputMethod
            Case "Number"
                e.EditorType = GetType(RadSpinEditor)
            Case "Currency"
                e.EditorType = GetType(RadSpinEditor)
            Case "Date"
                e.EditorType = GetType(RadDateTimeEditor)
            Case Else
                e.EditorType = GetType(RadDropDownListEditor)
        End Select
    End Sub

    Private Sub uxEndoReplacement_ValueChanged(sender As System.Object, e As System.EventArgs) Handles uxEndoReplacement.ValueChanged
        Try

            ' A checkbox editor has its change committed at once instead of waiting for the cell
            ' to lose focus. Errors are ignored.
            If TypeOf uxEndoReplacement.ActiveEditor Is RadCheckBoxEditor Then
                uxEndoReplacement.EndEdit()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub uxEndoReplacement_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles uxEndoReplacement.SelectionChanged
        If Not bloading Then
            Dim r = uxEndoReplacement.CurrentRow.DataBoundItem
            ' Selecting a row opens its answer cell. If that editor is a dropdown, its popup is
            ' also shown, so one click is enough to choose an answer.
            uxEndoReplacement.CurrentRow.Cells(1).BeginEdit()

            Dim combo As RadDropDownListEditor = TryCast(uxEndoReplacement.ActiveEditor, RadDropDownListEditor)
            If Not combo Is Nothing Then
                CType(combo.EditorElement, RadDropDownListElement).ShowPopup()
            End If
        End If

    End Sub
End Class
