' Locates an underwriter's premium rate files and moves premium-calculation inputs and results
' between the title lender and owner entities and the shared FileInfo.Instance.premCalcData.
' PremiumFilesExist has to run before the notes or remittance files are used. It searches for
' PREMIUMS.DAT from the most specific underwriter, state and area folder up to the underwriter
' root, and records the rate, notes and remittance file names in shared fields of PremiumCalc,
' RemittanceCalculator and FileInfo.Instance. SetPremCalcFromTILenderOwners loads the calculation
' inputs from the entities, and SetTILenderOwnersFromPremCalc writes inputs and computed premiums
' and remittances back. The remaining functions supply a fixed code list and message texts.
Imports System.IO
Imports CALMENO.COM.Model

Public Class PremiumCalculator

#Region "PremiumCalculator Module"

    ''' <summary>
    ''' One PremCalculation, created when the class is first used and shared by every caller.
    ''' </summary>
    Public Shared premCalc As New CALMENO.COM.Model.PremCalculation


#Region "Make Rate File Path based on Underwriter, State and Area"
    ''' <summary>
    ''' Each segment is appended only when every segment before it is non-empty, so ("AB", "", "X")
    ''' yields UnderwriterPath &amp; "AB\" and the area is ignored; an empty code returns the bare
    ''' UnderwriterPath. Any added segment ends in "\", so callers append a file name directly.
    ''' </summary>
    Shared Function MakeRateFilesPath(sUWCode As String, sUWState As String, sUWArea As String) As String
        'Purpose: create the file path at UnderwriterPath based on UWCode, UWState and UWArea
        '-----------------------------------------------------------------------------------------------------------
        Dim sPath$ = dataPath.UnderwriterPath
        '
        On Error Resume Next
        '
        If sUWCode <> String.Empty Then
            sPath &= sUWCode & "\"
            If sUWState <> String.Empty Then
                sPath &= sUWState & "\"
                If sUWArea <> String.Empty Then
                    sPath &= sUWArea & "\"
                End If
            End If
        End If
        '
        Return sPath
        '
    End Function
#End Region

    Shared Function GetRateCodes() As List(Of Tuple(Of Short, String))
        ' Thirteen (code, label) pairs: Item1 is the numeric rate code and Item2 the text shown
        ' for it.
        Return New List(Of Tuple(Of Short, String))({
            New Tuple(Of Short, String)(1, "1 - Mortgage Policy"),
            New Tuple(Of Short, String)(2, "2 - Mortgage Timeshare"),
            New Tuple(Of Short, String)(3, "3 - Owners Policy"),
            New Tuple(Of Short, String)(4, "4 - Owners Timeshare"),
            New Tuple(Of Short, String)(5, "5 - Simultaneous - Owners & Leasehold"),
            New Tuple(Of Short, String)(6, "6 - Simultaneous - 2 Owners"),
            New Tuple(Of Short, String)(7, "7 - Simultaneous Issue"),
            New Tuple(Of Short, String)(8, "8 - Substitution"),
            New Tuple(Of Short, String)(9, "9 - Construction"),
            New Tuple(Of Short, String)(10, "10 - Mortgage Policy at Owners Rates"),
            New Tuple(Of Short, String)(11, "11 - 2nd Mortgage at 2nd Rates"),
            New Tuple(Of Short, String)(12, "12- Refinance Loan Policy"),
            New Tuple(Of Short, String)(13, "13 - 2nd Mtg Policy with Owners and 1st Mtg")
        })
    End Function


#Region "Build Disclaimer for Remittance based on UW Type Code"
    Shared Function UWRemittanceTypeDescription() As String
        Dim sReturn$
        ' The option comes from the current file's underwriter entity; with no On Error handler
        ' here, a failed cast or a missing entity raises to the caller.
        With CType(FileInfo.Instance.entUWCode, CALMENO.DAL.EDMX.UWCODE)
            Select Case .REMITOPT
                Case 0
                    sReturn = "Remittance based on Premium Calculator"
                Case 1
                    sReturn = "Remittance based on Premium Calculator with User Loan Risk Premium times %"
                Case 2
                    sReturn = "Remittance based on User Loan and Owner Risk Premium times %"
                Case Else
                    ' Unlisted options still get a readable line, e.g. 5 gives "Remittance based
                    ' on Type Code 5".
                    sReturn = "Remittance based on Type Code " & CInt(.REMITOPT)
            End Select
        End With
        '
        Return sReturn
        '
    End Function
