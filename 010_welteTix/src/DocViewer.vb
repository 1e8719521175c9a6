' Shows a document in a TextControl with button, ruler and status bars, and lets the user save a
' copy or print it. Callers set the public fields before the form loads: documentName sets the
' window title and, through getFormat, the load format; docPath wins over byteArray when it is
' non-empty; savePath and saveAs seed the save dialog. getFormat is used both when loading and
' when saving.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports TXTextControl
Imports TXTextControl.DocumentServer

Public Class DocViewer
    Public byteArray As Byte()
    Public documentName As String
    Public docPath As String
    Public savePath As String
    Public saveAs As String

    Private Sub DocViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextControl1.ButtonBar = ButtonBar1
        TextControl1.RulerBar = RulerBar1
        TextControl1.VerticalRulerBar = RulerBar2
        TextControl1.StatusBar = StatusBar1
        ' documentName must be set before the form loads, since getFormat splits it here, outside
        ' the Try.
        Dim format As StreamType = getFormat(documentName)
        Dim settings = New LoadSettings()
        settings.LoadSubTextParts = True
        TextControl1.Clear()
        Me.Text = documentName

        Try
            ' byteArray is read only when docPath is Nothing or empty.
            If String.IsNullOrEmpty(docPath) Then
                TextControl1.Load(byteArray, format, settings)
            Else
                TextControl1.Load(docPath, format, settings)
            End If

        Catch ex As Exception
            ' Style 0 + 16 is OK-only with the critical icon; after a failed load the form still
            ' opens with the cleared control.
            MsgBox("Error Loading document " + Environment.NewLine() + ex.Message, 0 + 16, Me.Text)

        End Try
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub SaveFileAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAs.Click
        Dim filename As String = documentName
        If (Not String.IsNullOrEmpty(saveAs)) Then
            ' Only the last extension is swapped: "report.v2.docx" with saveAs "pdf" gives
            ' "report.v2.pdf", while a name with no dot is kept as it is.
            Dim lastDot As Integer = documentName.LastIndexOf(".")
            If lastDot >= 0 Then filename = documentName.Substring(0, lastDot) & "." & saveAs
        End If

        SaveFileDialog1.FileName = filename
        SaveFileDialog1.InitialDirectory = savePath
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The format follows the name picked in the dialog, so typing another extension there
            ' saves in that format.
            TextControl1.Save(SaveFileDialog1.FileName, getFormat(SaveFileDialog1.FileName))

        End If

    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Dim Dlg As New PrintDialog
        Dim doc As New System.Drawing.Printing.PrintDocument
        Dlg.Document = doc
        Dlg.AllowSomePages = False
        Dlg.AllowPrintToFile = False
        Dlg.PrinterSettings.FromPage = 1
        ' Because AllowSomePages is False, the user cannot narrow this range, which covers every
        ' page from 1 to the page count.
        Dlg.PrinterSettings.ToPage = TextControl1.Pages
        Dlg.UseEXDialog = True
        Dim dr As DialogResult = Dlg.ShowDialog
        If dr = DialogResult.OK Then
            TextControl1.Print(doc)
        End If
    End Sub

    Private Function getFormat(ByVal documentName As String) As TXTextControl.StreamType
        ' Only the text after the last dot counts, compared in lower case, so "a.b.DOCX" gives
        ' 1024; a name with no dot is compared whole.
        Dim nameParts As String() = documentName.Split(".")
        Dim format As StreamType
        Select Case nameParts(nameParts.Length - 1).ToLower
            Case "doc"
                format = 64
            Case "docx"
                format = 1024 'StreamType.OfficeOpenXML
            Case "pdf"
                format = 512 'StreamType.AdobePDF
            Case "rtf"
                format = 8 'StreamType.RichTextFormat
            Case "txt"
                format = 16
            Case Else
                ' Any extension not listed, or no extension at all, gives 8191.
                format = 8191


        End Select
        Return format
    End Function

    Private Sub TextControl1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextControl1.KeyPress

    End Sub
End Class
