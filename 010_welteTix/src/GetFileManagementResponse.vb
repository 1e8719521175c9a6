' Serializable response that groups URL strings, two Boolean flags and an integer order number for
' a file. Every property is marked DataMember, so all of them take part in serialization.
Imports System.Runtime.Serialization

<DataContract()>
Public Class GetFileManagementResponse

    <DataMember>
    Public Property ViewPrintDisbursementURL As String
    <DataMember>
    Public Property ViewPrintDisbursementURLAsPDF As String
    <DataMember>
    Public Property EditDisbursementURL As String
    <DataMember>
    Public Property ManageDisbursementURL As String
    <DataMember>
    Public Property LenderContactOptionsURL As String
    <DataMember>
    Public Property AddDisbursementLienURL As String
    ''' <summary>
    ''' An omitted flag deserializes as False, which is the Boolean default.
    ''' </summary>
    <DataMember>
    Public Property IsShippingEnabled As Boolean
    <DataMember>
    Public Property IsFaxingEnabled As Boolean
    <DataMember>
    Public Property ViewInvoiceURLAsPDF As String
    <DataMember>
    Public Property OrderNo As Integer

End Class
