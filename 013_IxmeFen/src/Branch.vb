''' <summary>
''' Holds one branch's name, address, phone and serial as text. SetBranchNameAddressEqualCompany
''' copies these from the shared ccApp.CompanyInfo and companySerial values. It splits the combined
''' city/state/ZIP line into separate city, state and ZIP through
''' StateNamesRoutines.DecodeCityStateZIP, which receives three local strings to fill. BranchPhone2
''' is not assigned by that method.
''' </summary>
Public Class Branch
    Public BranchName As String
    Public BranchAgent As String
    Public BranchStreet1 As String
    Public BranchStreet2 As String
    Public BranchCityStateZIP As String
    Public BranchCity As String
    Public BranchState As String
    Public BranchZip As String
    Public BranchCounty As String
    Public BranchPhone1 As String
    Public BranchPhone2 As String
    Public BranchSerial As String
    Public Sub SetBranchNameAddressEqualCompany()
        BranchName = ccApp.CompanyInfo.CompanyName
        BranchAgent = ccApp.CompanyInfo.CompanyAgent
        BranchStreet1 = ccApp.CompanyInfo.CompanyStreet1
        BranchStreet2 = ccApp.CompanyInfo.CompanyStreet2
        BranchCityStateZIP = ccApp.CompanyInfo.CompanyCityStateZip
        Dim citi As String = ""
        Dim stati As String = ""
        Dim zipi As String = ""
        StateNamesRoutines.DecodeCityStateZIP(citi, stati, zipi, ccApp.CompanyInfo.CompanyCityStateZip)
        BranchCity = citi
        BranchState = stati
        BranchZip = zipi
        BranchCounty = ccApp.CompanyInfo.CompanyCounty
        BranchPhone1 = ccApp.CompanyInfo.CompanyPhone1
        BranchSerial = companySerial

    End Sub

End Class
