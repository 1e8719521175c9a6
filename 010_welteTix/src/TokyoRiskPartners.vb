' Plain data shapes with no logic: an initial response lists agents, each agent carries its
' policy, CPL and CPL-default templates, and separate classes carry the results of CPL letters,
' policies, policy voids and policy detail lookups. Every class holds only fields and
' auto-properties, so any checking of values happens in the code that fills or reads them.
Imports CefSharp
Imports Newtonsoft.Json
Imports System
Imports Newtonsoft.Json.Linq

Public Class TRGCCPLClassDetails
    Public Property CPLTemplateCode As String
    Public Property TemplateDescription As String
    Public Property PrimaryCoveredParty As String
End Class

Public Class TRGCCPLDefaultsClassDetails
    Public Property CPLDefaultID As String
    Public Property AgentName As String
    Public Property DefaultName As String
    Public Property AgentAddress1 As String
    Public Property AgentAddress2 As String
    Public Property AgentCity As String
    Public Property AgentState As String
    Public Property AgentZip As String
    Public Property AgentAttention As String
    Public Property AgentFax As String
    Public Property AgentEmail As String
End Class

Public Class TRGCPolicyTemplateClassDetails
    Public Property InsuredCode As String
    Public Property PolicyTypeCode As String
    Public Property PolicyTemplateID As String
    Public Property TemplateDescription As String
    Public Property ShortForm As String
End Class

Public Class TRGCAgent
    Public Property AgentNo As String
    Public Property AgentName As String
    ''' <summary>
    ''' List properties start as Nothing until assigned, so code that reads an agent must handle a
    ''' missing list as well as an empty one.
    ''' </summary>
    Public Property PolicyTemplates As List(Of TRGCPolicyTemplateClassDetails)
    Public Property CPLTemplates As List(Of TRGCCPLClassDetails)
    Public Property lTRGCCPLDefaultsClassDetails As List(Of TRGCCPLDefaultsClassDetails)
End Class

Public Class InitialTRGCResponse
    Public Property AuthenticationToken As String
    Public Property CPLAgent As List(Of TRGCAgent)
    Public Property JacketAgent As List(Of TRGCAgent)
    ''' <summary>
    ''' hasErrors and errorDescription are public fields here and in the other result classes, but
    ''' properties in TRGCPolicyDetailsResponse; Json.NET's default settings include public fields
    ''' as well as properties.
    ''' </summary>
    Public hasErrors As Boolean
    Public errorDescription As String
End Class

Public Class TRGCCPLResponse
    Public Property LetterID As String
    Public Property CorrelationID As String
    Public Property FileExtension As String
    Public Property DocumentName As String
    ''' <summary>
    ''' The returned document is typed String, not a byte array, and FileExtension and DocumentName
    ''' travel with it.
    ''' </summary>
    Public Property bytesReturned As String
    Public hasErrors As Boolean
    Public errorDescription As String
    ''' <summary>
    ''' Only the CPL response carries this flag.
    ''' </summary>
    Public Property useCPLAddress As Boolean
End Class

Public Class TRGCPolicyResponse
    Public Property PolicyNumber As String
    Public Property CorrelationID As String
    Public Property FileExtension As String
    Public Property DocumentName As String
    Public Property bytesReturned As String
    Public hasErrors As Boolean
    Public errorDescription As String
End Class

Public Class TRGCVoidPolicyResponse
    Public Property PolicyNumber As String
    Public Property CorrelationID As String
    ''' <summary>
    ''' The void result has its own ErrorCode and ErrorDesc besides the shared error fields, and
    ''' nothing here links the two.
    ''' </summary>
    Public Property VoidStatus As String
    Public Property ErrorCode As String
    Public Property ErrorDesc As String
    Public hasErrors As Boolean
    Public errorDescription As String
End Class

Public Class TRGCPolicyRequest
    Public Property emailAddress As String
    Public Property ClientID As Integer
    Public Property CCMasterID As Long
    Public Property AgentNo As String
    Public Property PolicyTemplateID As String
    ''' <summary>
    ''' Name and Value are separate lists, and nothing here keeps their lengths equal, unlike
    ''' TRGCNameValue, which holds each name with its value.
    ''' </summary>
    Public Property Name As List(Of String)
    Public Property Value As List(Of String)
End Class

Public Class TRGCPolicyDetailsResponse
    Public Property nameValues As List(Of TRGCNameValue)
    Public Property hasErrors As Boolean
    Public Property errorDescription As String
End Class

Public Class TRGCNameValue
    Public Property Name As String
    Public Property Value As String
    Public Property Description As String
End Class
