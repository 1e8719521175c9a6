''' <summary>
''' Builds a questionnaire on form load by turning a fixed list of questions into table rows, with
''' the question text in column 0 and an input in column 1. Each question carries a code: 0 gives a
''' Yes/No toggle switch and 1 gives a numeric masked edit box. Any other code leaves column 1
''' empty. The rows are then set to auto-size.
''' </summary>
Public Class ErnstRates
    Private Sub ErnstRates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim list = GetQuestions()

        ' The row count is set before filling the table, so each question's index names its own
        ' row.
        tableQuestions.RowCount = list.Count

        Dim count As Int16 = 0

        For Each item In list
            tableQuestions.Controls.Add(GetLabel(item.Item1), 0, count)

            If item.Item2 = 0 Then
                tableQuestions.Controls.Add(GetYesNo(), 1, count)
            ElseIf item.Item2 = 1 Then
                tableQuestions.Controls.Add(GetNumeric(), 1, count)
            End If

            count += 1

        Next


        ' The rows switch to AutoSize after all controls are added, so row heights follow their
        ' contents.
        For Each s As Windows.Forms.RowStyle In tableQuestions.RowStyles
            s.SizeType = SizeType.AutoSize
        Next

    End Sub

    Private Function GetLabel(text As String) As Telerik.WinControls.UI.RadLabel
        Dim l As New Telerik.WinControls.UI.RadLabel
        l.Text = text

        Return l
    End Function

    Private Function GetButton(text As String) As Telerik.WinControls.UI.RadButton
        Dim b As New Telerik.WinControls.UI.RadButton
        b.Text = text

        Return b
    End Function

    Private Function GetNumeric() As Telerik.WinControls.UI.RadMaskedEditBox

        Dim r As New Telerik.WinControls.UI.RadMaskedEditBox With {.MaskType = Telerik.WinControls.UI.MaskType.Numeric}

        Return r
    End Function

    Private Function GetYesNo() As Telerik.WinControls.UI.RadToggleSwitch

        ' Value False makes each yes/no question start on No.
        Dim t As New Telerik.WinControls.UI.RadToggleSwitch With {.OnText = "Yes", .OffText = "No", .Value = False}

        Return t

    End Function

    ''' <summary>
    ''' With these five entries the form gets four toggle rows and one numeric row, the last.
    ''' </summary>
    Private Function GetQuestions() As List(Of Tuple(Of String, Integer))

        Dim l As New List(Of Tuple(Of String, Integer)) From
        {
            New Tuple(Of String, Integer)("Mortgage Tax:Is the refinanced debt a Modification of the original debt instrument?", 0),
            New Tuple(Of String, Integer)("Is the Mortgagee a Credit Union?", 0),
            New Tuple(Of String, Integer)("Intangible Tax: Is the debt to be refinanced with the same lender or assignee of that debt?", 0),
            New Tuple(Of String, Integer)("Is the property a single family home?", 0),
            New Tuple(Of String, Integer)("How many land descriptions are on this document?", 1)
        }

        Return l

    End Function


End Class
