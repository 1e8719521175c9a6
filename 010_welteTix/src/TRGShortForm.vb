' Shows a caller-supplied list of name/value entries as an HTML form inside a WebBrowser and, when
' Get Policy is pressed, copies the edited values back into those same entries. The caller must
' assign nameValues before the form loads, because Load builds the HTML from it. After the form
' closes, the caller reads cancelClicked to decide whether to use the updated values.
Imports System.Net
Imports System.Text

Public Class TRGShortForm

    ''' <summary>
    ''' Read by the caller after the form closes. It is true for Cancel and for any close that did
    ''' not go through Get Policy.
    ''' </summary>
    Public cancelClicked As Boolean = False
    ''' <summary>
    ''' Lets FormClosing tell a Get Policy close apart from any other close.
    ''' </summary>
    Dim doneclicked As Boolean = False
    ''' <summary>
    ''' Entries named with a "txt" prefix become text boxes, and those with a "chk" prefix become
    ''' checkboxes. Other entries are not rendered or updated.
    ''' </summary>
    Public nameValues As List(Of TRGCNameValue)

    Private Sub btnGetPolicy_Click(sender As Object, e As EventArgs) Handles btnGetPolicy.Click

        Dim htmlDoc As HtmlDocument = WebBrowser1.Document
        For Each nameValue As TRGCNameValue In nameValues
            If nameValue.Name.StartsWith("txt") Then
                ' If no element with that name exists, the entry keeps its previous value.
                If (Not (htmlDoc.All(nameValue.Name)) Is Nothing) Then
                    Dim value As String = htmlDoc.All(nameValue.Name).GetAttribute("value")
                    nameValue.Value = value
                End If
            ElseIf (nameValue.Name.StartsWith("chk")) Then
                ' A checkbox entry becomes "1" only if the element's outer HTML contains "checked"
                ' in any case. Otherwise it stays "0".
                nameValue.Value = "0"
                If (htmlDoc.All(nameValue.Name).OuterHtml.ToLower.Contains("checked")) Then
                    nameValue.Value = "1"
                End If
            End If
        Next
        ' Setting doneclicked before Close means FormClosing leaves cancelClicked false.
        cancelClicked = False
        doneclicked = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        cancelClicked = True
        Me.Close()
    End Sub

    Private Sub TRGShortForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        BuildJacketHtml()
    End Sub

    Private Sub BuildJacketHtml()

        Dim m_JacketHtml As StringBuilder = New StringBuilder()
        Try
            m_JacketHtml.Append("<TABLE style=""font-family: Segoe UI; font-size: 12px;"" border=""0"" cellpadding=""3"" cellspacing=""1"">")

            ' Entries are laid out two per row, and an odd last entry gets its own row. For
            ' example, with 5 entries, remainder is 1 and counter is 4, so the loop handles
            ' indexes 0 to 3 and index 4 is added afterwards.
            Dim cnt = 0
            Dim TOTALNUM As Integer = nameValues.Count
            Dim remainder As Integer = TOTALNUM Mod 2
            Dim counter As Integer = TOTALNUM - remainder
            Dim previousmark As String = String.Empty
            For i As Integer = 0 To counter - 1
                If i < TOTALNUM Then
                    previousmark = nameValues(i).Name
                End If
                cnt += 1
                If cnt = 1 Then
                    m_JacketHtml.Append("<tr>")
                End If
                BuildControls(nameValues(i), m_JacketHtml)

                ' Closes the row once two entries are in it, then restarts the count.
                If cnt = 2 OrElse TOTALNUM = i OrElse (i > 0 AndAlso previousmark.ToLower <> nameValues(i).Name.ToLower) Then
                    m_JacketHtml.Append("</tr>")
                    cnt = 0
                End If
            Next
            ' With an odd count, the last entry sits alone in a row padded by an empty two-column
            ' cell.
            If remainder > 0 Then
                m_JacketHtml.Append("<tr>")
                BuildControls(nameValues(TOTALNUM - 1), m_JacketHtml)
                m_JacketHtml.Append("<td colspan=""2""/>")
                m_JacketHtml.Append("</tr>")
            End If


            m_JacketHtml.Append("</TABLE>")

            ' Loading about:blank gives the control a document, which OpenNew and Write then
            ' replace with the generated table.
            WebBrowser1.Navigate("about:blank")
            WebBrowser1.Document.OpenNew(False)
            WebBrowser1.Document.Write(m_JacketHtml.ToString())
            WebBrowser1.Refresh()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Each entry takes two table columns: a label cell and an input cell for text, or one spanning
    ''' cell for a checkbox. The input name is the entry Name, which btnGetPolicy uses to find the
    ''' element later. Values are HTML-encoded so that quotes cannot break the attributes.
    ''' </summary>
    Private Sub BuildControls(nValue As TRGCNameValue, m_JacketHtml As StringBuilder)
        Try
            If (nValue.Name.StartsWith("txt")) Then
                m_JacketHtml.Append("<td>")
                m_JacketHtml.Append("<span style='Color:white'>  </span>" & WebUtility.HtmlEncode(nValue.Description))
                m_JacketHtml.Append("</td>")

                m_JacketHtml.Append("<td>")
                m_JacketHtml.Append("<input type=""text"" name=""" & WebUtility.HtmlEncode(nValue.Name) + """ title=""" & WebUtility.HtmlEncode(nValue.Value) & """ value=""" + WebUtility.HtmlEncode(nValue.Value) + """/>")
                m_JacketHtml.Append("</td>")
            ElseIf (nValue.Name.StartsWith("chk")) Then

                m_JacketHtml.Append("<td colspan=""2"">")
                ' Only a trimmed value of "1" renders as checked, matching the "1"/"0" values that
                ' btnGetPolicy writes back.
                If (nValue.Value.Trim = "1") Then
                    m_JacketHtml.Append("<input type=""checkbox"" CHECKED name=""" & WebUtility.HtmlEncode(nValue.Name) + """ />")
                Else
                    m_JacketHtml.Append("<input type=""checkbox"" name=""" & WebUtility.HtmlEncode(nValue.Name) + """ />")
                End If
                m_JacketHtml.Append(WebUtility.HtmlEncode(nValue.Description) + "</td>")

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub TRGShortForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by any route other than Get Policy, such as the title-bar close button, counts
        ' as a cancel.
        If (doneclicked = False) Then
            cancelClicked = True
        End If
    End Sub

End Class
