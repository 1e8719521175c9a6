' Holds one menu row read from or written to a data contract payload. Its snake_case property
' names serve directly as the keys, and it pairs each id with its display text, such as agent_id
' with agent and state_id with state.
Imports Newtonsoft.Json
Imports System.Runtime.Serialization

'MenuData
<DataContractAttribute()> _
Public Class menuDatum
    <DataMemberAttribute()> Public Property menu_id As Integer
    <DataMemberAttribute()> Public Property agent_id As Integer
    <DataMemberAttribute()> Public Property agent As String
    <DataMemberAttribute()> Public Property state_id As Integer
    <DataMemberAttribute()> Public Property state As String
    <DataMemberAttribute()> Public Property state_abbreviation As String
    <DataMemberAttribute()> Public Property transaction_type_id As Integer
    <DataMemberAttribute()> Public Property transaction_type As String
    <DataMemberAttribute()> Public Property file_type_id As Integer
    <DataMemberAttribute()> Public Property file_type As String
    ''' <summary>
    ''' This is Nullable so that a missing or null product_category_id, active_product or xml_id
    ''' stays Nothing instead of becoming 0.
    ''' </summary>
    <DataMemberAttribute()> Public Property product_category_id As Nullable(Of Integer)
    <DataMemberAttribute()> Public Property product_category As String
    <DataMemberAttribute()> Public Property product_type_id As Integer
    <DataMemberAttribute()> Public Property product_type As String
    <DataMemberAttribute()> Public Property active_product As Nullable(Of Integer)
    <DataMemberAttribute()> Public Property xml_id As Nullable(Of Integer)
    ''' <summary>
    ''' The mandatory flags and inactive are plain Integer, so an absent value reads as 0.
    ''' </summary>
    <DataMemberAttribute()> Public Property buyer_mandatory As Integer
    <DataMemberAttribute()> Public Property lender_mandatory As Integer
    <DataMemberAttribute()> Public Property seller_mandatory As Integer
    <DataMemberAttribute()> Public Property additional_mandatory As Integer
    <DataMemberAttribute()> Public Property inactive As Integer
    ''' <summary>
    ''' This stays Nothing when the payload carries no discount_types entry.
    ''' </summary>
    <DataMemberAttribute()> Public Property discount_types As List(Of menuDiscountType)
End Class
