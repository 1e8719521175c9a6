Public Class SubmitRequest
    Public productType As Integer
    Public propertyType As Integer
    Public municipalTypes As Integer
    Public transactionType As Integer
    Public NeedBy As Date
    Public ccMasterID As Long
    Public ClientID As Integer

    Public fileNo As String
    Public emailAddress As String
    Public userID As String
    Public stateID As String
    ''' <summary>
    ''' Holds the whole town record rather than just a key string; the key itself is
    ''' townKey.townKey.
    ''' </summary>
    Public townKey As CATICTown 'This is the jst exact town object being returned from the service

    Public comments As String
    Public documentIds As List(Of Long)

    'fields that are nessasary for the Order Summary
    Public closingDate As Date
End Class
