' Holds the data sent and received for a jacket request. The request gives the client, file,
' letter and type codes, and the endorsements. The response gives either an error or the jacket
' document with its type, name and number.
Imports Telerik.WinControls.UI

Public Class WFGJacketRequest
    Public EmailAddress As String
    Public ClientID As Integer
    Public CCMasterID As Long

    Public Agency As String
    Public StateID As String
    Public Fileno As String

    Public Typeproperty As String 'AP,AR,LP,LR
    Public LetterTypeValue As String 'LET,OO
    Public LetterTypeName As String 'ALT A,ALTA, '1,OWN.
    Public Typestatcode As String 'ALTA,1-PB,4-PASS,6-LOAN,RS,LE
    Public Typeinsuredclause As String 'ALTA,2,5,New
    Public IsLender As Boolean 'Lender Letter or OO

    Public EndorsementsList As List(Of EndorstmentListValue)

End Class
''' <summary>
''' The caller checks HasErrors first and reads ErrorDescription when it is set; the jacket fields
''' are used otherwise.
''' </summary>
Public Class WFGJacketResponse
    Public Property HasErrors As Boolean
    Public Property ErrorDescription As String
    ''' <summary>
    ''' The jacket content comes back as a String, not a byte array.
    ''' </summary>
    Public Property JacketBytes As String
    Public Property JacketType As String
    Public Property JacketDocumentName As String
    Public Property JacketNumber As String
End Class
