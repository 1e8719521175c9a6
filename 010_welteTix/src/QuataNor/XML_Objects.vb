' Defines two serializable classes that hold only auto-implemented String properties and have no
' methods, so they share no state and need no call order.
Namespace QuataNor
''' <summary>
''' Every property starts as Nothing until set, so code reading these values must allow for unset
''' fields; the Serializable attribute lets runtime serializers copy each property's hidden backing
''' field.
''' </summary>
<Serializable()> Public Class OwnerAttorney
    Public Property ID() As String
    Public Property Contact() As String
    Public Property ContactTitle() As String
    Public Property Description() As String
    Public Property EmailAddress() As String
    Public Property EmailAddress2() As String
    Public Property Address() As String
    Public Property Address2() As String
    Public Property City() As String
    Public Property State() As String
    Public Property Zip() As String
    Public Property Mobile() As String
    Public Property Phone() As String
    ''' <summary>
    ''' Identifiers are held as String, so leading zeros and non-numeric characters are kept exactly
    ''' as given.
    ''' </summary>
    Public Property NMLSID() As String
    Public Property STLicenseID() As String
    Public Property ContactNMLSID() As String
    Public Property ContactSTLicenseID() As String
    Public Property InsuredClause() As String
    Public Property AlphaID() As String
End Class
''' <summary>
''' Has the same members as OwnerAttorney but is a separate type, so neither can be passed where the
''' other is expected, and a property added to one is not added to the other.
''' </summary>
<Serializable()> Public Class SettlementService
    Public Property ID() As String
    Public Property Contact() As String
    Public Property ContactTitle() As String
    Public Property Description() As String
    Public Property EmailAddress() As String
    Public Property EmailAddress2() As String
    Public Property Address() As String
    Public Property Address2() As String
    Public Property City() As String
    Public Property State() As String
    Public Property Zip() As String
    Public Property Mobile() As String
    Public Property Phone() As String
    Public Property NMLSID() As String
    Public Property STLicenseID() As String
    Public Property ContactNMLSID() As String
    Public Property ContactSTLicenseID() As String
    Public Property InsuredClause() As String
    Public Property AlphaID() As String
End Class
''''Namespace end
End Namespace
''''Namespace end
