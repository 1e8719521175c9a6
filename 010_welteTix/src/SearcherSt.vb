''' <summary>
''' Holds one SearcherSt row as read-write properties over private fields: a Long ID and three text
''' values, SRCHSCODE, SRCHSSTATE and SRCHSCONTY, which SearchStDAL copies to and from the table.
''' </summary>
Public Class SearcherSt
	Private _SRCHSID As Long
	Private _SRCHSCODE As String
	Private _SRCHSSTATE As String
	Private _SRCHSCONTY As String

	''' <summary>
	''' Starts with ID 0, which SearchStDAL's add and update methods treat as a request for a newly
	''' assigned ID.
	''' </summary>
	Public Sub New()
		Me.SRCHSID = 0
		Me.SRCHSCODE = String.Empty
		Me.SRCHSSTATE = String.Empty
		Me.SRCHSCONTY = String.Empty
	End Sub

	Public Property SRCHSID() As Long
		Get
			Return _SRCHSID
		End Get
		Set(ByVal Value As Long)
			_SRCHSID = Value
		End Set
	End Property

	Public Property SRCHSCODE() As String
		Get
			Return _SRCHSCODE
		End Get
		Set(ByVal Value As String)
			_SRCHSCODE = Value
		End Set
	End Property

	Public Property SRCHSSTATE() As String
		Get
			Return _SRCHSSTATE
		End Get
		Set(ByVal Value As String)
			_SRCHSSTATE = Value
		End Set
	End Property

	Public Property SRCHSCONTY() As String
		Get
			Return _SRCHSCONTY
		End Get
		Set(ByVal Value As String)
			_SRCHSCONTY = Value
		End Set
	End Property
End Class
