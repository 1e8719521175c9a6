''' <summary>
''' Makes a file number usable as a Windows folder or file name by replacing each reserved character
''' with a fixed allowed one, so "12/34:5" becomes "12!34^5".
''' </summary>
Module Company_File_Paths

    Public Function ValidFileName(ByVal sFileNumber As String) As String
        On Error Resume Next
        sFileNumber = Trim(sFileNumber)
        ' Blank or all-space input comes back as an empty string.
        If String.IsNullOrEmpty(sFileNumber) Then Return sFileNumber
        ' Replaces characters that are invalid in a file name.
        sFileNumber = sFileNumber.Replace("/", "!")
        sFileNumber = sFileNumber.Replace("\", "@")
        sFileNumber = sFileNumber.Replace("|", "#")
        sFileNumber = sFileNumber.Replace("?", "$")
        sFileNumber = sFileNumber.Replace("*", "%")
        sFileNumber = sFileNumber.Replace(":", "^")
        sFileNumber = sFileNumber.Replace("<", "(")
        sFileNumber = sFileNumber.Replace(">", ")")
        sFileNumber = sFileNumber.Replace("""", "_")

        Return sFileNumber
    End Function

End Module
