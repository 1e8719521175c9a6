' Loads and saves the ordered list of parts used to compose a short-form legal description, kept
' as a text file in the databases folder. The file layout is fixed: up to 11 part lines, then a
' county/parish label line, then a book label line. Get reads that layout and falls back to
' "County" and "Book" for missing or blank labels. When no file exists, Get builds a default
' sequence whose first three parts depend on ccApp.LegalDescFields. Put writes the same layout,
' and Delete removes the file so the next Get returns the defaults.
Imports IxmeFen.Model
Imports System.IO
Public Class ShortFormLegalRoutines

    Public Const sShortFormLegalSequenceFileName = "ShortFormLegalSequence.TXT"
    ''' <summary>
    ''' Number of part lines that come before the two label lines; the reader and the writer both
    ''' rely on it to find the labels.
    ''' </summary>
    Const nMaxSFLglParts As Int16 = 11

    Public Shared Function ShortFormLegalSequenceFileName() As String
        ' The file name is appended directly with no separator added, so the path is right only
        ' when DatabasesPath already ends with one.
        Return TelteNex_Public_Variables.dataPath.DatabasesPath + ShortFormLegalRoutines.sShortFormLegalSequenceFileName
    End Function



    Public Shared Function GetShortFormLegalComposeSequence() As ShortFormLegal
        Dim legal As New ShortFormLegal

        If File.Exists(ShortFormLegalSequenceFileName) Then
            ' Reading takes up to the first 11 lines as parts; a shorter file, or blank lines that
            ' pad a legal of fewer parts, gives fewer parts.
            Dim sShortFormLegalSequence() As String = File.ReadAllLines(ShortFormLegalSequenceFileName)
            ' A file with no lines skips all of the filling, so the labels keep whatever a new
            ' ShortFormLegal holds.
            If sShortFormLegalSequence IsNot Nothing AndAlso sShortFormLegalSequence.Count > 0 Then
                legal.sSFLglParts = New List(Of String)
                For i As Int32 = 0 To nMaxSFLglParts - 1
                    ' Blank lines are dropped rather than kept as empty parts, so a gap closes up:
                    ' lines "Lot", "", "Block" read back as the two parts Lot and Block.
                    If i < sShortFormLegalSequence.Length AndAlso sShortFormLegalSequence(i) <> String.Empty Then legal.sSFLglParts.Add(sShortFormLegalSequence(i))
                Next
                legal.sSFLglCountyParish = "County"
                ' The county/parish label is the 12th line (index 11), read only when the file
                ' runs past the part lines; a blank line there falls back to "County".
                If sShortFormLegalSequence.Length > nMaxSFLglParts Then
                    legal.sSFLglCountyParish = sShortFormLegalSequence(nMaxSFLglParts)
                    If legal.sSFLglCountyParish = String.Empty Then
                        legal.sSFLglCountyParish = "County"
                    End If
                End If
                legal.sSFLglBookDescription = "Book"
                ' The book label is the 13th line (index 12), with a blank or missing line giving
                ' "Book".
                If sShortFormLegalSequence.Length > nMaxSFLglParts + 1 Then
                    legal.sSFLglBookDescription = sShortFormLegalSequence(nMaxSFLglParts + 1)
                    If legal.sSFLglBookDescription = String.Empty Then
                        legal.sSFLglBookDescription = "Book"
                    End If
                End If
            End If
        Else
            legal.sSFLglParts = New List(Of String)
            legal.sSFLglCountyParish = "County"
            legal.sSFLglBookDescription = "Book"

            ' Only values 0 and 1 add a leading trio of parts; any other value adds neither,
            ' leaving a default sequence of 8 parts instead of 11.
            Select Case TelteNex_Public_Variables.ccApp.LegalDescFields
                Case 0
                    legal.sSFLglParts.Add("Section")
                    legal.sSFLglParts.Add("Township")
                    legal.sSFLglParts.Add("Range")

                Case 1
                    legal.sSFLglParts.Add("LandLot")
                    legal.sSFLglParts.Add("District")
                    legal.sSFLglParts.Add("LandSection")
            End Select
            legal.sSFLglParts.Add("Lot")
            legal.sSFLglParts.Add("Block")
            legal.sSFLglParts.Add("SubCondo")
            legal.sSFLglParts.Add("Unit")
            legal.sSFLglParts.Add("Week")
            ' The labels set just above also go into the sequence as parts, so the default ends
            ' with "Book", "Page" and "County, State".
            legal.sSFLglParts.Add(legal.sSFLglBookDescription)
            legal.sSFLglParts.Add("Page")
            legal.sSFLglParts.Add(legal.sSFLglCountyParish & ", State")
        End If
        ' The count is taken from the finished list, so it matches whichever branch filled it.
        legal.nSFLglParts = legal.sSFLglParts.Count
        Return legal
    End Function

    ''' <summary>
    ''' Overwrites the file with 11 part lines, blank where a legal has fewer parts, and then the two
    ''' labels. The reader takes 11 part lines before the labels, so the labels land on the right lines.
    ''' </summary>
    Public Shared Sub PutShortFormLegalComposeSequence(legal As ShortFormLegal)
        Try
            ' False opens the file for overwrite, not append.
            Using streamWriter As New StreamWriter(ShortFormLegalSequenceFileName, False)
                If legal.nSFLglParts > 0 Then
                    ' Math.Min caps the output at 11 lines, so any parts past the 11th are not
                    ' written.
                    For i As Int32 = 0 To Math.Min(legal.nSFLglParts, nMaxSFLglParts) - 1
                        streamWriter.WriteLine(legal.sSFLglParts(i))
                    Next
                End If
                ' Pads the part block to 11 lines; for 8 parts it writes 3 blank lines, and for 11
                ' or more it writes none.
                For i As Int32 = legal.nSFLglParts To nMaxSFLglParts - 1
                    streamWriter.WriteLine(String.Empty)
                Next
                streamWriter.WriteLine(legal.sSFLglCountyParish)
                streamWriter.WriteLine(legal.sSFLglBookDescription)
            End Using
        Catch ex As Exception
            MsgBox("Error writing ShortForm Legal Sequence " + ex.Message)
        End Try
    End Sub

    Public Shared Sub Delete()
        Try
            ' Deleting the file makes the next Get build the default sequence.
            If String.IsNullOrEmpty(ShortFormLegalSequenceFileName) Then Exit Sub
            If File.Exists(ShortFormLegalSequenceFileName) Then File.Delete(ShortFormLegalSequenceFileName)
        Catch ex As Exception
            MsgBox("Error setting to Default " + ex.Message)
        End Try
    End Sub

End Class