#End Region

    Shared Function PremCalcErrorMessages(ByVal errorcode As Short) As String
        'Purpose: display a message based on the error code
        '-----------------------------------------------------------------------------------------------------------
        '
        On Error Resume Next
        '
        Select Case errorcode
            ' Negative codes concern the rate file and estate code. The hundreds of each positive
            ' code line up with the rate codes in GetRateCodes: 810 is a Substitution message and
            ' rate code 8 is Substitution, and 1210 and 1290 belong to rate code 12, Refinance.
            Case -1
                PremCalcErrorMessages = "-1: Error in Rate File.."
            Case -2
                PremCalcErrorMessages = "-2: Invalid Type Estate code.."
            Case 53
                PremCalcErrorMessages = "53: Error 53"
            Case 100
                PremCalcErrorMessages = "100: Mortgage Coverage not specified.."
            Case 110
                PremCalcErrorMessages = "110: Extension Prior Balance more than Mortgage Policy.."
            Case 200
                PremCalcErrorMessages = "200: Mortgage Coverage timeshare not specified.."
            Case 300
                PremCalcErrorMessages = "300: Owner's Coverage not specified.."
            Case 310
                PremCalcErrorMessages = "310: Extension Prior Balance more than Owners Policy.."
            Case 400
                PremCalcErrorMessages = "400: Owner's Coverage timeshare not specified.."
            Case 500
                PremCalcErrorMessages = "500: Owner's Coverage SI not specified.."
            Case 520
                PremCalcErrorMessages = "520: Leasehold Policy not specified.."
            Case 600
                PremCalcErrorMessages = "600: SI of Two Owner's - Owners not specified.."
            Case 610
                PremCalcErrorMessages = "610: SI of Two Owner's - Second Owners not specified.."
            Case 700
                PremCalcErrorMessages = "700: SI - Owners not specified.."
            Case 720
                PremCalcErrorMessages = "720: SI - Mortgage not specified.."
            Case 810
                PremCalcErrorMessages = "810: Mortgage Substitution - Prev Policy not specified.."
            Case 900
                PremCalcErrorMessages = "900: No Rates for Construction Loans.."
            Case 920
                PremCalcErrorMessages = "920: Construction Loan - Mortgage not specified.."
            Case 930
                PremCalcErrorMessages = "930: Construction Loan - Owner's not specified.."
            Case 1000
                PremCalcErrorMessages = "1000: Mortgage Coverage not specified.."
            Case 1100
                PremCalcErrorMessages = "1100: No Special 2nd Mortgage Rates.."
            Case 1120
                PremCalcErrorMessages = "1120: Mortgage Coverage not specified.."
            Case 1200
                PremCalcErrorMessages = "1200: Mortgage Coverage not specified.."
            Case 1210
                PremCalcErrorMessages = "1210: Prior Loan Policy not specified.."
            Case 1290
                PremCalcErrorMessages = "1290: Refinance Loan Policies not applicable.."
            ' Unknown codes are echoed, e.g. 42 gives "Error 42: Undefined..".
            Case Else
                PremCalcErrorMessages = "Error " & errorcode & ": Undefined.."
        End Select
        '
    End Function
    ''' <summary>
    ''' Returns the whole notes file named by PremiumCalc.premiumNotesFileName, which
    ''' PremiumFilesExist sets beside the PREMIUMS.DAT it found. The result is empty when the file
    ''' is absent or no name has been set, since File.Exists is false for an empty name.
    ''' </summary>
    Shared Function PremiumCalculationNotes() As String
        'Purpose:   get notes from the Rates directory specified by the UW Code
        '           those notes have instructions for what to enter and meaning of premium calculation output
        '-----------------------------------------------------------------------------------------------------------
        Dim sReturn$ = String.Empty
        '
        If File.Exists(PremiumCalc.premiumNotesFileName) Then
            Using sr As StreamReader = New StreamReader(PremiumCalc.premiumNotesFileName)
                sReturn = sr.ReadToEnd
            End Using
        End If
        '
        Return sReturn
        '
    End Function

    ''' <summary>
    ''' Example: for code "AB", state "FL" and area "N", the search tries UnderwriterPath\AB\FL\N\,
    ''' then \AB\FL\, then \AB\, then the root, and the first folder holding PREMIUMS.DAT wins.
    ''' </summary>
    Shared Function PremiumFilesExist(ByVal sUWCode As String, ByVal sUWState As String, ByVal sUWArea As String) As Boolean
        Dim bReturn As Boolean = False
        Dim sFileName$, sNotesFileName$, sPath$
        '
        On Error Resume Next

        ' All five results are cleared first, so values from an earlier underwriter never survive
        ' a failed search or a folder without a remittance file.
        PremiumCalc.premiumRateFileName = String.Empty
        PremiumCalc.premiumNotesFileName = String.Empty
        RemittanceCalculator.remittanceRateFileName = String.Empty
        FileInfo.Instance.UWRemittanceRates.sFileName = String.Empty
        FileInfo.Instance.UWRemittanceRates.bREMFileExists = False
        '
        sFileName = "PREMIUMS.DAT"
        sPath = MakeRateFilesPath(sUWCode, sUWState, sUWArea) & sFileName
        PremiumCalc.premiumRateFileName = sPath

        ' Check if file exists in current path
        If Not File.Exists(sPath) Then
            sPath = MakeRateFilesPath(sUWCode, sUWState, String.Empty) & sFileName
            PremiumCalc.premiumRateFileName = sPath
            ' if file exists at parent path above, get new path
            If Not File.Exists(sPath) Then
                sPath = MakeRateFilesPath(sUWCode, String.Empty, String.Empty) & sFileName
                PremiumCalc.premiumRateFileName = sPath
                ' Check if file exists at parent path above, get new path
                If Not File.Exists(sPath) Then
                    sPath = dataPath.UnderwriterPath & sFileName
                    PremiumCalc.premiumRateFileName = sPath
                    ' if file not exists at grand parent, then exit as false
                    If Not File.Exists(sPath) Then
                        ' On failure the function returns False while premiumRateFileName still
                        ' holds the root path it tried last.
                        Exit Function
                    End If
                End If
            End If
        End If
        '
        ' if file is found, then get file info to create other files
        bReturn = True
        PremiumCalc.premiumRateFileName = sPath
        ' DirectoryInfo is built on the file path so that Parent is the folder holding
        ' PREMIUMS.DAT; the notes and remittance files are looked for only there, not along the
        ' fallback chain.
        Dim di As New DirectoryInfo(PremiumCalc.premiumRateFileName)
        '
        PremiumCalc.premiumNotesFileName = di.Parent.FullName & "\PREMIUMS.txt"
        ' Remittance filename - based on underwriter code
        sNotesFileName = di.Parent.FullName & "\PREMIUMS.REM"
        ' The notes name is set whether or not PREMIUMS.txt exists, but the remittance name is
        ' stored, in all three places, only when PREMIUMS.REM is present.
        If File.Exists(sNotesFileName) Then
            ' Set Info File UserWriter remittance information 
            FileInfo.Instance.UWRemittanceRates.sFileName = sNotesFileName
            FileInfo.Instance.UWRemittanceRates.bREMFileExists = True

            RemittanceCalculator.remittanceRateFileName = sNotesFileName
        End If
        '
        Return bReturn
        '
    End Function

    ''' <summary>
    ''' Reissue age and amount come from the owner record and fall back to the lender record when
    ''' the owner value is zero, so a reissue entered only on the lender still reaches the
    ''' calculation.
    ''' </summary>
    Shared Sub SetPremCalcFromTILenderOwners()
        With FileInfo.Instance.premCalcData
            ' Set variables from TITLE INITIALS Tables to proper variables 
            .policyTypeEstateCode = FileInfo.Instance.entTILenders.CALCTECODE
            .extensionDiscount = CInt(FileInfo.Instance.entTILenders.EXTENDIS)
            .extensionIncrease = FileInfo.Instance.entTILenders.EXTENINC
            .leaseholdAmount = FileInfo.Instance.entTILenders.LEASEAMT
            .mortgagePolicyAmount = FileInfo.Instance.entTILenders.COVERAGE
            .mortgagePolicyNo = FileInfo.Instance.entTILenders.POLICYNO
            .newHomeDiscount = FileInfo.Instance.entTIOwners.HOMEDISCNT
            .newHomeDiscountCoverage = FileInfo.Instance.entTIOwners.HOMECOVER
            .ownersPolicyAmount = FileInfo.Instance.entTIOwners.COVERAGE
            .ownersPolicyNo = FileInfo.Instance.entTIOwners.POLICYNO
            .reIssuePolicyAge = FileInfo.Instance.entTIOwners.REISSUEYRS
            If .reIssuePolicyAge = 0 Then .reIssuePolicyAge = FileInfo.Instance.entTILenders.REISSUEYRS
            .reIssuePolicyAmount = FileInfo.Instance.entTIOwners.REISSUEAMT
            If .reIssuePolicyAmount = 0.0 Then .reIssuePolicyAmount = FileInfo.Instance.entTILenders.REISSUEAMT
            .secondOwnersAmount = FileInfo.Instance.entTIOwners.OWN2COVER
            .substitutionPolicyAge = FileInfo.Instance.entTILenders.SUBSTYRS
            .substitutionPolicyAmount = FileInfo.Instance.entTILenders.SUBSTAMT
        End With
    End Sub

    ''' <summary>
    ''' Endorsement lists are 1-based: the count is raised, one placeholder is appended to each of
    ''' the four parallel lists, and slot nEndorsementItems is then overwritten. That index is valid
    ''' only if each list held one more entry than the count before the call, such as an unused
    ''' entry at index 0.
    ''' </summary>
    Shared Sub BuildPremCalcDataEndorsementsTable(cEndorseRemitOn As Decimal, endorsement As CALMENO.DAL.EDMX.Models.Endorsement, setlChrgs As CALMENO.DAL.EDMX.SETLCHRG)
        'Purpose: Populate the Endorsement Data table 
        '-----------------------------------------------------------------------------------------------------------
        With FileInfo.Instance.premCalcData
            .nEndorsementItems = .nEndorsementItems + 1 'common loop control count
            .sEndorsementNames.Add("") : .cEndorsementCharges.Add(-1) : .iEndorsementRemitTypes.Add(-1) : .rEndorsementPcts.Add(-1)
            .sEndorsementNames(.nEndorsementItems) = setlChrgs.SITMDESC
            .cEndorsementCharges(.nEndorsementItems) = cEndorseRemitOn
            ' The endorsement is cast to ENDORSEMNT; its TYPE and PERCENT fill the remit type and
            ' percent slots.
            .iEndorsementRemitTypes(.nEndorsementItems) = CType(endorsement, CALMENO.DAL.EDMX.ENDORSEMNT).TYPE
            .rEndorsementPcts(.nEndorsementItems) = CType(endorsement, CALMENO.DAL.EDMX.ENDORSEMNT).PERCENT.Value

            ' A negative REMITON replaces the percent with its magnitude after Convert.ToInt32
            ' rounding, e.g. -3.0 gives 3.
            If CType(endorsement, CALMENO.DAL.EDMX.ENDORSEMNT).REMITON < 0.0 Then
                .rEndorsementPcts(.nEndorsementItems) = Math.Abs(Convert.ToInt32(CType(endorsement, CALMENO.DAL.EDMX.ENDORSEMNT).REMITON))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reverses SetPremCalcFromTILenderOwners and also writes the computed premiums and
    ''' remittances. Reissue age and amount go to both records, so a value taken from the lender
    ''' fallback is stored on the owner record too.
    ''' </summary>
    Shared Sub SetTILenderOwnersFromPremCalc()
        With FileInfo.Instance.premCalcData
            FileInfo.Instance.entTIOwners.HOMEDISCNT = .newHomeDiscount
            FileInfo.Instance.entTIOwners.HOMECOVER = .newHomeDiscountCoverage
            FileInfo.Instance.entTIOwners.OWN2COVER = .secondOwnersAmount
            FileInfo.Instance.entTIOwners.PREMIUM = .ownersPolicyPremium
            FileInfo.Instance.entTIOwners.REMITTANCE = .ownersRemittance
            FileInfo.Instance.entTIOwners.REISSUEYRS = .reIssuePolicyAge
            FileInfo.Instance.entTIOwners.REISSUEAMT = .reIssuePolicyAmount
            ' Lenders file
            FileInfo.Instance.entTILenders.CALCTECODE = .policyTypeEstateCode
            FileInfo.Instance.entTILenders.EXTENDIS = CInt(.extensionDiscount)
            FileInfo.Instance.entTILenders.EXTENINC = .extensionIncrease
            FileInfo.Instance.entTILenders.LEASEAMT = .leaseholdAmount
            FileInfo.Instance.entTILenders.SUBSTYRS = .substitutionPolicyAge
            FileInfo.Instance.entTILenders.SUBSTAMT = .substitutionPolicyAmount
            FileInfo.Instance.entTILenders.REISSUEYRS = .reIssuePolicyAge
            FileInfo.Instance.entTILenders.REISSUEAMT = .reIssuePolicyAmount
            FileInfo.Instance.entTILenders.PREMIUM = .mortgagePolicyPremium
            FileInfo.Instance.entTILenders.REMITTANCE = .loanRemittance
        End With

    End Sub

#End Region

End Class
