Module DocumentRegistration


    ''' <summary>
    ''' Returns the file system path associated with a document abbreviation
    ''' </summary>
    ''' <param name="sAbbreviation">CC DocumentRegistration.Abbreviation code</param>
    ''' <param name="bIncludeAppDocPath"></param>
    ''' <returns>String containing path for sAbbreviation</returns>
    ''' <remarks>
    ''' 1. Save code to use as a function to get path by from DocumentRegistration
    ''' 2. If other path categories are wanted, add new Case statement to Select
    ''' </remarks>
    Public Function DocumentPathFileSystem(sAbbreviation As String, bIncludeAppDocPath As Boolean) As String
        Dim sPath As String = String.Empty
        Dim sSub As String = String.Empty

        ' Each subfolder ends in a backslash so a file name can follow it directly.
        Select Case sAbbreviation
            Case "DP"
                sSub = String.Empty
            Case "DPS"
                sSub = "Settlement\"
            Case "DPSL"
                sSub = "Settlement\Lender\"
            Case "DPT"
                sSub = "Title\"
            Case "DPTALTA"
                sSub = "Title\ALTA Forms\"
            Case "DPO"
                sSub = "Order Forms\"
            Case "DPG"
                sSub = "General\"
            ' "DP" and unknown codes both give an empty subfolder, which means the documents root
            ' or an empty string.
            Case Else
                sSub = String.Empty
        End Select
        ' For example, "DPT" with True gives DocumentsPath & "Title\", and with False gives just
        ' "Title\".
        If bIncludeAppDocPath Then
            sPath = dataPath.DocumentsPath & sSub
        Else
            sPath = sSub
        End If

        Return sPath
    End Function

End Module
