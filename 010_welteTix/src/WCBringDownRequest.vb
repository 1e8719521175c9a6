''' <summary>
''' Holds a WC bringdown request's order, event, product type, comments, dates and email as plain
''' auto-properties.
''' </summary>
Public Class WCBringDownRequest
    Public Property orderID As String

    Public Property eventID As Integer
    Public Property ProductType As String
    Public Property comments As String
    Public Property closingDate As DateTime
    Public Property updateRequestDate As DateTime

    Public Property emailID As String

End Class
