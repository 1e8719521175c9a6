' Lets the user pick a stored paragraph by type code and preview it before insertion. The caller
' sets the public fields such as the type code, caption and merge flag before the form loads. Load
' maps the type code onto a radio button, and the radio handler turns the button's Tag back into a
' code and refills the grid from ParagraphsBLL. Choosing a grid row loads that paragraph into both
' text controls, as RTF or plain text, and tints them when bracketed placeholders remain.
' isPageLoading makes the row handler ignore changes raised during Load.
Imports System.Text.RegularExpressions
Imports CALMENO.DAL.EDMX

Public Class frmInsertParagraphs
    ''' <summary>
    ''' Read by setOptionButtons on load and rewritten by the radio handler, which maps Tags 0 to 3
    ''' to "R", "E", "G" and "L" and any other Tag to "".
    ''' </summary>
    Public sParagraphTypeCode As String
    Public sCaption As String
    Public txtTarget As String

    Public bMergeVariables As Boolean
    Public bReturnData As Boolean
    Public bKeepOpenAfterInsert As Boolean

    ''' <summary>
    ''' True only inside Load, so grid row changes raised while the form is being set up do not load
    ''' a paragraph.
    ''' </summary>
    Private isPageLoading As Boolean = False

    Private Sub frmInsertParagraphs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        isPageLoading = True

        lblBaseFile.Visible = False
        Panel1.Visible = True
        Panel3.Visible = False

        Me.Text = "Insert into " & sCaption
        Call setOptionButtons()

        ' Merging is offered only when a file is open and it is not a base file, and then chkMerge
        ' follows bMergeVariables; for example, a non-base open file with bMergeVariables False
        ' leaves the box disabled and unchecked.
        If FileInfo.Instance.CurrentFileNo = String.Empty Then
            chkMerge.Enabled = False
            chkMerge.Checked = False
        Else
            If FileInfo.Instance.ccMaster.BASEFILE = True Then
                lblBaseFile.Visible = True
                chkMerge.Enabled = False
                chkMerge.Checked = False
            Else
                chkMerge.Enabled = bMergeVariables
                chkMerge.Checked = bMergeVariables
            End If
        End If

        isPageLoading = False
    End Sub

    ''' <summary>
    ''' Entering the preview control swaps Panel3 into Panel1's place and sends focus to
    ''' txtCtlMDIMain; cmdPaste_Click swaps the panels back.
    ''' </summary>
    Private Sub TextControl1_Enter(sender As Object, e As EventArgs) Handles txtCtlInsertParagraphs.Enter
        Panel1.Visible = False
        Panel3.Visible = True
        Panel3.Top = Panel1.Top
        txtCtlMDIMain.Focus()

    End Sub

    Private Sub cmdPaste_Click(sender As Object, e As EventArgs) Handles cmdPaste.Click
        Panel1.Visible = True
        Panel3.Visible = False
        Panel1.Top = Panel3.Top
    End Sub

    ''' <summary>
    ''' "R" checks the first button and "E" the second, while any other code, including "L" or an
    ''' empty string, checks the third.
    ''' </summary>
    Private Sub setOptionButtons()
        Select Case sParagraphTypeCode
            Case "R"
                optParagraphTypeCodes0.IsChecked = True
                optParagraphTypeCodes0.TabStop = False
            Case "E"
                optParagraphTypeCodes1.IsChecked = True
                optParagraphTypeCodes1.TabStop = False
            Case Else
                optParagraphTypeCodes2.IsChecked = True
                optParagraphTypeCodes2.TabStop = False
        End Select
    End Sub

    Private Sub optParagraphTypeCodes_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optParagraphTypeCodes3.CheckStateChanged, optParagraphTypeCodes2.CheckStateChanged, optParagraphTypeCodes1.CheckStateChanged, optParagraphTypeCodes0.CheckStateChanged
        Dim rbSender As Telerik.WinControls.UI.RadRadioButton = sender

        ' Each change fires for both the button being cleared and the one being set, so only the
        ' newly checked button refills the list, once per change.
        If rbSender.IsChecked Then 'This avoids multiple hits.

            ' For example, a Tag of 2 sets "G" and an unknown Tag sets "" before the list is
            ' refilled.
            Select Case rbSender.Tag
                Case 0
                    sParagraphTypeCode = "R"
                Case 1
                    sParagraphTypeCode = "E"
                Case 2
                    sParagraphTypeCode = "G"
                Case 3
                    sParagraphTypeCode = "L"
                Case Else
                    sParagraphTypeCode = ""
            End Select

            FillParagraphSelectList()
        End If

    End Sub

    Private Sub FillParagraphSelectList()
        txtCtlInsertParagraphs.Clear()
        txtCtlMDIMain.Clear()

        lstParagraphs.DataSource = Nothing

        Dim paragraphs As New CALMENO.BLL.ParagraphsBLL(dataPath.ParagraphsPath, dbEngine)

        lstParagraphs.DataSource = paragraphs.GetRecord(sParagraphTypeCode)

        ' Leaving no current row keeps both previews empty until the user picks a paragraph.
        lstParagraphs.CurrentRow = Nothing
    End Sub

    ''' <summary>
    ''' Does the same work as the row-change handler, but reads the grid's current row instead of an
    ''' event argument.
    ''' </summary>
    Private Sub DisplayParagraphContents()
        txtCtlInsertParagraphs.Clear()
        txtCtlInsertParagraphs.Text = ""
        txtCtlMDIMain.Clear()
        txtCtlMDIMain.Text = ""


        If Not lstParagraphs.CurrentRow Is Nothing Then
            Dim cParagraphs As PARAGRAPH = DirectCast(lstParagraphs.CurrentRow.DataBoundItem, PARAGRAPH)

            ' IsRTFText decides whether the text is loaded as an RTF stream or assigned as plain
            ' text.
            If IsRTFText(cParagraphs.TEXT) Then
                txtCtlInsertParagraphs.Selection.Load(cParagraphs.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                txtCtlMDIMain.Selection.Load(cParagraphs.TEXT, TXTextControl.StringStreamType.RichTextFormat)
            Else
                txtCtlInsertParagraphs.Text = cParagraphs.TEXT
                txtCtlMDIMain.Text = cParagraphs.TEXT
            End If

            ' TextHasDelimiters reads txtCtlInsertParagraphs.Text, so it must run after the text
            ' has been loaded.
            If TextHasDelimiters() Then
                txtCtlInsertParagraphs.BackColor = SystemColors.Info
                txtCtlMDIMain.BackColor = SystemColors.Info
            Else
                txtCtlInsertParagraphs.BackColor = Color.White
                txtCtlMDIMain.BackColor = Color.White
            End If

        End If
    End Sub

    Private Sub lstParagraphs_CurrentRowChanged(sender As Object, e As Telerik.WinControls.UI.CurrentRowChangedEventArgs) Handles lstParagraphs.CurrentRowChanged
        If Not isPageLoading Then
            txtCtlInsertParagraphs.Clear()
            txtCtlInsertParagraphs.Text = ""
            txtCtlMDIMain.Clear()
            txtCtlMDIMain.Text = ""

            If Not e.CurrentRow Is Nothing Then
                Dim cParagraphs As PARAGRAPH = DirectCast(e.CurrentRow.DataBoundItem, PARAGRAPH)

                If IsRTFText(cParagraphs.TEXT) Then
                    txtCtlInsertParagraphs.Load(cParagraphs.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                    txtCtlMDIMain.Selection.Load(cParagraphs.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                Else
                    txtCtlInsertParagraphs.Text = cParagraphs.TEXT
                    txtCtlMDIMain.Text = cParagraphs.TEXT
                End If

                If TextHasDelimiters() Then
                    txtCtlInsertParagraphs.BackColor = SystemColors.Info
                    txtCtlMDIMain.BackColor = SystemColors.Info
                Else
                    txtCtlInsertParagraphs.BackColor = Color.White
                    txtCtlMDIMain.BackColor = Color.White
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' The lazy pattern matches each shortest bracketed span, and the result is true as soon as one
    ''' span is not "[#]"; "Dear [NAME] [#]" gives true, "Item [#]" gives false, and an empty "[]"
    ''' also counts as true.
    ''' </summary>
    Private Function TextHasDelimiters() As Boolean
        Dim isValidText As Boolean = False

        Dim pattern As String = "\[(.*?)\]"
        Dim expressions As MatchCollection = System.Text.RegularExpressions.Regex.Matches(txtCtlInsertParagraphs.Text, pattern, System.Text.RegularExpressions.RegexOptions.IgnoreCase)

        For Each anExpression As Match In expressions
            If anExpression.Value <> "[#]" Then
                isValidText = True
                Exit For
            End If
        Next

        Return isValidText
    End Function
End Class
