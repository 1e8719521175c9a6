''' <summary>
''' Describes, as data contracts, the nested record that is serialized when a product is posted on
''' an order. AgOrderPostProductRoot is the top object, and its parties, tps_prices and endorsements
''' members hold the other classes defined here. Every property carries DataMember without a Name,
''' so each wire key is the property name exactly as spelled, snake case included. The classes hold
''' no logic: callers fill them, and a data contract serializer reads or writes them.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderPostProductTpsPrices
    <System.Runtime.Serialization.DataMember()>
    Public Property gross As Decimal
    <System.Runtime.Serialization.DataMember()>
    Public Property discount As Decimal
End Class
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderPostProductLender
    <System.Runtime.Serialization.DataMember()>
    Public Property name As String
    <System.Runtime.Serialization.DataMember()>
    Public Property address As AgOrderResponseAddress
End Class
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderPostProductParties
    <System.Runtime.Serialization.DataMember()>
    Public Property buyer As AgOrderResponseBuyer
    <System.Runtime.Serialization.DataMember()>
    Public Property lender As AgOrderPostProductLender
    <System.Runtime.Serialization.DataMember()>
    Public Property seller As AgOrderResponseSeller
    <System.Runtime.Serialization.DataMember()>
    Public Property additional As Object
End Class
''' <summary>
''' Top of the posted record. The ids and amounts are non-nullable value types, so any member the
''' caller leaves unset is still written as 0 rather than left out.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class AgOrderPostProductRoot
    <System.Runtime.Serialization.DataMember()>
    Public Property file_id As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property agent_id As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property branch_id As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property product_id As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property product_type_id As Integer
    ''' <summary>
    ''' A whole-number amount, so a policy amount with cents cannot be carried here.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property policy_amount As Integer
    ''' <summary>
    ''' Dates travel as plain strings, for issued and effective alike, so the serializer applies no
    ''' date formatting and the text goes out exactly as the caller sets it.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property issued As String
    <System.Runtime.Serialization.DataMember()>
    Public Property effective As String
    <System.Runtime.Serialization.DataMember()>
    Public Property notes As String
    <System.Runtime.Serialization.DataMember()>
    Public Property parties As AgOrderPostProductParties
    <System.Runtime.Serialization.DataMember()>
    Public Property tps_prices As AgOrderPostProductTpsPrices
    ''' <summary>
    ''' Holds one entry per endorsement, each with its own void flag and prices, separate from the
    ''' root's void and tps_prices. An empty list and Nothing differ on the wire: the first is
    ''' written as an empty array and the second as null.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property endorsements As List(Of agEndorsement)
    <System.Runtime.Serialization.DataMember()>
    Public Property void As AgOrderVoid
End Class
''' <summary>
''' One endorsement ordered with a jacket: the product the grid row names, its void request and its
''' prices (the GarbeTix jacket forms fill these from the endorsement grid).
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class agEndorsement
    <System.Runtime.Serialization.DataMember()>
    Public Property product_id As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property product_type_id As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property product_type As String
    <System.Runtime.Serialization.DataMember()>
    Public Property void As agEndorsementVoid
    <System.Runtime.Serialization.DataMember()>
    Public Property tps_prices As agEndorsementTpsPrices
End Class
<System.Runtime.Serialization.DataContract()>
Public Class agEndorsementVoid
    <System.Runtime.Serialization.DataMember()>
    Public Property request As Boolean
End Class
''' <summary>
''' Holds five figures, where the root's AgOrderPostProductTpsPrices holds only gross and discount.
''' None is computed from the others here, so net, remittance and retained go out as set, or as 0.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class agEndorsementTpsPrices
    <System.Runtime.Serialization.DataMember()>
    Public Property gross As Decimal
    <System.Runtime.Serialization.DataMember()>
    Public Property discount As Decimal
    <System.Runtime.Serialization.DataMember()>
    Public Property net As Decimal
    <System.Runtime.Serialization.DataMember()>
    Public Property remittance As Decimal
    <System.Runtime.Serialization.DataMember()>
    Public Property retained As Decimal
End Class
