' Data-contract shapes for title-search traffic: a partner dictionary layered on Response, note
' and document records, lien search fee placement choices for HUD and CD, and a result whose
' parcels, assessments and transactions stay as raw strings. Only DataMember properties are
' serialized, each under its property name.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()> _
Public Class IndependenceTradingPartners
    Inherits Response
    ''' <summary>
    ''' No initializer, so this map is Nothing until assigned, unlike the String.Empty defaults
    ''' elsewhere.
    ''' </summary>
    <DataMember()> Public Property tradingPartners As Dictionary(Of String, String)
End Class


<DataContract()> _
Public Class IndependenceTitleSearchNotes
    <DataMember()> Public Property note As String = String.Empty
    <DataMember()> Public Property noteDate As String = String.Empty
    <DataMember()> Public Property publishedBy As String = String.Empty
End Class

''' <summary>
''' Same members as IndependenceTitleSearchNotes, yet a separate type, so values must be copied
''' across rather than cast.
''' </summary>
<DataContract()> _
Public Class WestcorTitleSearchNotes
    <DataMember()> Public Property note As String = String.Empty
    <DataMember()> Public Property noteDate As String = String.Empty
    <DataMember()> Public Property publishedBy As String = String.Empty
End Class

<DataContract()> _
Public Class IndependenceTitleSearchDocuments
    <DataMember()> Public Property fileNameField As String = String.Empty
    <DataMember()> Public Property documentBase64Field As String = String.Empty
    <DataMember()> Public Property publishDateField As String = String.Empty
End Class

<DataContract()> _
Public Class LienSearchFeeDetails
    ''' <summary>
    ''' Nullable flag that starts False but may still hold Nothing, a third state callers must
    ''' handle.
    ''' </summary>
    <DataMember()> Public Property WantLienSearchFeeAddedIntoCD As Boolean? = False
    <DataMember()> Public Property WantLienSearchFeeAddedIntoHUD As Boolean? = False
    <DataMember()> Public Property SectionWithLienSearchFeeForHUD As String = String.Empty
    <DataMember()> Public Property SectionWithLienSearchFeeForCD As String = String.Empty
    <DataMember()> Public Property LienSearchFeePayableByForHUD As String = String.Empty
    <DataMember()> Public Property LienSearchFeePayableByForCD As String = String.Empty
End Class

<DataContract()>
Public Class RetslyResultResponse
    <DataMember()> Public Property parcels As String = String.Empty
    <DataMember()> Public Property assessments As String = String.Empty
    <DataMember()> Public Property transactions As String = String.Empty
End Class
