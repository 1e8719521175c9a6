Imports System.IO

''' <summary>
''' Document helpers shared by the forms. It inherits dalreZa.Helper, so Helper.GetSettingsFolder
''' still reaches the settings folder from files that import dalreZa. This piece holds the PDF
''' conversion of a file's document.
''' </summary>
Partial Public Class Helper
    Inherits dalreZa.Helper

    ''' <summary>
    ''' Returns the path of a PDF of the document at fullPath. A PDF is returned as it is; a Word,
    ''' RTF, HTML or text document is converted into the file's archive folder
    ''' (args(2) & "ARCHIVE DOCUMENTS\" & file number), under its own name with ".pdf"; any other
    ''' kind is returned unconverted. clientId, ccMasterId, docsInCloud, sortOrder and
    ''' sortOrderDesc are not used by the conversion.
    ''' </summary>
    Public Shared Function ConvertToPDF(fileNo As String, args() As String, fullPath As String, clientId As Integer, ccMasterId As Long, docsInCloud As Boolean, sortOrder As Integer, sortOrderDesc As String) As String
        Dim ext As String = Path.GetExtension(fullPath).ToLower
        Dim streamType As TXTextControl.StreamType
        Select Case ext
            Case ".docx" : streamType = TXTextControl.StreamType.WordprocessingML
            Case ".doc" : streamType = TXTextControl.StreamType.MSWord
            Case ".rtf" : streamType = TXTextControl.StreamType.RichTextFormat
            Case ".htm", ".html" : streamType = TXTextControl.StreamType.HTMLFormat
            Case ".txt" : streamType = TXTextControl.StreamType.PlainText
            Case Else : Return fullPath
        End Select

        Dim folder As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileNo)
        Directory.CreateDirectory(folder)
        Dim pdfPath As String = folder & "\" & Path.GetFileNameWithoutExtension(fullPath) & ".pdf"

        Using tx As New TXTextControl.ServerTextControl
            tx.Create()
            tx.Load(fullPath, streamType)
            tx.Save(pdfPath, TXTextControl.StreamType.AdobePDF)
        End Using

        Return pdfPath
    End Function

End Class
