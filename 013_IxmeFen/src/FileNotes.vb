' Loads the notes of the current file and splits each note key into display fields.
' LoadFileNotesList picks the source from ccApp.SaveNotesAsFile. LoadFileNotesDB then passes each
' record's KEY through GetPrettyNoteName, which fills the date, user and flag through ByRef
' arguments.
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX.Models

Public Class FileNotes

    Public Shared Function LoadFileNotesList(ByVal sNoteType As String) As List(Of CALMENO.DAL.EDMX.Models.FileNotes)

        ' With On Error Resume Next, a failing load skips the assignment, so the caller gets the
        ' empty list made below rather than an exception.
        On Error Resume Next
        Dim ccFileNotesList As List(Of CALMENO.DAL.EDMX.Models.FileNotes) = New List(Of CALMENO.DAL.EDMX.Models.FileNotes)


        ' Only the value 1 selects the file-based loader, which returns an empty list; any other
        ' value reads the database.
        If TelteNex_Public_Variables.ccApp.SaveNotesAsFile = 1 Then
            ccFileNotesList = FileNotes.LoadFileNotesFilesList(FileInfo.Instance.CurrentFileNo, sNoteType)
        Else
            ccFileNotesList = FileNotes.LoadFileNotesDB(FileInfo.Instance.CurrentFileNo, sNoteType)
        End If

        Return ccFileNotesList
    End Function

    Private Shared Function LoadFileNotesDB(ByVal sFileNumber As String, ByVal sNoteType As String) As List(Of CALMENO.DAL.EDMX.Models.FileNotes)

        Dim sDateUsed As String = String.Empty
        Dim sUserUsed As String = String.Empty
        Dim sFlagUsed As String = String.Empty

        Dim ccFileNotesList As List(Of CALMENO.DAL.EDMX.Models.FileNotes) = New FileNoteBLL(TelteNex_Public_Variables.dataPath.DatabasesPath, TelteNex_Public_Variables.dbEngine).GetRecord(sFileNumber, sNoteType)

        For Each arec As CALMENO.DAL.EDMX.Models.FileNotes In ccFileNotesList

            ' Reset on each pass because GetPrettyNoteName leaves the date untouched when the
            ' stamp is not 14 characters; without this, the previous note's date would carry over.
            sDateUsed = String.Empty
            FileNotes.GetPrettyNoteName(arec.KEY, sDateUsed, sUserUsed, sFlagUsed)
            ' Drops the " @ " separator, so "03/15/2024 @ 14:30:05" becomes "03/15/2024 14:30:05".
            arec.Date = sDateUsed.Replace(" @ ", " ")
            arec.User = sUserUsed
            arec.Flag = sFlagUsed

        Next


        ' Compares the Date strings as text, so the month digits lead the order rather than the
        ' year.
        ccFileNotesList = ccFileNotesList.OrderByDescending(Function(i) i.Date).ToList()

        Return ccFileNotesList

    End Function

    Private Shared Function LoadFileNotesFilesList(ByVal sFileNumber As String, ByVal sNoteType As String) As List(Of CALMENO.DAL.EDMX.Models.FileNotes)

        Return New List(Of CALMENO.DAL.EDMX.Models.FileNotes)

    End Function



    ''' <summary>
    ''' Example: "20240315143005 (ADMIN) [X]" gives flag "X", user "ADMIN" and date "03/15/2024 @
    ''' 14:30:05". A name without "(" and ")" comes back whole as the date, with an empty user.
    ''' </summary>
    Public Shared Sub GetPrettyNoteName(ByVal sName As String, ByRef sDateReturn As String, ByRef sUserReturn As String, ByRef sFlagReturn As String)

        On Error Resume Next

        Dim sTempDate As String

        Dim i As Short
        Dim j As Short
        Dim sPassedDate As String

        sTempDate = sName
        sFlagReturn = String.Empty

        'look for "User Flags"
        i = CShort(InStr(1, sName, "["))
        If i <> 0 Then
            j = CShort(InStr(i, sName, "]"))
            If j <> 0 Then
                sFlagReturn = Mid(sName, i + 1, j - i - 1)
            End If
        End If

        sUserReturn = String.Empty
        i = CShort(InStr(1, sName, "("))
        If i = 0 Then
            sDateReturn = sTempDate
            sUserReturn = String.Empty
            Exit Sub
        End If

        j = CShort(InStr(i, sName, ")"))
        If j = 0 Then
            sDateReturn = sTempDate
            sUserReturn = String.Empty
            Exit Sub
        End If

        sUserReturn = Mid(sName, i + 1, j - i - 1)
        sPassedDate = Trim(Left(sName, i - 1))
        ' When the stamp is not 14 characters the user is still returned, but sDateReturn keeps
        ' whatever the caller passed in.
        If Len(sPassedDate) <> 14 Then
            Exit Sub
        End If

        Dim DateEntered As String = Mid(sName, 5, 2) & "/" & Mid(sName, 7, 2) & "/" & Left(sName, 4)
        Dim TimeEntered As String = Mid(sName, 9, 2) & ":" & Mid(sName, 11, 2) & ":" & Mid(sName, 13, 2)
        sDateReturn = DateEntered & " @ " & TimeEntered

    End Sub


End Class
