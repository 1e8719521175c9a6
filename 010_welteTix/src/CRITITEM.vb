''' <summary>
''' Holds one record's fields as plain auto-implemented properties with no logic, so nothing keeps
''' ORDERDATE, RECVDDATE and CRITDATE in step with their string counterparts; nullable types let the
''' dates, NEW, COVERAGE, PREMIUM and ID stay Nothing when absent, while ISCRITICAL defaults to
''' False.
''' </summary>
Public Class CRITITEM
    Public Property FILENO As String
    Public Property ORDERDATESTRING As String
    Public Property RECVDDATESTRING As String
    Public Property CRITDATESTRING As String
    Public Property ISCRITICAL As Boolean
    Public Property RECORDID As Guid
    Public Property TYPE As String
    Public Property ORDERDATE As DateTime?
    Public Property CRITDATE As DateTime?
    Public Property RECVDDATE As DateTime?
    Public Property TOCODE As String
    Public Property NAMEADDRX As String
    Public Property CONTACT As String
    Public Property NOTES As String
    Public Property POLLOANNO As String
    Public Property EXPMTGDATE As DateTime?
    Public Property BOOKNO As String
    Public Property PAGENO As String
    Public Property ZONE As String
    Public Property [NEW] As Boolean?
    Public Property COVERAGE As Double?
    Public Property PREMIUM As Double?
    Public Property ID As Integer?
    Public Property OrderID As String

End Class
