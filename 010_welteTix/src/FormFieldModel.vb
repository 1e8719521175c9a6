Imports System
Imports System.Collections.Generic

''' <summary>
''' Options starts as Nothing, so assign a list before adding entries.
''' </summary>
Public Class FormFieldModel
    Public Property Name As String
    Public Property Label As String
    Public Property Options As List(Of TextValueModel)

End Class
