''' <summary>
''' Holds the data for submitting an order. Its string properties start as empty strings rather than
''' Nothing, while the product ID list and the document list stay Nothing until a caller assigns
''' them.
''' </summary>
Public Class AmTrustSubmitOrderRequest
    Public Property CCMasterID As Long
    Public Property emailAddress As String = String.Empty
    Public Property ClientID As Short
    Public Property TransactionTypeId As String = String.Empty
    Public Property PropertyTypeId As String = String.Empty
    Public Property LoanTypeId As String = String.Empty
    Public Property Comments As String = String.Empty
    Public Property productIDList As List(Of String)
    Public Property NeedByDate As String = String.Empty
    Public Property amtrustDocList As List(Of AmtrustDocument)
End Class
