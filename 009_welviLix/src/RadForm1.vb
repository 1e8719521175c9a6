''' <summary>
''' Builds a sample four-level progress tree when the form loads: one file holds one category, which
''' holds one file type, which holds four activities. Each level is a list property on the class
''' above it, filled bottom-up and then attached to its parent.
''' </summary>
Public Class RadForm1

    Private Sub RadForm1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim myList As New List(Of ProgressKeeper)

        Dim tempProgress As New ProgressKeeper
        tempProgress.FileNo = "FILE NO 1"

        Dim tempCategoryData As New List(Of CategoryDataType)
        Dim tempCategory As New CategoryDataType
        tempCategory.CategoryName = "Order Entry"
        Dim tempFileTypes As New List(Of FileTypesType)
        Dim tempFileTypeOne As New FileTypesType
        tempFileTypeOne.FileTypeName = "Purchase"

        Dim tempActivities As New List(Of FileTypeActivities)

        Dim tempActivity As New FileTypeActivities

        tempActivity.ActivityName = "Activity 1"
        tempActivities.Add(tempActivity)

        ' A fresh instance is needed before each Add because the list stores references; reusing
        ' one object would leave four entries pointing at one activity, all named Activity 4.
        tempActivity = New FileTypeActivities
        tempActivity.ActivityName = "Activity 2"
        tempActivities.Add(tempActivity)

        tempActivity = New FileTypeActivities
        tempActivity.ActivityName = "Activity 3"
        tempActivities.Add(tempActivity)

        tempActivity = New FileTypeActivities
        tempActivity.ActivityName = "Activity 4"
        tempActivities.Add(tempActivity)

        tempFileTypeOne.Activities = tempActivities

        tempFileTypes.Add(tempFileTypeOne)
        tempCategory.FileTypes = tempFileTypes


        tempCategoryData.Add(tempCategory)

        tempProgress.CategoryData = tempCategoryData
        myList.Add(tempProgress)
    End Sub
End Class

Public Class ProgressKeeper
    Public Property FileNo As String = String.Empty
    ''' <summary>
    ''' Unlike the string properties, the list properties have no initializer, so they stay Nothing
    ''' until a caller assigns them.
    ''' </summary>
    Public Property CategoryData As List(Of CategoryDataType)
End Class
Public Class CategoryDataType
    Public Property CategoryName As String = String.Empty
    Public Property FileTypes As List(Of FileTypesType)
End Class
Public Class FileTypesType
    Public Property FileTypeName As String = String.Empty
    Public Property Activities As List(Of FileTypeActivities)
End Class
Public Class FileTypeActivities
    Public Property ActivityName As String = String.Empty
    ''' <summary>
    ''' The load handler leaves these two at their defaults, so every sample activity starts
    ''' uncompleted and unassigned.
    ''' </summary>
    Public Property IsCompleted As Boolean = False
    Public Property AssignedTo As String = String.Empty
End Class
