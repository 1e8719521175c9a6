' Describes a package and the documents in it. PackageInformation owns a list of PackageDocuments,
' and each entry has its own id, uri, status and instrument type.
Imports Telerik.WinControls.Layouts

Namespace Models.Simplifile
    Public Class PackageInformation
        Property fileNo As String = String.Empty
        Property id As String = String.Empty
        Property uri As String = String.Empty
        Property sid As String = String.Empty
        Property status As String = String.Empty
        ''' <summary>
        ''' The list starts empty, so callers can add documents without first checking for Nothing.
        ''' </summary>
        Property documents As List(Of PackageDocuments) = New List(Of PackageDocuments)
    End Class
    Public Class PackageDocuments
        Property name As String = String.Empty
        Property id As String = String.Empty
        Property instrumentType As String = String.Empty
        Property uri As String = String.Empty
        Property pagesUri As String = String.Empty
        Property sid As String = String.Empty
        Property status As String = String.Empty
    End Class
End Namespace
