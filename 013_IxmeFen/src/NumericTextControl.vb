' A text box for numbers that reformats its text on each keystroke and again when focus leaves.
' OnKeyPress builds the text a key would produce by inserting the character at the caret, and for
' most characters passes it to UpdateText. UpdateText keeps only digits, one decimal part and a
' leading minus. It checks the result through ValidateMaxValue against IntMaxValue or
' DecimalMaxValue and Precision, then writes it back formatted, with negatives in red and in
' parentheses. _preventevents is set while the control rewrites its own Text, so that
' OnTextChanged does not parse the formatted text again.
Imports System.Globalization
Imports System.Text
Imports Telerik.WinControls

Friend Class NumericTextControl
	Inherits Telerik.WinControls.UI.RadTextBox
	'
	Private m_allowDecimal As Boolean = False
	Private m_allowSeparator As Boolean = False
	Private skipEvent As Boolean = False
	Private decimalCount As Integer = 0
	Private separatorCount As Integer = 0
	Private numberFormatInfo As NumberFormatInfo
	Private decimalSeparator As String
	Private groupSeparator As String
	Private negativeSign As String
	''' <summary>
	''' Only the first group size is used, by UpdateText, to place group separators.
	''' </summary>
	Private groupSize As Integer()
	'
	Public Sub New()
		' Separators and the sign come from the culture at construction time. Parsing elsewhere
		' strips the culture's group separator and parentheses.
		numberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
		decimalSeparator = numberFormatInfo.NumberDecimalSeparator
		groupSeparator = numberFormatInfo.NumberGroupSeparator
		groupSize = numberFormatInfo.NumberGroupSizes
		negativeSign = numberFormatInfo.NegativeSign
		Me.RightJustied = True
	End Sub
	'
	Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
		MyBase.OnTextChanged(e)
		'
		If _preventevents Then Return
		' Blank text is left as it is, so a cleared box stays empty.
		If Me.Text.Trim = "" Then Return
		'
		If Me.AllowDecimal Then
			Dim temp As Decimal
			If Decimal.TryParse(Me.Text, temp) Then
				' Good input
				UpdateText(temp.ToString)
			Else
				' Bad input
				' Reset text
				Me.Text = ""
			End If
		Else
			Dim temp As Integer
			If Integer.TryParse(Me.Text, temp) Then
				' Good input
				UpdateText(temp.ToString)
			Else
				' Bad input
				' Reset text
				Me.Text = ""
			End If
		End If
	End Sub
	'
	Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
		MyBase.OnKeyPress(e)

		' NOTE: KeyCode is not set for onKeypress, only KeyChar
		Dim KC As New System.Windows.Forms.KeysConverter

		Dim input As String = e.KeyChar.ToString

		' The candidate text is what the box would hold after the key, with any selection ignored.
		Dim next_value As String = Me.Text.Insert(Me.SelectionStart, input)

		If Char.IsDigit(e.KeyChar) Then
			UpdateText(next_value)
			' Handled stops the base text box from inserting the digit itself, because UpdateText
			' has already written the new text.
			e.Handled = True

		ElseIf input.Equals(Me.decimalSeparator) Then
			' decimal separator is pressed, prevent double decimal
			If m_allowDecimal AndAlso Not Me.Text.Contains(Me.decimalSeparator) Then
				UpdateText(next_value)
			End If
			e.Handled = True
		ElseIf input.Equals(Me.groupSeparator) Then
			If m_allowSeparator Then
				UpdateText(next_value)
			End If
			e.Handled = True
		ElseIf input.Equals(Me.negativeSign) Then
			' handle negative numbers
			UpdateText(next_value)
			' UpdateText keeps a minus only at the front, so a minus typed in the middle of a
			' number is dropped.
			e.Handled = True
		ElseIf e.KeyChar = vbBack Then

		ElseIf e.KeyChar = vbCr Then
			' Backspace above is left unhandled so the base box deletes the character. For Enter,
			' UpdateText drops the carriage return as a non-digit character, so the current text
			' is just reformatted.
			UpdateText(next_value)
			'
		Else
			' Any other character is swallowed.
			e.Handled = True

		End If
	End Sub
	'
	Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
		MyBase.OnKeyDown(e)
	End Sub

	'
	Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
		' Convert the formatting for the integer value back to a string using the current
		' culture settings.
		'
		If Me.Text = "" Then
			' Empty text only turns TextChanged handling back on before the base call.
			_preventevents = False
			MyBase.OnLostFocus(e)
			Return
		End If
		'
		_preventevents = True
		'
		If Me.AllowDecimal Then
			' Removing group separators and parentheses leaves the minus inside, e.g.
			' "(-1,234.50)" becomes "-1234.50" and then "-1,234.50" in a culture like en-US, so on
			' leaving, a negative loses its parentheses.
			Dim s As String = Convert.ToDecimal(Me.Text.Replace(Me.groupSeparator, "").Replace("(", "").Replace(")", "")).ToString("N" & Me.Precision)
			If Me.ShowDecimalIfZero = False Then
				' With Precision 2, "1,234.00" becomes "1,234"; when the zeros are absent, the
				' text is left as typed and not reformatted.
				If s.EndsWith(GetPrecisionZeroes) Then
					Me.Text = s.Replace(GetPrecisionZeroes, "")
				End If
			Else
				Me.Text = s
			End If
		Else
			' Integer mode writes the number back without group separators, e.g. "1,234" becomes
			' "1234".
			Me.Text = Convert.ToInt32(Convert.ToDecimal(Me.Text.Replace(Me.groupSeparator, "").Replace("(", "").Replace(")", ""))).ToString
		End If
		'
		_preventevents = False
		'
		MyBase.OnLostFocus(e)
	End Sub
	'
	Private Function GetPrecisionZeroes() As String
		' Builds a literal period followed by Precision zeros, e.g. ".00" for Precision 2; the
		' culture's decimal separator is not used here.
		Dim s As String = ""
		For i As Integer = 1 To Me.Precision
			s &= "0"
		Next
		'
		s = s.Insert(0, ".")
		'
		Return s
	End Function
	'
	Private Function ValidateMaxValue(ByVal input As String) As Boolean
		' A lone minus has no value yet and is not accepted.
		If input = Me.negativeSign Then Return False
		' A bare decimal separator passes. Otherwise the value must not exceed DecimalMaxValue and
		' the fraction must not exceed Precision digits, e.g. "12.345" with Precision 2 has 3
		' digits after the point and fails.
		If Me.AllowDecimal Then
			If input.Replace(Me.groupSeparator, "") = Me.decimalSeparator Then
				Return True
			ElseIf Convert.ToDecimal(input.Replace(Me.groupSeparator, "").Replace("(", "").Replace(")", "")) > Me.DecimalMaxValue Then
				Return False
			ElseIf input.IndexOf(decimalSeparator) > -1 Then
				If (input.Length - 1 - input.IndexOf(decimalSeparator)) > Me.Precision Then
					Return False
				End If
			End If
		Else
			' Integer mode compares with IntMaxValue, which is Long.MaxValue when unset.
			If CLng(input.Replace(Me.groupSeparator, "").Replace("(", "").Replace(")", "")) > Me.IntMaxValue Then
				Return False
			End If
		End If
		'
		Return True
	End Function
	'
	Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
		MyBase.OnKeyUp(e)
		'
		If skipEvent Then
			skipEvent = False
		End If
	End Sub
	'
	<System.ComponentModel.CategoryAttribute("Behavior"), _
	 System.ComponentModel.DescriptionAttribute("Specifies if the input text is a decimal")> _
	Public Property AllowDecimal() As Boolean
		Get
			Return m_allowDecimal
		End Get
		Set(value As Boolean)
			m_allowDecimal = value
		End Set
	End Property
	'
	<System.ComponentModel.CategoryAttribute("Behavior"), _
	 System.ComponentModel.DescriptionAttribute("Specifies if the input text is a decimal")> _
	Public Property ShowDecimalIfZero() As Boolean
		Get
			Return _showDecimalIfZero
		End Get
		Set(value As Boolean)
			_showDecimalIfZero = value
		End Set
	End Property
	Dim _showDecimalIfZero As Boolean = True
	Dim _blankIfZero As Boolean = True
	'
	Public Property AllowSeparator() As Boolean
		Get
			Return m_allowSeparator
		End Get
		Set(value As Boolean)
			m_allowSeparator = value
		End Set
	End Property
	'
	Public Property IntMaxValue As Long
		Get
			' Comparing a Long with Nothing tests for 0, so 0 means no limit and reads back as
			' Long.MaxValue.
			If _intMaxValue = Nothing Then
				Return Long.MaxValue
			Else
				Return _intMaxValue
			End If
		End Get
		Set(value As Long)
			_intMaxValue = value
		End Set
	End Property
	Dim _intMaxValue As Long
	'
	Public Property Precision As Integer
		Get
			' A Precision of 0 cannot be held; it reads back as 2.
			If _precision = Nothing Then
				Return 2
			Else
				Return _precision
			End If
		End Get
		Set(value As Integer)
			_precision = value
		End Set
	End Property
	Dim _precision As Integer
	'
	Public Property DecimalMaxValue As Decimal
		Get
			' Zero reads back as 99999999.99.
			If _decimalMaxValue = Nothing Then
				Return 99999999.99D
			Else
				Return _decimalMaxValue
			End If
		End Get
		Set(value As Decimal)
			_decimalMaxValue = value
		End Set
	End Property
	Dim _decimalMaxValue As Decimal

	'
	Public Property RightJustied() As Boolean
		Get
			Return _RightJustified
		End Get
		Set(ByVal value As Boolean)
			_RightJustified = value
			If _RightJustified Then
				Me.TextAlign = HorizontalAlignment.Right
			Else
				Me.TextAlign = HorizontalAlignment.Left
			End If
		End Set
	End Property
	Dim _RightJustified As Boolean
	'
	Public Property StringNumeral As String
		Get
			Return _StringNumeral
		End Get
		Set(ByVal value As String)
			_StringNumeral = value
		End Set
	End Property
	Dim _StringNumeral As String
	'
	Public ReadOnly Property StringValue As String
		Get
			If Me.Text = "" Then
				Return ""
			Else
				Return Me.Text
			End If
		End Get
	End Property
	'
	Public ReadOnly Property IntValue As Integer
		Get
			Try

				' Empty text counts as 0; "(-1,234)" becomes "-1234" before parsing. Text with a
				' decimal part is rejected by these styles, so it is shown as a FormatException
				' and returned as 0.
				If Me.Text = "" Then Return 0
				'
				' Convert.ToInt32 is too finicky about format for Text
				' with commas and parentheses. It will throw an exceptio
				' just because it's not formatted "correctly".
				Return Integer.Parse(Me.Text.Replace(Me.groupSeparator, "").Replace("(", "").Replace(")", ""), NumberStyles.AllowLeadingSign Or NumberStyles.AllowThousands)

			Catch ex As FormatException
				MessageBox.Show("invalid format 1: " & ex.Message.ToString)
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


				' Empty text counts as 0; "(-1,234.50)" parses as -1234.50 once separators and
				' parentheses are removed.
				If Me.Text = "" Then Return 0
				'
				' Convert.ToDecimal is too finicky about format for Text
				' with commas and parentheses. It will throw an exceptio
				' just because it's not formatted "correctly".
				Return Decimal.Parse(Me.Text.Replace(Me.groupSeparator, "").Replace("(", "").Replace(")", ""), NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint Or NumberStyles.AllowThousands)
				'
			Catch ex As FormatException
				MessageBox.Show("invalid format 2: " & ex.Message.ToString)
				Return 0
			End Try
		End Get
	End Property
	'
	Dim _preventevents As Boolean = False
	Dim _stringValue As String
	'
	Public Sub UpdateText(ByVal input As String)
		_preventevents = True
		'
		decimalCount = 0
		separatorCount = 0

		' The new text to be updated in the TextBox
		Dim newString As String = ""

		' Count of digits
		Dim m_count As Integer = 0

		Dim oldStringLength As Integer = Me.Text.Length
		Dim SelectionStart As Integer = Me.SelectionStart
		'
		Dim separator As Char = Me.decimalSeparator.ToCharArray()(0)
		Dim temp As String() = input.Split(separator)
		Dim tempArray As Char() = temp(0).ToCharArray()
		Array.Reverse(tempArray)

		Dim integerBuilder As StringBuilder = New StringBuilder()

		' Number sign flag
		Dim appended As Boolean = False

		Dim j As Integer = 0
		While j < tempArray.Length
			If Not (tempArray(j).ToString.Equals(Me.groupSeparator)) Then
				If Not (tempArray(j).ToString.Equals(Me.decimalSeparator) AndAlso (m_allowDecimal = False Or decimalCount > 0)) Then
					If tempArray(j).ToString.Equals(Me.negativeSign) Then
						' A minus is kept only as the last reversed character, which is the
						' leading one, or just before an opening parenthesis. A minus anywhere
						' else is dropped.
						If j >= tempArray.Length - 1 OrElse (j = tempArray.Length - 2 AndAlso tempArray(j + 1) = "("c) Then
							' j moves an extra step, so an "(" that comes next in reverse order is
							' skipped.
							integerBuilder.Insert(0, tempArray(j).ToString)
							j += 1
						End If
					Else
						' With group size 3, reversed "4321" becomes "1,234": m_count is 3 before
						' the fourth digit, so a separator is inserted first.
						If ((m_allowSeparator) AndAlso (m_count > 0) AndAlso (m_count Mod groupSize(0) = 0)) Then
							integerBuilder.Insert(0, groupSeparator)
							separatorCount += 1
						End If
						' Only digits are kept; letters, parentheses and control characters are
						' dropped because appended stays False.
						If Char.IsDigit(tempArray(j)) Then
							m_count += 1
							appended = True
						End If
						If appended Then
							integerBuilder.Insert(0, tempArray(j).ToString)
						End If
						appended = False
					End If
				End If
			End If
			j += 1
		End While

		newString = integerBuilder.ToString()

		' Only temp(1) is read, so anything after a second decimal separator is discarded, along
		' with any non-digits in the fraction.
		If (m_allowDecimal) AndAlso (temp.Length > 1) Then
			Dim decimalArray As Char() = temp(1).ToCharArray()
			Dim decimalBuilder As StringBuilder = New StringBuilder()

			For Each c As Char In decimalArray
				If Char.IsDigit(c) Then
					decimalBuilder.Append(c)
				End If
			Next

			newString &= (Me.decimalSeparator & decimalBuilder.ToString)
		End If

		' When validation fails, Text and the caret are left unchanged.
		If (ValidateMaxValue(newString)) Then
			' newString holds only digits, separators and a leading minus, so removing the group
			' separator leaves text the conversion can read. A lone separator counts as zero.
			Dim newDecimal As Decimal = If(newString.Replace(Me.groupSeparator, "") = Me.decimalSeparator, 0D, CDec(newString.Replace(Me.groupSeparator, "")))

			If (newDecimal < 0) Then
				' E.g. -1234.5 with Precision 2 shows as "(-1,234.50)" in red, with the minus kept
				' inside the parentheses.
				Me.Text = String.Format("({0})", newDecimal.ToString("N" & Me.Precision))
				Me.ForeColor = Color.Red
			Else
				Me.Text = newDecimal.ToString("N" & Me.Precision)
				Me.ForeColor = Color.Black
			End If

			If Me.ShowDecimalIfZero = False Then
				If Me.Text.EndsWith(GetPrecisionZeroes) Then
					Me.Text = Me.Text.Replace(GetPrecisionZeroes, "")
				End If
			End If

			' The caret moves by the growth of the unformatted newString over the old text. E.g.
			' old "123.00" with the caret at 3 and typing 4 gives newString "1,234.00", which is 2
			' longer, so the caret moves to 5, just after the 4.
			If (newString.Length - oldStringLength) <= 0 AndAlso SelectionStart > 0 Then
				Me.SelectionStart = SelectionStart - 1
			ElseIf (newString.Length - oldStringLength) > 2 Then
				Me.SelectionStart = SelectionStart + 1
			ElseIf (newString.Length - oldStringLength) > 1 Then
				Me.SelectionStart = SelectionStart + 2
			Else
				Me.SelectionStart = SelectionStart + 1
			End If
		End If

		' A result that reads as zero, e.g. "0.00", empties the box.
		If Me.Text <> "" AndAlso Me.Text <> "." Then
			If Convert.ToDecimal(Me.Text.Replace("(","").Replace(")","")) = 0 Then
				Me.Text = ""
			End If
			_preventevents = False
		End If
	End Sub
End Class
