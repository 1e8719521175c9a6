' A numeric masked edit box that limits typed digits to a maximum, shows negatives in red and can
' blank out a zero. TextBoxOnKeyDown filters each digit key before the inner text box takes it. It
' parses the text the key would produce and suppresses the key when that text exceeds MaxValue or
' does not parse. IntValue and DecimalValue both read Value through its string form and fall back
' to 0. OnValueChanged, OnLeave and OnHandleCreated use DecimalValue to recolour the text and,
' when BlankifZero is set, to reset a zero Value to Nothing.
Imports Telerik.WinControls

Public Class NumericControl
	Inherits Telerik.WinControls.UI.RadMaskedEditBox
	'
	Public Sub New()

		' This call is required by the Component Designer.
		InitializeComponent()
		'
		If RightJustified Then
			' Applies the field's initial value; later changes are applied by the RightJustified
			' setter.
			Me.TextAlign = HorizontalAlignment.Right
		End If
		'
		Me.Mask = "n"
		Me.MaskType = Telerik.WinControls.UI.MaskType.Numeric
		'
		AddHandler MaskedEditBoxElement.TextBoxItem.KeyDown, AddressOf TextBoxOnKeyDown
	End Sub
	'
	Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
		MyBase.OnHandleCreated(e)
		'
		If BlankifZero AndAlso DecimalValue = 0 Then
			' Clears a zero Value, so the control starts empty when BlankifZero is set.
			Me.Value = Nothing
		End If
	End Sub
	'
	<System.ComponentModel.CategoryAttribute("Custom")> _
	<System.ComponentModel.Description("Max Value input")> _
	Public Property MaxValue() As Decimal
		Get
			' A Decimal compared with Nothing is compared with 0, so an unset MaxValue, or one set
			' to 0, reads back as 999999999.99.
			If m_MaxValue = Nothing Then
				Return 999999999.99D
			Else
				Return m_MaxValue
			End If
		End Get
		Set(ByVal value As Decimal)
			m_MaxValue = value
		End Set
	End Property
	Private m_MaxValue As Decimal

	'
	'
	<System.ComponentModel.CategoryAttribute("Custom")> _
	<System.ComponentModel.Description("If True, value will be right justified in the TextBox")> _
	Public Property RightJustified() As Boolean
		Get
			Return _RightJustified
		End Get
		Set(ByVal value As Boolean)
			_RightJustified = value
			Me.TextAlign = If(value, HorizontalAlignment.Right, HorizontalAlignment.Left)
		End Set
	End Property
	Dim _RightJustified As Boolean = True
	'
	<System.ComponentModel.CategoryAttribute("Custom")> _
	<System.ComponentModel.Description("If True, shows value of NullText property when the value is Zero")> _
	Public Property BlankifZero() As Boolean
		Get
			Return _blankIfZero
		End Get
		Set(ByVal value As Boolean)
			_blankIfZero = value
		End Set
	End Property
	Dim _blankIfZero As Boolean = True
	'
	<System.ComponentModel.CategoryAttribute("Custom")> _
	<System.ComponentModel.Description("If True, displays any Negative value in Red")> _
	Public Property RedIfNegative() As Boolean
		Get
			Return _RedIfNegative
		End Get
		Set(ByVal value As Boolean)
			_RedIfNegative = value
		End Set
	End Property
	Dim _RedIfNegative As Boolean = True
	'
	Public ReadOnly Property IntValue As Integer
		Get
			Try
				Dim x As Decimal = 0D
				'
				Dim s As String = "0"
				' A null Value parses as "0"; any string that does not parse also gives 0.
				If Me.Value IsNot Nothing Then
					s = CStr(Me.Value)
				End If
				'
				If Decimal.TryParse(s, x) Then
					' Truncation goes toward zero, e.g. 12.7 gives 12 and -12.7 gives -12; a value
					' outside the Integer range makes CInt throw OverflowException, which is
					' caught below.
					Return CInt(Math.Truncate(x))
				Else
					Return 0
				End If
				'
			Catch ex As FormatException
				MessageBox.Show("Int Value -Invalid format 1: " & ex.Message.ToString)
				Return 0
			Catch ex As OverflowException
				MessageBox.Show("Exceeded min/max value!")
				Return 0
			End Try
		End Get
	End Property
	'
	Public ReadOnly Property DecimalValue As Decimal
		Get
			Try
				Dim x As Decimal = 0D
				Dim s As String = "0"
				If Me.Value IsNot Nothing Then
					s = CStr(Me.Value)
				End If
				'
				If Decimal.TryParse(s, x) Then
					Return x
				Else
					Return 0
				End If
				'
			Catch ex As FormatException
				MessageBox.Show("Decimal Value Invalid format 2: " & ex.Message.ToString)
				Return 0
			End Try
		End Get
	End Property
	'
	Protected Overrides Sub OnValueChanged(ByVal sender As Object, e As EventArgs)
		MyBase.OnValueChanged(sender, e)
		'
		If Me.RedIfNegative AndAlso DecimalValue < 0 Then
			Me.ForeColor = Color.Red
		Else
			Me.ForeColor = Color.Black
		End If
		'
		If BlankifZero Then
			If DecimalValue = 0 Then
				' Only a non-null zero is cleared; Nothing already reads as 0 through
				' DecimalValue, so this check ends any repeated pass.
				If Me.Value IsNot Nothing Then
					Me.Value = Nothing
				End If
			End If
		End If
	End Sub
	'
	Protected Overrides Sub OnLeave(ByVal e As EventArgs)
		MyBase.OnLeave(e)
		'
		If BlankifZero Then
			If DecimalValue = 0 Then
				If Me.Value IsNot Nothing Then
					Me.Value = Nothing
				End If
			End If
		End If
	End Sub


	'
	Protected Sub TextBoxOnKeyDown(sender As Object, e As KeyEventArgs)
		' Number-pad key codes do not map to digit characters, so they are tested by range and
		' turned into a digit by subtracting NumPad0, e.g. NumPad7 gives "7". Keys that are not
		' digits pass through untouched.
		Dim KC As New System.Windows.Forms.KeysConverter
		'
		Dim isPad As Boolean = e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9
		If isPad OrElse Char.IsDigit(Convert.ToChar(e.KeyCode)) Then
			Dim m_value As String = If(isPad, CStr(CInt(e.KeyCode) - CInt(Keys.NumPad0)), KC.ConvertToString(e.KeyCode))
			' The digit is inserted at the caret, ignoring any selection. E.g. with text "999",
			' MaxValue 1000 and the caret at the end, typing 9 gives 9999, which is over the
			' maximum, so the key is suppressed.
			Dim Next_value As String = Me.Text.Insert(Me.SelectionStart, m_value)
			Dim X As Decimal = 0D
			If Decimal.TryParse(Next_value, X) Then
				If X > MaxValue Then
					e.Handled = True
					e.SuppressKeyPress = True
				End If
			Else
				e.Handled = True
				e.SuppressKeyPress = True
			End If
		End If
	End Sub
	'
End Class
