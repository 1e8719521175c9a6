''' <summary>
''' Holds one operator row, the number, name, email and operLic values, each as a read-write
''' property over a private field; OperatorsDAL copies these to and from the OPERATORS table fields.
''' </summary>
Public Class [OPERATOR]
	Private _operNumber As Integer
	Private _operName As String
	Private _operEmail As String
	Private _operLic As String

	Public Sub New()
		' A new instance starts at number 0 with empty strings, so no property is Nothing until a
		' caller sets one.
		Me.operNumber = 0
		Me.operName = String.Empty
		Me.operEmail = String.Empty
		Me.operLic = String.Empty
	End Sub

	Public Property operNumber() As Integer
		Get
			Return _operNumber
		End Get
		Set(ByVal Value As Integer)
			_operNumber = Value
		End Set
	End Property

	Public Property operName() As String
		Get
			Return _operName
		End Get
		Set(ByVal Value As String)
			_operName = Value
		End Set
	End Property

	Public Property operEmail() As String
		Get
			Return _operEmail
		End Get
		Set(ByVal Value As String)
			_operEmail = Value
		End Set
	End Property

	Public Property operLic() As String
		Get
			Return _operLic
		End Get
		Set(ByVal Value As String)
			_operLic = Value
		End Set
	End Property
End Class
