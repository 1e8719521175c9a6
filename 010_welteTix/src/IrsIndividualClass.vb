''' <summary>
''' Holds one payee and property record as plain strings and numbers, and checks it two ways against
''' the same rules. ErrorExists stops at the first failing check and also requires PaymentYear to
''' equal the year passed in. ErrorArray runs every check, ignores the year, and collects one
''' message per failure. Both use IsValidTaxID for the ID rule, so a rule change has to be made in
''' both methods to keep them in agreement.
''' </summary>
Public Class IrsIndividualClass
#Region "Class Properties"
	Public Property NameControl As String = String.Empty
	Public Property Individual As String = String.Empty
	Public Property IDNumber As String = String.Empty
	Public Property PayeeName As String = String.Empty
	Public Property MailAddress As String = String.Empty
	Public Property CityName As String = String.Empty
	Public Property StateAbbr As String = String.Empty
	Public Property ZipCode As String = String.Empty
	Public Property PropertyDesc As String = String.Empty
	Public Property PaymentAmt As Double = 0
	Public Property ReceiveServices As String = String.Empty
	Public Property PrincipalResidence As String = String.Empty
	Public Property ClosingDate As String = String.Empty
	Public Property ActualDate As String = String.Empty
	Public Property PaymentYear As Integer = 0
	Public Property ForeignCountry As String = String.Empty
	Public Property CorrectedReturn As String = String.Empty
	Public Property BuyerPaidPropTaxes As Double = 0
	Public Property ContactPerson As String = String.Empty
	Public Property ContactPhone As String = String.Empty
	Public Property ForeignTransferor As String = String.Empty
#End Region

	''' <summary>
	''' Returns True as soon as any check fails. The flag fields are compared untrimmed, so a single
	''' space counts as specified. A record that is valid in every other way still fails when
	''' PaymentYear differs from currentYear.
	''' </summary>
	Public Function ErrorExists(currentYear As Integer) As Boolean
		If _PayeeName.Trim = String.Empty Then
			Return True
		ElseIf _MailAddress.Trim = String.Empty Then
			Return True
		ElseIf _PropertyDesc.Trim = String.Empty Then
			Return True
		ElseIf _ReceiveServices = String.Empty Then
			Return True
		ElseIf _PrincipalResidence = String.Empty Then
			Return True
		ElseIf _ActualDate = String.Empty Then
			Return True
		Else
			' ForeignCountry T or Y needs only a city. F, N or empty needs a state, a city and a
			' ZIP. Any other value is an error by itself.
			Select Case _ForeignCountry
				Case "T", "Y"
					If _CityName.Trim = String.Empty Then Return True
				Case "F", "N", String.Empty
					If _MailAddress.Trim = String.Empty Then
						Return True
					ElseIf _StateAbbr.Trim = String.Empty Then
						Return True
					ElseIf StateRoutinesClass.StateInitialsToName(_StateAbbr) = String.Empty Then
						If StateRoutinesClass.StateNameToInitials(_StateAbbr) = String.Empty Then
							Return True
						End If
					End If
					Dim goodCity As Boolean = (_CityName.Trim <> String.Empty)
					If Not goodCity Then Return True
					' Length is counted after trimming: 12345 and 123456789 pass, but a hyphenated
					' 12345-6789 has 10 characters and fails.
					Select Case _ZipCode.Trim.Length
						Case 0
							Return True
						Case 5, 9
							'Do Nothing
						Case Else
							Return True
					End Select
				Case Else
					Return True
			End Select
			' The tax ID is checked only for F, N or empty. T, Y and any other value skip the
			' check without an error.
			Select Case _ForeignTransferor
				Case "T", "Y"
				Case "F", "N", String.Empty
					If Not IsValidTaxID(False) Then
						Return True
					End If
			End Select
			' A zero amount is rejected only when both flags are exactly F. Any other combination
			' allows zero.
			If _PaymentAmt = 0 AndAlso _ReceiveServices = "F" AndAlso _CorrectedReturn = "F" Then
				Return True
			Else
				' Underscores and slashes are stripped so that a masked entry counts only its
				' digits: a blank mask __/__/____ gives 0, and a filled MM/DD/YYYY gives 8.
				Dim dateLen = _ClosingDate.Replace("_", String.Empty).Replace("/", String.Empty).Length
				If dateLen <> 8 Then
					Return True
				Else
					If _PaymentYear <> currentYear Then Return True
					Return False
				End If
			End If
		End If
	End Function
	''' <summary>
	''' Returns Nothing, not an empty array, when every check passes, so callers must test for
	''' Nothing. The array grows by one slot per failure, which keeps the messages in check order.
	''' PaymentYear is not checked here.
	''' </summary>
	Public Function ErrorArray() As String()
		Dim errors() As String = Nothing
		If _PayeeName.Trim = String.Empty Then
			System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
			errors(errors.Length - 1) = "Payee Name Missing"
		End If
		If _MailAddress.Trim = String.Empty Then
			System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
			errors(errors.Length - 1) = "Street Address Missing"
		End If
		If _PropertyDesc.Trim = String.Empty Then
			System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
			errors(errors.Length - 1) = "Property Description Invalid"
		End If
		If _ReceiveServices = String.Empty Then
			System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
			errors(errors.Length - 1) = "Property/Services Value Not Specified"
		End If
		If _PrincipalResidence = String.Empty Then
			System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
			errors(errors.Length - 1) = "Principal Residence Value Not Specified"
		End If
		If _ActualDate = String.Empty Then
			System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
			errors(errors.Length - 1) = "Actual Date Value Not Specified"
		End If
		Select Case _ForeignCountry
			Case "T", "Y"
				If _CityName.Trim = String.Empty Then
					System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
					errors(errors.Length - 1) = "Foreign Address Missing"
				End If
			Case "F", "N", String.Empty
				If _StateAbbr.Trim = String.Empty Then
					System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
					errors(errors.Length - 1) = "State Name Missing"
				ElseIf StateRoutinesClass.StateInitialsToName(_StateAbbr) = String.Empty Then
					If StateRoutinesClass.StateNameToInitials(_StateAbbr) = String.Empty Then
						System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
						errors(errors.Length - 1) = "State Name Invalid"
					End If
				End If
				Dim goodCity As Boolean = (_CityName.Trim <> String.Empty)
				If Not goodCity Then
					System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
					errors(errors.Length - 1) = "City Name Missing"
				End If
				Select Case _ZipCode.Trim.Length
					Case 5, 9
						'Do Nothing
					Case Else
						System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
						errors(errors.Length - 1) = "Zip Code Invalid"
				End Select
			Case Else
				System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
				errors(errors.Length - 1) = "Foriegn Address Indicator Invalid"
		End Select
		Select Case _ForeignTransferor
			Case "T", "Y"
			Case "F", "N", String.Empty
				If Not IsValidTaxID(False) Then
					System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
					errors(errors.Length - 1) = "Invalid SSN/Tax ID"
				End If
		End Select
		If _PaymentAmt = 0 AndAlso _ReceiveServices = "F" AndAlso _CorrectedReturn = "F" Then
			System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
			errors(errors.Length - 1) = "Payment Amount Invalid"
		End If
		Dim dateLen = _ClosingDate.Replace("_", String.Empty).Replace("/", String.Empty).Length
		If dateLen <> 8 Then
			System.Array.Resize(errors, If(errors Is Nothing, 1, errors.Length + 1))
			errors(errors.Length - 1) = "No Closing Date Specified"
		End If
		Return errors
	End Function
	''' <summary>
	''' Rejects the nine-digit repeats and 123456789 after trimming. An empty ID passes only when
	''' skipEmpty is True, and both callers pass False. Any other value of 9 or more characters
	''' passes without a digit check, so 12-3456789 is accepted and 12345678 is not.
	''' </summary>
	Private Function IsValidTaxID(skipEmpty As Boolean) As Boolean
		Select Case _IDNumber.Trim
			Case "111111111", "222222222", "333333333", "444444444", "555555555", "666666666", "777777777", "888888888", "999999999", "000000000", "123456789"
				Return False
			Case String.Empty
				If skipEmpty Then
					Return True
				Else
					Return False
				End If
			Case Else
				If _IDNumber.Trim.Length < 9 Then
					Return False
				Else
					Return True
				End If
		End Select
	End Function
End Class
