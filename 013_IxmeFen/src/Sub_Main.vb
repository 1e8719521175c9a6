' Startup code that loads configuration, user and branch settings, then prepares the selected
' branch's data paths, company settings, license details, database engine and theme.
' LoadApplication drives the sequence and sets Initialized only when every step succeeds. The
' steps share module-level state (personalOptions, branchesAll, ccBranch, dataPath, ccApp), so
' each one depends on values set by the one before it.
Imports System.Configuration
Imports dalreZa

Module Sub_Main

    <STAThread>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.DoEvents()
    End Sub

    Public Sub LoadApplication()
        Try
            ' A missing key makes .ToString fail on Nothing; the catch below rethrows the
            ' exception to the caller.
            BrariZaAPI = ConfigurationManager.AppSettings("BrariZaAPI").ToString

            ' This must run before the loop, which reads the branchesAll and personalOptions
            ' values set here.
            GetPersonalSettings()

            For Each br As Branches.Branch In branchesAll.Branches
                ' The name match ignores case, and the first matching branch wins.
                If String.Compare(personalOptions.MRUCompany, br.name, True) = 0 Then
                    ccBranch = br
                    Exit For
                End If
            Next
            ' With no matching branch, nothing else loads and Initialized stays unchanged.
            If ccBranch Is Nothing Then Exit Sub
            ' The order matters: dbNames, the company settings and the license lookup all read
            ' dataPath.
            dataPath = New DataPaths(ccBranch.Path)
            dbNames = New DatabaseNames(dataPath)
            GetCompanySettings()
            GetLicenseInfo(dataPath.CompanyFolderPath)


            dbEngine = New CALMENO.DAL.DBF.DbRoutines
            dbEngine.InitializeCodebase(dataPath.DatabasesPath)

            SelnoTor.Themes.Themes.SetTheme(ccBranch.BrariZaUser)
            Initialized = True

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub GetLicenseInfo(path As String)
        ' The file name is appended directly, so path must already end with a separator.
        If IO.File.Exists($"{path}COMPANY.LF") Then
            Try
                Dim objLFile As New SKCLNET.LFile
                objLFile.LFOpenFlags = SKCLNET.SKLFOPENFLAGS.SKLFOPEN_OPENNORMAL
                objLFile.LFType = SKCLNET.SKLFTYPES.SKLF_CLCM
                objLFile.LFPassword = "LICENSE_FILE_PASSWORD"
                objLFile.CPAlgorithm = 65536
                objLFile.CPTolerance = 20
                objLFile.LFName = $"{path}COMPANY.LF"


                ' A zero handle means the file did not open, so no fields are filled in, but
                ' LFClose still runs.
                If objLFile.LFHandle <> 0 Then
                    Dim SerialNumber = objLFile.SerialText.Trim
                    ' With two or more hyphens, only the last one is removed, e.g. "AB-12-34"
                    ' becomes "AB-1234".
                    If SerialNumber.Split("-"c).Length - 1 > 1 Then
                        Dim intHyphenIndex = SerialNumber.LastIndexOf("-"c)
                        SerialNumber = SerialNumber.Substring(0, intHyphenIndex) & SerialNumber.Substring(intHyphenIndex + 1)
                    End If

                    With ccApp.CompanyInfo
                        .CompanyName = objLFile.RegCompany
                        .CompanyStreet1 = objLFile.RegAddress1
                        .CompanyStreet2 = objLFile.RegAddress2
                        .CompanyCityStateZip = objLFile.RegAddress3
                        Dim City = ""
                        Dim State = ""
                        Dim Zip = ""
                        StateNamesRoutines.DecodeCityStateZIP(City, State, Zip, .CompanyCityStateZip)
                        companySerial = SerialNumber
                    End With
                End If
                objLFile.LFClose()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Public Sub GetCompanySettings()
        ' This replaces ccApp entirely, so it must run before GetLicenseInfo writes into
        ' ccApp.CompanyInfo.
        ccApp = dalreZa.CompanyOptions.GetSettings(dataPath.CompanyFolderPath)
    End Sub

    Public Sub GetPersonalSettings()
        Dim path = String.Empty

        personalOptions = dalreZa.TelteNex.GetSettings()
        branchesAll = dalreZa.Branches.GetSettings()
    End Sub

End Module
