' Holds company address, serial and tax details alongside a parallel set of branch fields, and can
' fill the branch set from the company values, building on the inherited CompanyInfoClass.
Imports System.Runtime.InteropServices
Imports dalreZa.CompanyOptions

''' <summary>
''' Exposes the class to COM clients, so its public fields can be read and set from COM code.
''' </summary>
<ComVisible(True)>
Public Class CompanyInformation : Inherits CompanyInfoClass

    Public CompanyCity As String
    Public CompanyState As String
    Public CompanyZip As String
    Public CompanySerial As String
    ''' <summary>
    ''' Only these two fields start with values; every other string field here is Nothing until
    ''' assigned.
    ''' </summary>
    Public CompanyPersonalities As Integer = 0
    Public CompanyTaxIDNumber As String = String.Empty

    Public BranchName As String
    Public BranchAgent As String
    Public BranchStreet1 As String
    Public BranchStreet2 As String
    ''' <summary>
    ''' The combined line and the separate city, state and ZIP fields below are stored
    ''' independently, and nothing keeps them in step.
    ''' </summary>
    Public BranchCityStateZIP As String
    Public BranchCity As String
    Public BranchState As String
    Public BranchZip As String
    Public BranchCounty As String
    Public BranchPhone1 As String
    Public BranchPhone2 As String
    Public BranchSerial As String

    ''' <summary>
    ''' Copies the company name, address, county, first phone and serial into the branch fields.
    ''' BranchPhone2 is not touched and keeps whatever it held.
    ''' </summary>
    Public Sub SetBranchNameAddressEqualCompany()
        ' These source values come from members not declared in this class.
        BranchName = CompanyName
        BranchAgent = CompanyAgent
        BranchStreet1 = CompanyStreet1
        BranchStreet2 = CompanyStreet2
        BranchCityStateZIP = CompanyCityStateZip

        Me.BranchCity = Me.CompanyCity
        Me.BranchState = Me.CompanyState
        Me.BranchZip = Me.CompanyZip

        Me.BranchCounty = Me.CompanyCounty
        Me.BranchPhone1 = Me.CompanyPhone1
        Me.BranchSerial = Me.CompanySerial

    End Sub

End Class
