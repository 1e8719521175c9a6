' Shared helper routines used across the program: directory creation, caption building, standard
' clause text, text and number checks, and conversions between stored forms (T/F flags, date
' strings, HHmmss time integers, nullable decimals) and .NET values. Most functions work only on
' their arguments, but several read globals from the public-variables module. FormCaption and
' TypeSettlementDescription read FileInfo.Instance's master record, the clause functions read
' dbNames, UpdateLogFile reads ccBranch and GetArchivedDocumentsPath reads dataPath, so those must
' be set first. GetArchivedDocumentsPath passes the file number through ValidFileName from the
' file-paths module so it can serve as a folder name. Several routines use On Error Resume Next,
' so failures inside them are skipped rather than reported.
Imports System.IO
Imports CALMENO.DAL.DBF
Imports System.Text.RegularExpressions
Imports CALMENO.BLL

Module Closers_Choice_Routines


    ''' <summary>
    ''' Mirrors the Win32 FILETIME layout: a 64-bit count split into two 32-bit halves, low part
    ''' first.
    ''' </summary>
    Public Structure FILETIME
        Dim dwLowDateTime As Integer
        Dim dwHighDateTime As Integer
    End Structure


    ''' <summary>
    ''' Binds the Win32 Sleep function, which blocks the calling thread for the given number of
    ''' milliseconds.
    ''' </summary>
    Declare Sub Sleep Lib "kernel32" (ByVal dwMilliSecond As Integer)



    ''' <summary>
    ''' NoErrors is 0 and each failure case counts up from 1, so NoErrors is the only zero value.
    ''' </summary>
    Public Enum FileRequirementError
        NoErrors
        propertyFailed
        settlementFailed
        policyFailed
        archivePathFailed
    End Enum

    Public Const nMinimumFormWidth As Short = 15300
    Public Const nMinimumFormHeight As Short = 10500

    ' strings that hold the text in the different levels of menus.
    'done in each form so they can be different if necessary
    Public sClosingMenu() As String
    Public sDisclosureMenu() As String
    Private nProcessTaskTables As Short
    Private processTaskIDTable() As Integer
    Private processTaskNameTable() As String
    Private processTaskID As Integer

    Public nOperationsStaffList As Short
    Private sOperationsStaffList() As String
    Private nOperationsStaffListID() As Integer
    Private sOperationsStaffEmail() As String
    Private sOperationsStaffLicense() As String

    Public Const SW_Normal As Short = 1


    ''' <summary>
    ''' Returns True when the directory already exists or was created, and False for blank input or
    ''' when creation fails. On failure a message box shows the name as passed in, unless bHideError
    ''' is set. Directory.CreateDirectory also creates any missing parent folders.
    ''' </summary>
    Public Function VerifyAndCreateDirectory(ByVal sDirName As String, Optional ByVal bHideError As Boolean = False) As Boolean
        Dim bRc As Boolean = False
        Dim sDir As String = Trim(sDirName)

        If sDir <> String.Empty Then
            ' Drops one trailing backslash, so "C:\Data\" and "C:\Data" test the same folder.
            If Right(sDir, 1) = "\" Then sDir = Left(sDir, Len(sDir) - 1)
            Try
                If Not Directory.Exists(sDir) Then
                    Directory.CreateDirectory(sDir)
                End If
                bRc = True
            Catch ex As System.Exception
                If Not bHideError Then MsgBox("An error occurred creating a directory." & vbCrLf & vbCrLf & "Error: " & ex.Message _
                                 & vbCrLf & vbCrLf & sDirName)

            End Try
        End If
        Return bRc
    End Function
    ''' <summary>
    ''' Builds a caption from the form's base text plus the current file number, its status and
    ''' TRACKNAME. Example: text "Deeds: 1234" with current file 5678, status "C" and an empty
    ''' TRACKNAME gives "Deeds: 5678 [Cancelled]".
    ''' </summary>
    Public Function FormCaption(ByVal frmName As System.Windows.Forms.Form) As String
        'This function is used in every screen to put the file
        'number and closing state on the caption bars

        Dim sInputFormCaption As String

        Dim j As Short

        On Error Resume Next

        sInputFormCaption = frmName.Text
        'strip off the preceding string
        j = InStr(1, sInputFormCaption, ": ")
        ' Only a separator past position 2 counts, so a caption that starts with ": " is kept
        ' whole. Cutting at the first ": " lets the function run again on the same form without
        ' stacking file numbers.
        If j > 2 Then
            sInputFormCaption = Left(sInputFormCaption, j - 1)
        End If
        ' With no current file number, the caption is just the base text.
        Dim sFileCaption = Trim(FileInfo.Instance.CurrentFileNo)

        'add on the file number and file state
        If sFileCaption <> "" Then
            ' Status "P" shows as [Closed] and "C" as [Cancelled]; any other status gets no label.
            ' RTrim removes the trailing spaces when TRACKNAME is empty.
            Select Case FileInfo.Instance.ccMaster.FILESTATUS
                Case "P"
                    sFileCaption = RTrim(": " & sFileCaption & " [Closed]  " & FileInfo.Instance.ccMaster.TRACKNAME) 'close filestate
                Case "C"
                    sFileCaption = RTrim(": " & sFileCaption & " [Cancelled]  " & FileInfo.Instance.ccMaster.TRACKNAME) 'close filestate
                Case Else
                    sFileCaption = RTrim(": " & sFileCaption & "  " & FileInfo.Instance.ccMaster.TRACKNAME) 'close filestate
            End Select
            ' Case F - is just as the field name describes it was captured
        End If

        FormCaption = sInputFormCaption & sFileCaption

    End Function

    ''' <summary>
    ''' With bDefaults True, or when the configured file does not exist, the built-in clause text is
    ''' returned; otherwise the whole file's text replaces it. The VA, standard and assignment
    ''' versions follow the same pattern.
    ''' </summary>
    Public Function GetStdLanguageFHALoanClause(ByVal bDefaults As Boolean) As String
        Dim sItemName As String = "and/or The Secretary of Housing and Urban Development, his successors and/or assigns, as their interests may appear."


        If Not bDefaults Then
            If File.Exists(dbNames.FHALoanClause) Then
                sItemName = File.ReadAllText(dbNames.FHALoanClause)
            End If
        End If

        Return sItemName

    End Function
    ''' <summary>
    ''' Has no built-in text, so it returns an empty string unless bDefaults is False and the clause
    ''' file exists.
    ''' </summary>
    Public Function GetStdLanguageStandardLoanClause(ByVal bDefaults As Boolean) As String
        Dim sItemName As String = String.Empty

        If Not bDefaults Then
            If File.Exists(dbNames.StandardLoanClause) Then
                sItemName = File.ReadAllText(dbNames.StandardLoanClause)
            End If
        End If

        Return sItemName

    End Function
    Public Function GetStdLanguageAssignmentExistingMtg(ByVal bDefaults As Boolean) As String
        Dim sDefaultItem As String = "as assigned to [ ___________ ] by assignment dated [ ________ ], recorded in Official Records Book [ _______ ], Page [ ______ ] ."
        ' Errors here, such as an unreadable file, are suppressed, and the built-in text stays as
        ' the result.
        On Error Resume Next

        If Not bDefaults Then
            If File.Exists(dbNames.AssignmentExistingMtg) Then
                sDefaultItem = File.ReadAllText(dbNames.AssignmentExistingMtg)
            End If
        End If
        Return sDefaultItem
    End Function

    Public Function GetStdLanguageVALoanClause(ByVal bDefaults As Boolean) As String
        Dim sItemName As String = "and/or the Secretary of Veteran Affairs, his successors and/or assigns, as their interests may appear."


        If Not bDefaults Then
            If File.Exists(dbNames.VALoanClause) Then
                sItemName = File.ReadAllText(dbNames.VALoanClause)
            End If
        End If

        Return sItemName

    End Function

    ''' <summary>
    ''' Accepts an optional sign, optional digits ending in a dot, then at least one digit. "12",
    ''' "-3.5" and "+.5" match, while "5.", "1,000", "1e3" and "" do not. A Nothing argument makes
    ''' Regex.IsMatch throw.
    ''' </summary>
    Public Function IsNumber(ByVal txt As String) As Boolean
        Dim pat As String = "^[+-]?([0-9]*[.])?[0-9]+$"
        Dim r As New Regex(pat)

        If r.IsMatch(txt) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Maps CLOSETYPE 0 to 9 to a loan-type label, adds " Settlement", then appends the refinance
    ''' and PMI flags. Example: CLOSETYPE 2 with REFINANCE and INSURED set gives "Conventional
    ''' Settlement, Refinance, PMI".
    ''' </summary>
    Public Function TypeSettlementDescription() As String
        On Error Resume Next

        Dim sTypeLoanDescrip As String = ""

        Select Case FileInfo.Instance.ccMaster.CLOSETYPE
            Case 0
                sTypeLoanDescrip = "FHA"
            Case 1
                sTypeLoanDescrip = "VA"
            Case 2
                sTypeLoanDescrip = "Conventional"
            Case 3
                sTypeLoanDescrip = "Cash"
            Case 4
                ' Type 4 has three outcomes: the 1031 flag takes priority, then USENEWHUD 0 gives
                ' FMHA and 1 or 2 give RHS. Any other USENEWHUD value leaves the label empty.
                If FileInfo.Instance.ccMaster.b1031Exchange Then
                    sTypeLoanDescrip = "1031 Exchange"
                Else
                    Select Case FileInfo.Instance.ccMaster.USENEWHUD
                        Case 0 : sTypeLoanDescrip = "FMHA"
                        Case 1, 2 : sTypeLoanDescrip = "RHS"
                    End Select
                End If
            Case 5
                sTypeLoanDescrip = "Other"
            Case 6
                sTypeLoanDescrip = "Local Agency"
            Case 7
                sTypeLoanDescrip = "Public and Indian Housing"
            Case 8
                sTypeLoanDescrip = "State Agency"
            Case 9
                sTypeLoanDescrip = "USDA Rural Development"

            Case Else
                sTypeLoanDescrip = String.Empty
        End Select
        ' The suffix is skipped for an empty label, so an unmatched CLOSETYPE with REFINANCE set
        ' yields just ", Refinance".
        If sTypeLoanDescrip <> String.Empty Then
            sTypeLoanDescrip &= " Settlement"
        End If
        If FileInfo.Instance.ccMaster.REFINANCE = True Then
            sTypeLoanDescrip &= ", Refinance"
        End If
        If FileInfo.Instance.ccMaster.INSURED = True Then
            sTypeLoanDescrip &= ", PMI"
        End If
        TypeSettlementDescription = sTypeLoanDescrip
    End Function

    ''' <summary>
    ''' Besides reporting whether the path is non-empty, it uses ByRef to add a trailing backslash
    ''' to the caller's own variable, so "C:\Data" comes back as "C:\Data\". Blank input is left
    ''' unchanged.
    ''' </summary>
    Function ValidPathName(ByRef pathNameToTest As String) As Boolean
        If String.IsNullOrEmpty(pathNameToTest) Then
            Return False
        Else
            If Microsoft.VisualBasic.Right(pathNameToTest, 1) <> "\" Then
                pathNameToTest += "\"
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' The check is case-sensitive and looks only at the start of the text; a Nothing argument
    ''' throws.
    ''' </summary>
    Public Function IsRTFText(ByRef sText As String) As Boolean
        If sText.StartsWith("{\rtf") Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' A missing value becomes 0, so callers can do arithmetic without checking HasValue.
    ''' </summary>
    Public Function GetDec(ByVal value As Decimal?) As Decimal

        If Not value.HasValue Then
            Return 0
        Else
            Return value
        End If

    End Function

    ''' <summary>
    ''' Any text starting with T or t, such as "True", or exactly "1" is True; everything else,
    ''' including "Yes" and "0", is False. The Boolean? overload below turns a flag back into the
    ''' same T/F letters.
    ''' </summary>
    Public Function GetBool(ByVal stringBool As String) As Boolean
        If stringBool.ToUpper.StartsWith("T") OrElse stringBool = "1" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A Nothing value is treated as False and returns "F".
    ''' </summary>
    Public Function GetBool(ByVal BoolValue As Boolean?) As String

        If BoolValue Then
            Return "T"
        Else
            Return "F"
        End If

    End Function

    ''' <summary>
    ''' Blank text, and also Nothing (which VB compares equal to ""), gives Nothing. Anything else
    ''' goes through CDate, which uses the current culture and throws on text it cannot read as a
    ''' date.
    ''' </summary>
    Public Function ConvertDate(ByVal DateValue As String) As Date?

        If DateValue = "" Then
            Return Nothing
        Else
            Return CDate(DateValue)
        End If

    End Function

    Public Function ConvertDate(ByVal DateValue As DateTime?) As String

        ' Both Nothing and Date.MinValue count as no date and give an empty string, the same blank
        ' text the String overload turns back into Nothing.
        If Not DateValue.HasValue OrElse DateValue = Date.MinValue Then
            Return ""
        Else
            Return DateValue.Value.ToString("MM/dd/yyyy")
        End If

    End Function

    ''' <summary>
    ''' Combines a date with a time stored as an HHmmss integer, the form GetTimePart produces.
    ''' Example: a date with time 141530 yields that day at 2:15:30 PM.
    ''' </summary>
    Public Function GetDateTime(ByVal nDateInput As Object, ByVal nTimeValue As Object) As DateTime

        Dim dDateOutput As DateTime
        Dim tTimeOutput As DateTime

        ' Return Nothing in a DateTime function yields DateTime.MinValue, so a missing date comes
        ' back as that value.
        If nDateInput Is Nothing OrElse nDateInput = Date.MinValue Then Return Nothing

        ' A time of 0 or -1 leaves tTimeOutput at its default, so the result falls at midnight of
        ' the date.
        If nTimeValue <> 0 AndAlso nTimeValue <> -1 Then
            Dim sTimeOutput As String = nTimeValue.ToString()
            ' A shorter time gets leading zeros: 93000 becomes "093000", which is 09:30:00.
            If sTimeOutput.Length < 6 Then sTimeOutput = sTimeOutput.PadLeft(6, "0"c)
            tTimeOutput = DateTime.ParseExact(sTimeOutput, "HHmmss", System.Globalization.CultureInfo.InvariantCulture)
        End If

        ' If the date can't be parsed, TryParse sets dDateOutput to DateTime.MinValue and raises
        ' no error.
        Date.TryParse(nDateInput, dDateOutput)


        ' Rebuilds the result by formatting the date and time as text and parsing the joined
        ' string back into a DateTime.
        GetDateTime = DateTime.Parse(dDateOutput.Date.ToString("MM/dd/yyyy") & " " & tTimeOutput.ToString("hh:mm:ss tt"))

    End Function

    ' We are going to start breaking up a date-time field into seperate date and time fields
    Public Function GetDatePart(ByVal dTime As DateTime) As Date
        ' Returns the same day at midnight, dropping the time of day.
        GetDatePart = CDate((dTime.ToString("MM/dd/yyyy")))
    End Function
    Public Function GetTimePart(ByVal dTime As DateTime) As Integer
        ' Reads the time as a 24-hour HHmmss number: 2:15:30 PM becomes 141530 and 9:05:00 AM
        ' becomes 90500, the integer form GetDateTime accepts.
        Dim time As Long = Convert.ToInt64(dTime.ToString("HHmmss"))
        GetTimePart = time
    End Function
    ''' <summary>
    ''' Rounds half away from zero to cents by adding just over half a cent in the sign's direction,
    ''' then truncating with Fix. Example: 12.345 gives 1234.5 + 0.500005 = 1235.000005, Fix makes
    ''' 1235, result 12.35; -12.345 likewise gives -12.35. The extra 0.000005 lets 1.005, which a
    ''' Double stores slightly below that value, still round up to 1.01.
    ''' </summary>
    Function RoundDlrs(ByVal DlrAmount As Double) As Double

        'rounds a dollar amount to 2 decimal places

        Dim TmpAdjust As Object


        On Error Resume Next

        TmpAdjust = 0.500005

        If DlrAmount < 0.0# Then TmpAdjust = -0.500005

        RoundDlrs = Fix(DlrAmount * 100.0# + TmpAdjust) * 0.01

    End Function

    ''' <summary>
    ''' Applies the same half-cent adjustment and truncation as the Double overload, for a nullable
    ''' amount.
    ''' </summary>
    Function RoundDlrs(ByVal DlrAmount As Double?) As Double

        'rounds a dollar amount to 2 decimal places

        Dim TmpAdjust As Object

        On Error Resume Next

        TmpAdjust = 0.500005

        If DlrAmount < 0.0# Then TmpAdjust = -0.500005

        RoundDlrs = Fix(DlrAmount * 100.0# + TmpAdjust) * 0.01

    End Function

    ''' <summary>
    ''' Splits a count of seconds with integer division. For 3725: 1 hour leaves 125 seconds, which
    ''' is 2 minutes and 5 seconds, formatted "1:02:05". Hours are neither padded nor capped at 24,
    ''' so 90000 gives "25:00:00".
    ''' </summary>
    Public Function HoursMinutesSeconds(ByVal nTimeSeconds As Integer) As String
        Dim HourOutput As String = "0:00:00"
        Dim nHours As Integer
        Dim nMinutes As Integer
        If nTimeSeconds <> 0 Then
            Dim nSeconds As Integer = nTimeSeconds
            nHours = nSeconds \ 3600
            nSeconds = nSeconds - (nHours * 3600)
            nMinutes = nSeconds \ 60
            nSeconds = nSeconds - (nMinutes * 60)

            HourOutput = nHours & ":" & Format(nMinutes, "00") & ":" & Format(nSeconds, "00")
        End If

        HoursMinutesSeconds = HourOutput
    End Function

    ''' <summary>
    ''' Strips underscores and hyphens, then picks the output by length. Nine digits get a hyphen
    ''' after the fifth, so "12345-6789" stays "12345-6789". Exactly five are kept, lengths 6 to 8
    ''' or over 9 keep the first five, and fewer than five give an empty string.
    ''' </summary>
    Public Function FormatZipCode(ByVal sZIPCode As String) As String
        Dim sRC As String = ""
        sZIPCode = sZIPCode.Replace("_", "").Replace("-", "").Trim
        Select Case sZIPCode.Length
            Case Is < 5 : sRC = ""
            Case 5 : sRC = sZIPCode
            Case 9 : sRC = sZIPCode.Substring(0, 5) & "-" & sZIPCode.Substring(5, 4)
            Case Else : sRC = sZIPCode.Substring(0, 5)
        End Select

        Return sRC
    End Function
    ''' <summary>
    ''' Example: "Town", "IL", "62701" gives "Town, IL  62701"; with a blank city the comma is
    ''' dropped, giving "IL  62701". The two spaces before the ZIP are always added, even when Zip
    ''' is blank.
    ''' </summary>
    Public Function CityStateZIP(ByVal city As String, ByVal state As String, ByVal Zip As String) As String
        CityStateZIP = city.Trim
        If state.Trim <> String.Empty Then
            If CityStateZIP <> String.Empty Then CityStateZIP &= ", "
            CityStateZIP &= state
        End If
        CityStateZIP &= "  " & Zip.Trim
    End Function

    ''' <summary>
    ''' After removing hyphens and underscores, fewer than nine characters give an empty string.
    ''' Type "C" puts a hyphen after the first three characters and keeps the rest, so "123456789"
    ''' becomes "123-456789". Any other type uses the 3-2-4 pattern "123-45-6789" and ignores
    ''' characters past the ninth.
    ''' </summary>
    Public Function FormatTaxId(ByVal sTaxId As String, ByVal sTYPE As String) As String
        On Error Resume Next
        sTaxId = sTaxId.Replace("-", "").Replace("_", "").Trim
        If sTaxId.Length < 9 Then Return ""
        If sTYPE = "C" Then
            FormatTaxId = sTaxId.Substring(0, 3) & "-" & sTaxId.Substring(3, sTaxId.Length - 3)
        Else
            FormatTaxId = sTaxId.Substring(0, 3) & "-" & sTaxId.Substring(3, 2) & "-" & sTaxId.Substring(5, 4)
        End If
    End Function
    ''' <summary>
    ''' Does nothing for a blank file number. Otherwise it fills a clsLogFile entry with the trimmed
    ''' number, ccBranch's EmailFriendlyName, the current time and the section text, then calls
    ''' SaveLogFile. Under On Error Resume Next, a failure such as ccBranch being Nothing is not
    ''' reported to the caller.
    ''' </summary>
    Public Sub UpdateLogFile(ByVal sFileNo As String, ByVal sSECTION As String)
        Dim cLog As clsLogFile
        Dim sUser As String

        On Error Resume Next

        If Trim(sFileNo) <> String.Empty Then
            cLog = New clsLogFile
            cLog.sFileNo = Trim(sFileNo)
            If ccBranch.EmailFriendlyName <> String.Empty Then
                sUser = ccBranch.EmailFriendlyName
            Else
                sUser = ccBranch.EmailFriendlyName
            End If
            cLog.sUser = sUser
            cLog.sWhen = Now()
            cLog.sWhat = sSECTION
            cLog.SaveLogFile()
        End If
    End Sub

    ''' <summary>
    ''' Returns the database path, then "ARCHIVE DOCUMENTS\", then the file number passed through
    ''' ValidFileName, then a closing backslash; a blank file number gives an empty string. A passed
    ''' sDatabasePath overrides dataPath.DatabasesPath and is joined with no separator added, so it
    ''' must end with a backslash. Example: "C:\DB\" and "12/345" give "C:\DB\ARCHIVE
    ''' DOCUMENTS\12!345\".
    ''' </summary>
    Public Function GetArchivedDocumentsPath(ByVal sFileNumber As String, Optional ByRef sDatabasePath As String = "") As String

        Dim sPath As String, sValidFilename As String
        Dim DPATHS As DataPaths
        GetArchivedDocumentsPath = String.Empty
        sFileNumber = Trim(sFileNumber)
        If sFileNumber = String.Empty Then Exit Function
        sValidFilename = ValidFileName(sFileNumber)
        DPATHS = dataPath
        If sDatabasePath = String.Empty Then
            sPath = DPATHS.DatabasesPath & "ARCHIVE DOCUMENTS\" & sValidFilename & "\"
        Else
            sPath = sDatabasePath & "ARCHIVE DOCUMENTS\" & sValidFilename & "\"
        End If
        DPATHS = Nothing

        GetArchivedDocumentsPath = sPath


    End Function
End Module
