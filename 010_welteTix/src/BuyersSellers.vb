''' <summary>
''' Plain holder of a party's name parts, full name, address, phones, email and TIN as public
''' strings, plus four flags for which name parts are present; nothing keeps fullName or the flags
''' in step with the parts.
''' </summary>
Public Class BuyersSellers
    Public firstName As String
    Public middleName As String
    Public lastName As String
    Public suffixName As String
    Public fullName As String
    Public foreign As String
    Public street As String
    Public city As String
    Public state As String
    Public zip As String
    Public flag As String
    Public order As String
    Public joining As String
    Public attach As String
    Public email As String
    Public work As String
    Public cell As String
    Public home As String
    Public TIN As String
    Public hasfirstName As Boolean
    Public hasMiddleName As Boolean
    Public hasLastName As Boolean
    Public hasSuffix As Boolean
End Class
