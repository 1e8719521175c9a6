' Declares two plain classes with public fields that Newtonsoft.Json can serialize.
' ConsolidatedChild repeats Child's shared fields and nests Child entries in Children.
Imports System.Collections.Generic
Imports System.Web
Imports Newtonsoft.Json
Public Class Child
    Public School As String
    Public FavoriteColor As String
    Public [Friend] As String
    Public Name As String
End Class

Public Class ConsolidatedChild
    Public School As String
    Public FavoriteColor As String
    Public [Friend] As String
    Public Children As List(Of Child)
End Class
