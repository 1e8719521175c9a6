''' <summary>
''' Holds one item's fields as settable properties with no logic of its own. Dates appear both as
''' strings and as nullable Date values, and nothing here keeps the two forms in step. Nullable
''' numbers and flags stay Nothing when unset rather than zero or False, and NEW needs brackets
''' because it is a keyword.
''' </summary>
Public Class CRITITEM
	Public Property FILENO As String
	Public Property ORDERDATESTRING As String
	Public Property RECVDDATESTRING As String
	Public Property CRITDATESTRING As String
	Public Property ISCRITICAL As Boolean
	Public Property RECORDID As System.Guid


	Public Property TYPE As String
	Public Property ORDERDATE As Date?
	Public Property CRITDATE As Date?
	Public Property RECVDDATE As Date?
	Public Property TOCODE As String
	Public Property NAMEADDRX As String
	Public Property CONTACT As String
	Public Property NOTES As String
	Public Property POLLOANNO As String
	Public Property EXPMTGDATE As Date?
	Public Property BOOKNO As String
	Public Property PAGENO As String
	Public Property ZONE As String
	Public Property [NEW] As Boolean?
	Public Property COVERAGE As Double?
	Public Property PREMIUM As Double?
	Public Property ID As Integer?
	Public Property OrderID As String

End Class
