''' <summary>
''' Small (16 x 16) icons for document types, keyed by file extension, for the document lists'
''' image lists. The shell's own file-type icons can't be had off Windows, so each extension gets a
''' plain page icon with the extension written on it.
''' </summary>
Public Class IconClass

    Public Shared Function GetSmallIconFromExtension(ByVal extension As String) As Icon
        Using page As New Bitmap(16, 16)
            Using g = Graphics.FromImage(page), font As New Font(FontFamily.GenericSansSerif, 5.5F)
                g.FillRectangle(Brushes.White, 2, 0, 12, 15)
                g.DrawRectangle(Pens.Gray, 2, 0, 12, 15)
                g.DrawString(extension.TrimStart("."c).ToUpper(), font, Brushes.Black, 1, 5)
            End Using
            Return Icon.FromHandle(page.GetHicon())
        End Using
    End Function

End Class
