' Shared helpers: an RTF check, a document upload, a file-name cleaner, a time formatter and
' Boolean/Integer converters. The upload writes a base64 payload into a per-file archive folder
' named by ValidFileName and sends it to the cloud through a dialog. It reads CurrentFileNo and
' tblclient from FileInfo.Instance, so both must be set first.
Imports System.IO
Imports welteTix.Models.Credentials


Public Class HelperFunctions


    ''' <summary>
    ''' True only when the text starts with the five characters "{\rtf"; shorter text, including "",
    ''' gives False.
    ''' </summary>
    Public Shared Function IsRTFText(ByVal sText As String) As Boolean

        Dim bRC As Boolean = False
        If sText.Length >= 5 Then
            If sText.Substring(0, 5) = "{\rtf" Then
                bRC = True
            End If
        End If

        Return bRC

    End Function

    ''' <summary>
    ''' Non-empty docBytes is base64 content to write first, and docName is then just a file name.
    ''' When docBytes is empty or Nothing, docName must already name an existing file. Returns the
    ''' created document id, or 0 when nothing was uploaded.
    ''' </summary>
    Public Shared Function UploadDocumentToCloud(ByVal creds As LinkCredentials,
                                                 ByVal ccMasterId As Long,
                                                 ByVal docName As String,
                                                 ByVal docType As String,
                                                 ByVal docBytes As String) As Long

        If docBytes <> String.Empty Then
            ' Example: file number "12/34" gives the folder DatabasesPath & "ARCHIVE
            ' DOCUMENTS\12!34".
            Dim archivePath As String = TelteNex_Public_Variables.dataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & ValidFileName(FileInfo.Instance.CurrentFileNo).Trim
            If Not Directory.Exists(archivePath) Then
                Directory.CreateDirectory(archivePath)
            End If
            docName = archivePath & "\" & docName
            File.WriteAllBytes(docName, Convert.FromBase64String(docBytes))
        End If

        Dim docId As Long = 0
        ' When AreDocsInCloud is false or unset, nothing here runs, so the function returns 0 and
        ' any written file stays in the archive folder.
        If FileInfo.Instance.tblclient.AreDocsInCloud.GetValueOrDefault Then
            ' Comparing with Nothing tests against the type's default value, so ccMasterId must be
            ' non-zero and ClientId non-default.
            If File.Exists(docName) _
            AndAlso ccMasterId <> Nothing _
            AndAlso FileInfo.Instance.tblclient.ClientId <> Nothing Then

                Using fm As RadForm1 = New RadForm1()
                    fm.creds = creds
                    fm.uploadDocumentFullName = docName
                    fm.uploadDocumentName = Path.GetFileName(docName)
                    fm.ccMasterId = ccMasterId
                    fm.clientId = FileInfo.Instance.tblclient.ClientId
                    fm.uploadDocumentType = docType
                    fm.ShowDialog()

                    docId = fm.documentIDCreated
                End Using

            End If
            ' The local file is deleted once its upload is recorded, including a file the caller
            ' passed in by path.
            If docId > 0 AndAlso File.Exists(docName) Then
                File.Delete(docName)
            End If
        End If

        Return docId

    End Function

    ''' <summary>
    ''' Trims the input, then swaps each character Windows forbids in file names for a substitute,
    ''' so "A:B/C" becomes "A^B!C". Blank input returns "".
    ''' </summary>
    Public Shared Function ValidFileName(ByVal fileNo As String) As String

        On Error Resume Next

        Dim validFileNumber As String = fileNo.Trim()

        If validFileNumber.Length = 0 Then

            Return validFileNumber

        End If

        validFileNumber = Replace(validFileNumber, "/", "!")
        validFileNumber = Replace(validFileNumber, "\", "@")
        validFileNumber = Replace(validFileNumber, "|", "#")
        validFileNumber = Replace(validFileNumber, "?", "$")
        validFileNumber = Replace(validFileNumber, "*", "%")
        validFileNumber = Replace(validFileNumber, ":", "^")
        validFileNumber = Replace(validFileNumber, "<", "(")
        validFileNumber = Replace(validFileNumber, ">", ")")
        validFileNumber = Replace(validFileNumber, """", "_")

        Return validFileNumber

    End Function

    Public Shared Function FormatHHMMSS(ByVal ItemTime As Object, ByVal bShowSeconds As Boolean) As String


        Dim itemTimeStr = ItemTime.ToString()
        Dim sHours As String = Left(itemTimeStr, 2)
        Dim sTimeWithColons As String
        Dim sRC As String = ""
        ' Two spaces mean a blank hour, read as midnight, so "  30" becomes "00:30".
        If sHours = "  " Then
            sHours = "00"
        End If

        ' The first two characters are the hours. "1430" gives "02:30 PM"; "143005" gives
        ' "02:30:05 PM" with seconds or "02:30 PM" without. Other lengths give "__:__", and a time
        ' that will not parse gives "".
        Select Case itemTimeStr.Length
            Case 4
                '"400" 
                sTimeWithColons = sHours & ":" & Right(itemTimeStr, 2)
                Dim dt As DateTime
                ' Today's date is put in front so the text parses as a full DateTime; only the
                ' time part is formatted.
                If DateTime.TryParse(DateTime.Now.Month.ToString() & "/" & DateTime.Now.Day.ToString() & "/" & DateTime.Now.Year.ToString() & " " & sTimeWithColons, dt) Then
                    sRC = dt.ToString("hh:mm tt")
                End If
            Case 6
                '"410333"  
                sTimeWithColons = sHours & ":" & Mid(itemTimeStr, 3, 2) & ":" & Right(itemTimeStr, 2)
                Dim dt As DateTime
                If DateTime.TryParse(DateTime.Now.Month.ToString() & "/" & DateTime.Now.Day.ToString() & "/" & DateTime.Now.Year.ToString() & " " & sTimeWithColons, dt) Then
                    If bShowSeconds Then
                        sRC = dt.ToString("hh:mm:ss tt")
                    Else
                        sRC = dt.ToString("hh:mm tt")
                    End If
                End If
            Case Else
                sRC = "__:__"
        End Select

        FormatHHMMSS = sRC

        Return sRC

    End Function

    Public Shared Function BooleanToInteger(ByVal value As Boolean) As Integer
        Select Case value
            Case True
                Return 1
            Case Else
                Return 0
        End Select
    End Function
    Public Shared Function BooleanToInteger(ByVal value As String) As Integer
        ' Only "true", in any case and after trimming, gives 1; "yes" or "1" give 0.
        Select Case value.Trim.ToLower
            Case "true"
                Return 1
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Any non-zero value, such as -1, is True.
    ''' </summary>
    Public Shared Function IntegerToBoolean(ByVal value As Integer) As Boolean
        Select Case value
            Case 0
                Return False
            Case Else
                Return True
        End Select
    End Function
    ''' <summary>
    ''' Blank text and "0" give False; any other text, even "false" or "00", gives True.
    ''' </summary>
    Public Shared Function IntegerToBoolean(ByVal value As String) As Boolean
        If value.Trim = String.Empty Then
            Return False
        End If
        Select Case value.Trim
            Case "0"
                Return False
            Case Else
                Return True
        End Select
    End Function

End Class
