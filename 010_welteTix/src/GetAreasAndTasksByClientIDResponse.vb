' Serializable response shape that extends the Response base type and holds lists of task, area
' and area-to-user link records, plus a plain list of user names.
Imports System.Runtime.Serialization
<DataContract>
Public Class GetAreasAndTasksByClientIDResponse
    Inherits Response

    <DataMember> Public tasks As List(Of tlkpTask)
    <DataMember> Public areas As List(Of tlkpArea)
    ''' <summary>
    ''' Each entry links one area ID to one user name, so an area with several users appears once
    ''' per user.
    ''' </summary>
    <DataMember> Public userassignedtoArea As List(Of tblAreaToUser)
    <DataMember> Public AllUsers As List(Of String)

End Class

<DataContract> Public Class tlkpTask
    <DataMember> Public Property lkpTaskID As Integer
    <DataMember> Public Property lkpAreaID As Integer
    <DataMember> Public Property TaskName As String
    <DataMember> Public Property SortOrder As Integer
    ''' <summary>
    ''' Nullable, so a task with no standard task carries no value here rather than zero.
    ''' </summary>
    <DataMember> Public Property lkpStandardTaskid As Integer?
    <DataMember> Public Property ExcludeHolidays As Boolean
    <DataMember> Public Property CreatedDateTime As Date
    <DataMember> Public Property CreatedBy As String
    <DataMember> Public Property ModifedDateTIme As Date
    <DataMember> Public Property ModifiedBy As String
    ''' <summary>
    ''' Held as text rather than Date, so no date format is enforced on the wire.
    ''' </summary>
    <DataMember> Public Property NeedByDate As String
End Class

<DataContract> Public Class tlkpArea
    <DataMember> Public Property lkpAreaID As Integer
    <DataMember> Public Property AreaName As String
    <DataMember> Public Property SortOrder As Integer
    ''' <summary>
    ''' Nullable; having no value means no dependent area is set.
    ''' </summary>
    <DataMember> Public Property DependentAreaID As Integer?
    <DataMember> Public Property DefaultAssigneduser As String
    <DataMember> Public Property ClientID As Integer
    <DataMember> Public Property CreatedDate As Date
    <DataMember> Public Property CreatedBy As String
    <DataMember> Public Property ModifiedDate As Date
    <DataMember> Public Property Modifedby As String

End Class

<DataContract> Public Class tblAreaToUser
    <DataMember> Public Property ID As Integer
    <DataMember> Public Property lkpAreaID As Integer
    <DataMember> Public Property User As String
    <DataMember> Public Property ModifiedBy As String
    <DataMember> Public Property ModifiedDate As Date
End Class
