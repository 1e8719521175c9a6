' Plain data classes carry a 1099 payee record, activity entries and a client creation request as
' string properties, with no logic of their own. ActivityResponseAPIMessage groups
' ActivityRequestAPIMessage entries in a list, so one response object can carry many activity
' records.
Imports System.Web
Imports System.Web.Services
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json

Namespace QuataNor
''' <summary>
''' Every member is a String, dates and amounts included, so callers parse grossProceeds,
''' closingDate and the like themselves.
''' </summary>
Public Class Payees1099ListResult
    'result
    Public Property payeeID As String
    Public Property clientID As String
    Public Property filerID As String
    Public Property Title As String
    ''' <summary>
    ''' SequenceNo is text, so sorting on it as text puts "10" before "9" unless it is parsed first.
    ''' </summary>
    Public Property SequenceNo As String
    Public Property transferorTIN As String
    Public Property transferorFirstName As String
    Public Property transferorLastOrOrgName As String
    Public Property transferorAddress As String
    Public Property transferorAddress2 As String
    Public Property transferorCity As String
    Public Property transferorState As String
    Public Property transferorZip As String
    Public Property closingDate As String
    Public Property grossProceeds As String
    Public Property propertyAddress As String
    Public Property box4 As String
    Public Property box5 As String
    Public Property box6 As String
    Public Property createDate As String
    Public Property lastEditedDate As String
    Public Property lastSubmissionDate As String
    Public Property latestTINmatchingResult As String
    Public Property latestTINmatchingDate As String
    ''' <summary>
    ''' The deleted flag is text rather than a Boolean, so any test of it compares strings.
    ''' </summary>
    Public Property deleted As String
    Public Property deletedDate As String
    Public Property platform As String

End Class

<Serializable()>
Public Class ActivityResponseAPIMessage
    ''' <summary>
    ''' Stays Nothing until assigned or filled by deserialization.
    ''' </summary>
    Public Property _Activity As List(Of ActivityRequestAPIMessage)
End Class

''' <summary>
''' Modified is a String too, so ordering activity entries by time needs it parsed first.
''' </summary>
Public Class ActivityRequestAPIMessage
    Public Property Token As String
    Public Property Title As String
    Public Property Modified As String
    Public Property Remarks As String
    Public Property UserID As String
    Public Property Category As String
End Class

''' <summary>
''' Holds only identifying text for a client; nothing here checks that the values are filled in.
''' </summary>
Public Class CreatePandoRequestAPIMessage
    Public Property ClientID As String
    Public Property ClientName As String
    Public Property OwnerCode As String
End Class
End Namespace
