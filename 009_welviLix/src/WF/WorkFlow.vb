' Declares plain data shapes for a workflow feature. The response classes inherit a success flag
' and an error message from Response, and carry lists of files, tasks, areas or area-to-user
' links. A files entry holds its own list of Task items, and Task repeats the file fields
' (ccmasterid, fileno, address, dates, FileStatus) beside its area and task fields.
' UpdateAreaAssignmentRequest carries a list of Area items inward. DataMembers holds a nested
' Player type whose string properties start empty.
Imports System.Math
Imports welteTix.DataBaseOperation


Namespace WF
    ''' <summary>
    ''' WorkFlow has no members, and the classes below are separate types in the namespace rather
    ''' than nested inside it.
    ''' </summary>
    Public Class WorkFlow
    End Class


    Public Class GetTasksAssignedToUserresponse
        Inherits Response
        Public Property tasks As List(Of Task)
        ''' <summary>
        ''' Task objects also carry fileno and address, so the same file can appear both here and in
        ''' the tasks list.
        ''' </summary>
        Public Property tfiles As List(Of files)

    End Class

    Public Class AssignedFilesResponse
        Inherits Response
        Public Property files As List(Of files)
        Public Property areas As List(Of WFArea)
        Public Property tasks As List(Of Task)
    End Class
    Public Class files

        Public Property ccmasterid As Long
        Public Property fileno As String
        Public Property propertyAddress As String
        ''' <summary>
        ''' Both dates are nullable, so a file may have neither date set.
        ''' </summary>
        Public Property closingDate As Date?
        Public Property fileCreationDate As Date?
        Public Property tasks As List(Of Task)
        Public Property FileStatus As String
    End Class
    Public Class WFArea
        Public Property AreaName As String
        Public Property lkpAreaID As Integer
        Public Property AssignedTo As String
        Public Property ccMasterID As Long
        Public Property AreaID As Long
        Public Property sortOrder As Integer
    End Class
    Public Class WorkFlowpermissionResponse
        Public Property isClientAdmin As Boolean
        Public Property isWorkFlowAdmin As Boolean

    End Class
    Public Class Task

        Public Property Grouping As String
        Public Property FileStatus As String
        Public Property ccmasterid As Long
        Public Property fileno As String
        Public Property propertyAddress As String
        Public Property closingDate As Date?
        Public Property fileCreationDate As Date?
        Public Property AreaName As String
        Public Property lkpAreaID As Integer
        Public Property TaskID As Long
        ''' <summary>
        ''' OtherTaskID is a non-nullable Long, so an unset value reads as 0 rather than Nothing.
        ''' </summary>
        Public Property OtherTaskID As Long
        Public Property TaskName As String
        Public Property AssignedUser As String
        Public Property startDate As Date?
        Public Property needByDate As Date?
        Public Property completionDate As Date?
        Public Property Status As String
        Public Property sortOrder As Integer
        Public Property Notes As String
        Public Property ignoreTask As Boolean
        Public Property CreatedBy As String
        Public Property AreaSortOrder As Integer

    End Class
    ''' <summary>
    ''' success starts False and ErrorMessage starts Nothing, so a response that is never filled in
    ''' reads as a failure with no message.
    ''' </summary>
    Public Class Response
        Public Property success As Boolean
        Public Property ErrorMessage As String

    End Class
    Public Class UsersByAreaResponse
        Inherits Response
        Public Property users As List(Of tblAreaToUser)
        Public Property defaults As Dictionary(Of Integer, String)
        Public Property allUsers As List(Of String)

    End Class
    Public Class tblAreaToUser
        Public Property ID As Integer
        Public Property lkpAreaID As Integer
        Public Property User As String
    End Class

    Public Class GetAreasResponse
        Inherits Response
        Public Property areas As List(Of Area)

    End Class
    Public Class Area
        Public Property lkpAreaID As Integer
        ''' <summary>
        ''' AreaID is nullable here, unlike WFArea.AreaID, so an Area may have no AreaID while its
        ''' Integer lkpAreaID still defaults to 0.
        ''' </summary>
        Public Property AreaID As Long?
        Public Property AreaName As String
        Public Property AssignedUser As String
        Public Property sortOrder As Integer

    End Class
    Public Class UpdateAreaAssignmentRequest
        Public Property areas As List(Of Area)
        Public Property emailAddress As String
        Public Property ccMasterID As Long
        Public Property ClientID As Integer

    End Class


End Namespace




Public Class DataMembers
    Public Class Player
        ''' <summary>
        ''' Each string starts as String.Empty, so a Player that is never filled in returns empty
        ''' text rather than Nothing, and Selected starts False.
        ''' </summary>
        Property Name As String = String.Empty
        Property NameAndEmail As String = String.Empty
        Property Company As String = String.Empty
        Property Email As String = String.Empty
        Property Type As String = String.Empty
        Property Selected As Boolean = False
    End Class

End Class
