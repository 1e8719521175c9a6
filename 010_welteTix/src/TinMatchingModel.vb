' Groups the data shapes for TIN matching as classes nested inside TinMatchingModel. A submission
' request carries one payee's TIN and name for a client and file number. A retrieval request
' filters by client, title, payee sequence, earliest results date and submission status. Its
' response adds a list of results to the success flag, error message and order ID shared through
' Response.
Imports System.Collections.Generic

Public Class TinMatchingModel
    ' Code for Tin Match Request
    Public Class TinMatchRequest
        Public Property clientID As Integer
        Public Property fileNumber As String
        ''' <summary>
        ''' This is a Short here but an Integer in the retrieval types, and clientID changes from
        ''' Integer to String in the same way.
        ''' </summary>
        Public Property payeeSequenceNumber As Short?
        Public Property TIN As String
        Public Property fullName As String
        Public Property entryDate As Date?
    End Class
    ''''''''''''''''''''''''''''retrieve tin matching request'''''''''''''''''''''''''''''
    Public Class RetrieveTINMatchResultsRequest
        Public Property platform As String
        Public Property clientID As String
        Public Property titleID As String
        Public Property payeeSequenceNo As Integer?
        ''' <summary>
        ''' Nullable filters stay Nothing when no value is set.
        ''' </summary>
        Public Property minresultsDate As Date?
        Public Property SubmissionStatus As Integer?
    End Class
    ''''''''''''''''''''''''''''retrieve tin matching response'''''''''''''''''''''''''''''
    Public Class RetrieveTINMatchResultsResponse
        Inherits Response
        ''' <summary>
        ''' The list stays Nothing until it is assigned, so callers must handle Nothing as well as
        ''' an empty list.
        ''' </summary>
        Public Property data As List(Of RetrieveTINMatchResultsResp)
    End Class

    Public Class Response
        ''' <summary>
        ''' These are public fields, not properties, and RetrieveTINMatchResultsResponse inherits
        ''' them.
        ''' </summary>
        Public success As Boolean
        Public ErrorMessage As String
        Public orderID As String
    End Class

    Public Class RetrieveTINMatchResultsResp
        Public Property clientID As String
        Public Property titleID As String
        Public Property payeeSequenceNo As Integer?
        Public Property TIN As String
        Public Property Name As String
        Public Property irsCode As Integer?
        Public Property resultsDate As Date?
        Public Property SubmissionStatus As Integer?
    End Class

    Public Class RetrieveTINMatchResultsRespErrors
        Public Property clientID As String
        Public Property titleID As String
        Public Property payeeSequenceNo As Integer?
        Public Property TIN As String
        Public Property Name As String
        ''' <summary>
        ''' This class has the same identifying fields as RetrieveTINMatchResultsResp, but in place
        ''' of the code, results date and status it holds this text error.
        ''' </summary>
        Public Property irsError As String
    End Class
    ''''''''''''''''''''''''''''retrieve tin matching response'''''''''''''''''''''''''''''
End Class
