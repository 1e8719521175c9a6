' Holds one more party record with the same nineteen string properties as the other classes here,
' so code that copies fields between them must map each property by name.
Namespace QuataNor
''' <summary>
''' With Serializable, formatters store the backing field of each auto-property, so renaming a
''' property breaks reading data saved before the change.
''' </summary>
<Serializable()>
Public Class BuyerAttorney
    Public Property ID As String
    Public Property Contact As String
    Public Property ContactTitle As String
    Public Property Description As String
    Public Property EmailAddress As String
    Public Property EmailAddress2 As String
    Public Property Address As String
    Public Property Address2 As String
    Public Property City As String
    Public Property State As String
    Public Property Zip As String
    Public Property Mobile As String
    Public Property Phone As String
    Public Property NMLSID As String
    Public Property STLicenseID As String
    Public Property ContactNMLSID As String
    Public Property ContactSTLicenseID As String
    Public Property InsuredClause As String
    Public Property AlphaID As String
End Class
End Namespace
