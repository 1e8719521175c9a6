''' <summary>
''' Loads and saves underwriter remittance rates kept as one value per line in DAT files, and offers
''' helpers for deleting paths, building an underwriter caption, applying agent override rates and
''' incrementing the number inside a string. GetUWRemittanceRates layers its values: built-in
''' defaults, then the legacy Default Charges.DAT, then the first UWREMIT.DAT found by a fallback
''' search. SetUWRemittanceRates writes the rates held in FileInfo.Instance.UWRemittanceRates in the
''' same line order that the reader expects. GetAgentRemittanceRates changes that same shared
''' object, and GetUWNameStateArea stores the looked-up record in FileInfo.Instance.entUWCode.
''' </summary>
Public Class UWCodes
    Public Shared Function GetUWRemittanceRates(ByVal UWCode As String, ByVal UWState As String, ByVal UWArea As String) As UWRemittance
        Dim sPath As String
        Dim sFn As String
        Dim sFullFn As String
        Dim sLI As String
        Dim objUWRemit As UWRemittance
        Dim objIn As System.IO.StreamReader

        ' These defaults are returned as they stand when neither file exists: 30 for each of the
        ' three percentages and 0 for the three endorse-each values.
        objUWRemit = New UWRemittance
        objUWRemit.sFileName = String.Empty
        objUWRemit.bREMFileExists = False
        objUWRemit.dLoanRemitPercent = 30
        objUWRemit.dOwnerRemitPercent = 30
        objUWRemit.dEndorsementRemitPercent = 30
        objUWRemit.dEndorseEach1 = 0
        objUWRemit.cEndorseEach2 = 0
        objUWRemit.cEndorseEach3 = 0

        Try
            sFullFn = TelteNex_Public_Variables.dataPath.UnderwriterPath & "Default Charges.DAT"
            If System.IO.File.Exists(sFullFn) Then 'Read the default legacy rates
                sLI = ""
                ' Encoding.Default reads the legacy file in the system's ANSI code page; the
                ' reader is closed in the Finally block, which also runs on the early Return
                ' below.
                objIn = New System.IO.StreamReader(sFullFn, System.Text.Encoding.Default)
                With objUWRemit
                    .sFileName = sFullFn
                    ' Seven lines are read in fixed order. A blank line, or a missing line at end
                    ' of file (Nothing compares equal to ""), keeps the value already held. A
                    ' non-blank seventh line replaces the owner percent read before it.
                    sLI = objIn.ReadLine
                    If sLI = "" Then
                    Else
                        .dLoanRemitPercent = Convert.ToDouble(sLI)
                        .dOwnerRemitPercent = .dLoanRemitPercent
                    End If
                    sLI = objIn.ReadLine
                    If sLI = "" Then
                    Else
                        .dEndorsementRemitPercent = Convert.ToDouble(sLI)
                    End If
                    sLI = objIn.ReadLine
                    If sLI = "" Then
                    Else
                        .dEndorseEach1 = Convert.ToDouble(sLI)
                    End If
                    sLI = objIn.ReadLine
                    If sLI = "" Then
                    Else
                        .cEndorseEach2 = Convert.ToDecimal(sLI)
                    End If
                    sLI = objIn.ReadLine
                    If sLI = "" Then
                    Else
                        .cEndorseEach3 = Convert.ToDecimal(sLI)
                    End If
                    sLI = objIn.ReadLine
                    If sLI = "" Then
                    Else
                        .dOwnerRemitPercent = Convert.ToDouble(sLI)
                    End If
                    sLI = objIn.ReadLine
                    If sLI = "" Then
                    Else
                        .dOwnerRemitPercent = Convert.ToDouble(sLI)
                    End If
                End With
            End If

            sPath = "UWREMIT.DAT"
            ' The search goes from most to least specific: the path for code, state and area, then
            ' for code and state, then for code only, and last a UWCode subfolder of
            ' UnderwriterPath.
            sFn = PremiumCalculator.MakeRateFilesPath(UWCode, UWState, UWArea) & sPath
            If System.IO.File.Exists(sFn) = False Then
                sFn = PremiumCalculator.MakeRateFilesPath(UWCode, UWState, String.Empty) & sPath
                If System.IO.File.Exists(sFn) = False Then
                    sFn = PremiumCalculator.MakeRateFilesPath(UWCode, String.Empty, String.Empty) & sPath
                    If System.IO.File.Exists(sFn) = False Then
                        sFn = TelteNex_Public_Variables.dataPath.UnderwriterPath & UWCode & "\" & sPath
                        If System.IO.File.Exists(sFn) = False Then
                            ' With no UWREMIT.DAT anywhere, the result keeps the defaults or the
                            ' legacy values.
                            Return objUWRemit
                        End If
                    End If
                End If
            End If

            Using objRemitIn = New System.IO.StreamReader(sFn)
                With objUWRemit
                    .sFileName = sFn
                    ' Unlike the legacy reader, this one has no blank-line checks; each line is
                    ' converted implicitly to the field's numeric type, so a blank or non-numeric
                    ' line throws, and the fields read before it keep their new values.
                    .dLoanRemitPercent = objRemitIn.ReadLine
                    .dOwnerRemitPercent = .dLoanRemitPercent
                    .dEndorsementRemitPercent = objRemitIn.ReadLine
                    .dEndorseEach1 = objRemitIn.ReadLine
                    .cEndorseEach2 = objRemitIn.ReadLine
                    .cEndorseEach3 = objRemitIn.ReadLine
                    ' Only six lines are read here, and the sixth is the owner percent, replacing
                    ' the copy of the loan percent made above.
                    .dOwnerRemitPercent = objRemitIn.ReadLine
                End With
            End Using
        Catch excpError As Exception
            ' Any read or conversion error is only shown to the user, and the partly filled object
            ' is still returned.
            MsgBox(excpError.Message)
        Finally
            If objIn IsNot Nothing Then objIn.Close()
        End Try
        Return objUWRemit
    End Function

    Public Shared Sub SetUWRemittanceRates(theUWCode As String, theUWState As String, theUWArea As String)
        ' The folder is created here when missing. Other write errors are silently skipped.
        On Error Resume Next
        Dim sFn As String
        Dim myUWRem As UWRemittance
        ' The array has seven slots, 0 to 6, but slot 6 is never set, so only six values carry
        ' data.
        Dim OutFile(6) As String
        ' An empty code writes the legacy default file; otherwise the path is
        ' UnderwriterPath\code\[state\][area\]UWREMIT.DAT. An area is added even when the state is
        ' empty.
        If theUWCode = String.Empty Then
            sFn = TelteNex_Public_Variables.dataPath.UnderwriterPath & "Default Charges.DAT"
        Else
            sFn = TelteNex_Public_Variables.dataPath.UnderwriterPath & theUWCode & "\"
            If theUWState <> String.Empty Then
                sFn = sFn & theUWState & "\"
            End If
            If theUWArea <> String.Empty Then
                sFn = sFn & theUWArea & "\"
            End If
            sFn = sFn & "UWREMIT.DAT"
        End If

        myUWRem = FileInfo.Instance.UWRemittanceRates

        ' The values are written in the order GetUWRemittanceRates reads them (loan, endorsement,
        ' the three endorse-each values, then owner), and each number is turned into text
        ' implicitly.
        OutFile(0) = myUWRem.dLoanRemitPercent
        OutFile(1) = myUWRem.dEndorsementRemitPercent
        OutFile(2) = myUWRem.dEndorseEach1
        OutFile(3) = myUWRem.cEndorseEach2
        OutFile(4) = myUWRem.cEndorseEach3
        OutFile(5) = myUWRem.dOwnerRemitPercent
        myUWRem = Nothing

        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(sFn))
        System.IO.File.WriteAllLines(sFn, OutFile)

    End Sub

    Public Shared Function VerifyAndDeleteDirectory(sDirName As String, Optional bHideError As Boolean = False) As Boolean
        Dim bResult As Boolean
        Dim sTrimmedDirName As String
        Dim theException As System.Exception

        bResult = False

        sTrimmedDirName = Trim(sDirName)
        If String.IsNullOrEmpty(sTrimmedDirName) = True Then
            Return False
        End If

        ' One trailing backslash is removed before the path is passed to Directory.Delete.
        If Right(sTrimmedDirName, 1) = "\" Then
            sTrimmedDirName = Left(sTrimmedDirName, Len(sTrimmedDirName) - 1)
        End If

        Try
            If System.IO.Directory.Exists(sTrimmedDirName) = True Then
                ' Directory.Delete without the recursive flag fails on a directory that is not
                ' empty; that failure lands in the Catch and returns False.
                System.IO.Directory.Delete(sTrimmedDirName)
            End If
            ' True is also returned when the directory did not exist at all.
            bResult = True
        Catch theException
            If bHideError = False Then
                MsgBox("An error occurred deleting a directory." & vbNewLine & vbNewLine & "Error: " & Err.Number & vbNewLine & Err.Description & vbNewLine & vbNewLine & sDirName)
            End If
        End Try

        Return bResult

    End Function

    Public Shared Function VerifyAndDeleteFile(sFileName As String, Optional bHideError As Boolean = False) As Boolean
        Dim bResult As Boolean
        Dim sTrimmedFileName As String
        Dim theException As Exception

        bResult = False

        sTrimmedFileName = Trim(sFileName)
        If sTrimmedFileName <> String.Empty Then
            Try
                If System.IO.File.Exists(sTrimmedFileName) = True Then
                    System.IO.File.Delete(sTrimmedFileName)
                    ' Unlike VerifyAndDeleteDirectory, True means a file was actually deleted; a
                    ' blank name, a missing file or a failed delete all give False.
                    bResult = True
                End If
            Catch theException
                If bHideError = False Then
                    MsgBox("An error occurred deleting a file." & vbNewLine & vbNewLine & "Error: " & Err.Number & vbNewLine & Err.Description & vbNewLine & vbNewLine & sFileName)
                End If
            End Try
        End If

        Return bResult

    End Function
    Public Shared Function GetUWNameStateArea(ByVal sGetUWCode As String, ByVal sGetUWState As String, ByVal sGetUWArea As String) As String
        Dim sUWNameStateArea As String
        Dim sUWArea As String
        Dim UWCodeBLL As New CALMENO.BLL.UWCodesBLL(TelteNex_Public_Variables.dataPath.UnderwriterPath, TelteNex_Public_Variables.dbEngine)
        ' The looked-up record, or a freshly initialized one when nothing is found, is left in the
        ' shared FileInfo.Instance.entUWCode for other code to use.
        FileInfo.Instance.entUWCode = UWCodeBLL.GetRecord(sGetUWCode, sGetUWState, sGetUWArea)

        If FileInfo.Instance.entUWCode Is Nothing Then
            FileInfo.Instance.entUWCode = CALMENO.BLL.UWCodesBLL.Initialize
            GetUWNameStateArea = String.Empty
        Else
            sUWNameStateArea = FileInfo.Instance.entUWCode.UWNAME
            ' The result is the name, then a second line "STATE  AREA" when either part is set;
            ' Trim drops the gap when one is empty, so state "TX" with no area gives "TX".
            sUWArea = Trim(sGetUWState & "  " & sGetUWArea)
            If String.IsNullOrEmpty(sUWArea) = False Then
                sUWNameStateArea = sUWNameStateArea & vbNewLine & sUWArea
            End If
            GetUWNameStateArea = sUWNameStateArea
        End If
    End Function

    Public Shared Sub GetAgentRemittanceRates()
        Dim objBllCard As New CALMENO.BLL.CardsBLL(TelteNex_Public_Variables.dataPath.DatabasesPath, TelteNex_Public_Variables.dbEngine)
        Dim objEntCard = objBllCard.GetRecord(FileInfo.Instance.ccMaster.AGENTCODE)

        ' When the agent's card has AGNTREMIT set, its single AGNTUWRATE replaces the loan, owner
        ' and endorsement percentages on the shared rates object; the endorse-each values are left
        ' as they were.
        If objEntCard.AGNTREMIT = True Then
            FileInfo.Instance.UWRemittanceRates.dLoanRemitPercent = Convert.ToDouble(objEntCard.AGNTUWRATE.Value)
            FileInfo.Instance.UWRemittanceRates.dOwnerRemitPercent = Convert.ToDouble(objEntCard.AGNTUWRATE.Value)
            FileInfo.Instance.UWRemittanceRates.dEndorsementRemitPercent = Convert.ToDouble(objEntCard.AGNTUWRATE.Value)
        End If
    End Sub
    Public Shared Sub NextNumberSequence(ByRef sNextNumber As String, ByRef nNextNumber As Integer, ByVal sCurrentNumber As String, ByRef nCurrentNumber As Integer)
        ' Looking for an alphanumeric sequence of digits ending the string
        ' if found, create and place next number in the string as per the cases below
        ' if not found, add a sequential digit, starting with 1, to the end of the string
        ' Return the whole next number string in sNextNumber
        ' Return the sequential increment part of sNextNumber in nNextNumber

        Dim sDigit As String
        Dim sNumPart As String

        Dim nLenString As Short
        Dim nPosDigit As Short
        Dim nPosFirstNumDigit As Short
        Dim nPosLastNumDigit As Short
        Dim nPosNum As Short
        Dim nLenNum As Short

        Dim nIndex As Short

        ' The outputs are cleared before On Error Resume Next takes effect, so an empty input
        ' returns an empty string and zeros.
        sNextNumber = String.Empty
        nNextNumber = 0
        nCurrentNumber = 0

        On Error Resume Next

        nLenString = sCurrentNumber.Length
        If nLenString = 0 Then
            Exit Sub
        End If

        nPosDigit = 0
        nPosFirstNumDigit = 0
        ' Scans from the right: nPosFirstNumDigit marks the rightmost digit and nPosDigit moves
        ' left across that run of digits, stopping at the first non-digit before it. In "AB12C"
        ' the run is at positions 3 to 4.
        For nIndex = nLenString To 1 Step -1
            sDigit = Mid(sCurrentNumber, nIndex, 1)
            If Asc(sDigit) >= Asc("0") And _
       Asc(sDigit) <= Asc("9") Then
                If nPosDigit = 0 Then ' reset counters with consecutive digits
                    nPosFirstNumDigit = nIndex
                End If
                nPosDigit = nIndex
            Else
                If nPosFirstNumDigit > 0 Then
                    Exit For
                End If
            End If
        Next nIndex

        ' With no digit at all, a 1 is appended: "ABC" becomes "ABC1", with nCurrentNumber 0 and
        ' nNextNumber 1.
        If nPosFirstNumDigit = 0 Then ' not found
            nCurrentNumber = 0
            nNextNumber = nCurrentNumber + 1
            sNextNumber = sCurrentNumber & CStr(nNextNumber)
            Exit Sub
        End If

        If nPosDigit = 1 And nPosFirstNumDigit = nLenString Then
            'only digits, increment
            nCurrentNumber = Val(sCurrentNumber)
            nNextNumber = nCurrentNumber + 1
            sNextNumber = CStr(nNextNumber)
            ' Zeros are added in front until the original width is reached: "0099" gives 100 and
            ' becomes "0100"; "99" becomes "100" because the result is already wider.
            For nIndex = Len(sNextNumber) To Len(sCurrentNumber) - 1
                sNextNumber = "0" & sNextNumber ' add leading zeros, if any
            Next nIndex
        ElseIf nPosDigit = 1 Then
            ' only digits and then other characters, increment
            sNumPart = Left(sCurrentNumber, nPosFirstNumDigit)
            nLenNum = Len(sNumPart)
            nCurrentNumber = Val(sNumPart)
            nNextNumber = nCurrentNumber + 1
            sNumPart = CStr(nNextNumber)
            For nIndex = Len(sNumPart) To nLenNum - 1
                sNumPart = "0" & sNumPart ' add leading zeros, if any
            Next nIndex
            sNextNumber = sNumPart & Mid(sCurrentNumber, nPosFirstNumDigit + 1)
        Else
            ' digits not immediately inside other characters, increment
            sNumPart = Mid(sCurrentNumber, nPosDigit, nPosFirstNumDigit - nPosDigit + 1)
            nLenNum = Len(sNumPart)
            nCurrentNumber = Val(sNumPart)
            nNextNumber = nCurrentNumber + 1
            sNumPart = CStr(nNextNumber)
            For nIndex = Len(sNumPart) To nLenNum - 1
                sNumPart = "0" & sNumPart ' add leading zeros, if any
            Next nIndex
            sNextNumber = Mid(sCurrentNumber, 1, nPosDigit - 1) & sNumPart & _
                          Mid(sCurrentNumber, nPosFirstNumDigit + 1)
        End If
    End Sub
End Class

''' <summary>
''' Holds one set of remittance rates. sFileName names the last file read, or is empty when none was
''' found. dEndorseEach1 is a Double while the other two endorse-each fields are Decimal, which
''' matches the conversions in the legacy reader.
''' </summary>
Public Class UWRemittance
    Public sFileName As String
    Public dEndorseEach1 As Double
    Public cEndorseEach2 As Decimal
    Public cEndorseEach3 As Decimal
    Public dLoanRemitPercent As Double
    Public dEndorsementRemitPercent As Double
    Public dOwnerRemitPercent As Double
    Public bREMFileExists As Boolean
End Class
