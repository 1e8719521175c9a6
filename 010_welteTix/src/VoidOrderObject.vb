' Defines data-contract types for the body of an order void request and for parts of its response.
' AgOrderVoidRoot is a flat set of id members plus a nested void object whose single member is the
' Boolean request. The response classes nest parties, then buyer or seller, then address, while
' the branch class stands apart from that chain. Member names are the lowercase snake_case
' property names, which the serializer matches exactly.
Imports System.Runtime.Serialization

<DataContract()> Public Class AgOrderVoid
    Private BooleanRequest As Boolean

    <DataMember()> Public Property request As Boolean
        Get
            Return BooleanRequest
        End Get
        Set(value As Boolean)
            BooleanRequest = value
        End Set
    End Property

End Class

''' <summary>
''' Only the properties are DataMembers, so the Int_ and Str_ fields are never written directly.
''' Integer ids stay 0 until set. branch_id is a String here but an Integer in
''' AgOrderVoidResponseBranch, so values must be converted when moving between the two.
''' </summary>
<DataContract()> Public Class AgOrderVoidRoot
    Private Int_FileID As Integer
    Private Int_ProductID As Integer
    Private Int_IntegrationID As Integer
    Private Int_AgentID As Integer
    Private Str_BranchID As String
    Private Int_ContactID As Integer
    Private objVoid As AgOrderVoid

    <DataMember()> Public Property file_id As Integer
        Get
            Return Int_FileID
        End Get
        Set(value As Integer)
            Int_FileID = value
        End Set
    End Property

    <DataMember()> Public Property product_id As Integer
        Get
            Return Int_ProductID
        End Get
        Set(value As Integer)
            Int_ProductID = value
        End Set
    End Property

    <DataMember()> Public Property integration_id As Integer
        Get
            Return Int_IntegrationID
        End Get
        Set(value As Integer)
            Int_IntegrationID = value
        End Set
    End Property

    <DataMember()> Public Property agent_id As Integer
        Get
            Return Int_AgentID
        End Get
        Set(value As Integer)
            Int_AgentID = value
        End Set
    End Property

    <DataMember()> Public Property branch_id As String
        Get
            Return Str_BranchID
        End Get
        Set(value As String)
            Str_BranchID = value
        End Set
    End Property

    <DataMember()> Public Property contact_id As Integer
        Get
            Return Int_ContactID
        End Get
        Set(value As Integer)
            Int_ContactID = value
        End Set
    End Property

    ''' <summary>
    ''' If void is left Nothing, the member is written as null and its request flag never reaches
    ''' the document.
    ''' </summary>
    <DataMember()> Public Property void As AgOrderVoid
        Get
            Return objVoid
        End Get
        Set(value As AgOrderVoid)
            objVoid = value
        End Set
    End Property
End Class


''' <summary>
''' county_id is typed Object, so whatever the document holds there arrives untyped. state_id is an
''' Integer and reads 0 when the document omits it.
''' </summary>
<DataContract()> Public Class AgOrderVoidResponseAddress
    <DataMember()> Public Property addressee As String
    <DataMember()> Public Property address_1 As String
    <DataMember()> Public Property address_2 As String
    <DataMember()> Public Property city As String
    <DataMember()> Public Property zip As String
    <DataMember()> Public Property county_id As Object
    <DataMember()> Public Property county As String
    <DataMember()> Public Property state_id As Integer
    <DataMember()> Public Property state As String
    <DataMember()> Public Property county_fips As String
    <DataMember()> Public Property state_fips As String
    <DataMember()> Public Property state_abbreviation As String
End Class
<DataContract()> Public Class AgOrderVoidResponseBranch
    <DataMember()> Public Property agent_id As Integer
    <DataMember()> Public Property agent As String
    <DataMember()> Public Property branch_id As Integer
    <DataMember()> Public Property branch As String
    <DataMember()> Public Property main As Boolean
    <DataMember()> Public Property address As Address
End Class
''' <summary>
''' Buyer and seller have identical members but are separate types, so code handling both must treat
''' each on its own or copy values between them.
''' </summary>
<DataContract()> Public Class AgOrderVoidResponseBuyer
    <DataMember()> Public Property party_id As Integer
    <DataMember()> Public Property name As String
    <DataMember()> Public Property lender_clause As String
    <DataMember()> Public Property address As AgOrderVoidResponseAddress
End Class

<DataContract()> Public Class AgOrderVoidResponseSeller
    <DataMember()> Public Property party_id As Integer
    <DataMember()> Public Property name As String
    <DataMember()> Public Property lender_clause As String
    <DataMember()> Public Property address As AgOrderVoidResponseAddress
End Class

''' <summary>
''' lender and additional are typed Object, so only buyer and seller have a fixed shape that callers
''' can rely on.
''' </summary>
<DataContract()> Public Class AgOrderVoidResponseParties
    <DataMember()> Public Property buyer As AgOrderVoidResponseBuyer
    <DataMember()> Public Property lender As Object
    <DataMember()> Public Property seller As AgOrderVoidResponseSeller
    <DataMember()> Public Property additional As Object
End Class
