Public Class AmTrustJacketRequest
    Public emailAddress As String
    Public ClientID As Integer
    Public CCMasterID As Long

    Public agency As String

    Public StateID As String

    Public fileno As String

    Public typeproperty As String

    Public letterTypeValue As String

    Public letterTypeName As String

    Public typestatcode As String
    Public typeinsuredclause As String
    Public isLender As Boolean
    ''' <summary>
    ''' Endorsements chosen for the jacket go with the request.
    ''' </summary>
    Public endorsementsList As List(Of EndorstmentListValue)

End Class

Public Class AmTrustJacketResponse

    Public Property hasErrors As Boolean
    Public Property errorDescription As String

    ''' <summary>
    ''' The jacket content comes back as a string; hasErrors and errorDescription report failure.
    ''' </summary>
    Public Property jacketBytes As String

    Public Property jacketType As String

    Public Property jacketDocumentName As String

    Public Property jacketNumber As String

End Class

''' <summary>
''' One endorsement chosen for a jacket, in the endorsement lists of the AmTrust and WFG jacket
''' requests: the endorsement's name and value as the partner lists them.
''' </summary>
Public Class EndorstmentListValue
    Public Property Name As String
    Public Property Value As String
End Class
