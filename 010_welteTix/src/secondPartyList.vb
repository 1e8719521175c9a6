''' <summary>
''' Holds one party's name, street line, county, city, state code, license state, role id, postal
''' code and id as plain strings that default to Nothing.
''' </summary>
Public Class secondPartyList

  Public Property PartyName As String
  Public Property AddressLineText As String
  Public Property CountyName As String
  Public Property CityName As String
  Public Property StateCode As String
  Public Property LicenseState As String
  Public Property SecondPartyRoleId As String
  Public Property PostalCode As String
  Public Property PartyId As String

End Class
