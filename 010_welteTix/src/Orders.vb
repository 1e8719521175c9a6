''' <summary>
''' Wraps a list of Order records; the list stays Nothing until assigned.
''' </summary>
Public Class Orders
    Public Property orders As List(Of Order)
End Class
