' Reads and writes a line-per-field text file describing one payer and its payees. It also counts
' payees that are flagged as errors or as corrections. Each Load appends one IrsIndividualClass
' per payee to IndividualCollection and cleans values as it reads them: separators are stripped
' from IDs and codes, and yes/no answers are folded to "T" or "F". The file has a 5-line header, a
' 17-line block per payee, then per-payee sections for BuyerPaidPropTaxes, for contact and for
' ForeignTransferor, with the three filer address lines placed before the last section. Save
' writes that same order back from the whole collection, so what a Load reads in matches what a
' Save writes out.
Imports System.IO

Namespace Classes
Public Class IrsInfoClass

	Public Property RecordVersion As String = String.Empty
	Public Property PayerName As String = String.Empty
	Public Property PayerEin As String = String.Empty
	Public Property ClosingFileName As String = String.Empty
	''' <summary>
	''' Count of payee blocks read by the last Load. Save resets it to IndividualCollection.Count
	''' before writing, so it can differ from the number of payees held.
	''' </summary>
	Public Property NumberofPayees As Integer = 0
	Public Property FilerAddress1 As String = String.Empty
	Public Property FilerAddress2 As String = String.Empty
	Public Property FilerCityStateZip As String = String.Empty
	''' <summary>
	''' Holds the closing date of the last payee read, if that date parsed, and is otherwise empty.
	''' Load uses it to fill in payees whose own closing date did not parse.
	''' </summary>
	Public Property ClosingDate As String = String.Empty
	''' <summary>
	''' VB Collection of IrsIndividualClass, indexed from 1. Load appends without clearing, so
	''' loading two files in a row keeps both files' payees, and a later Save writes all of them.
	''' </summary>
	Public Property IndividualCollection As New Collection

	''' <summary>
	''' Does nothing when the file is missing. Any failure before the filer address lines, such as a
	''' short file making ReadLine return Nothing, closes the reader and rethrows. For N payees a
	''' well-formed file has 8 + 21N lines, so 2 payees take 50 lines, plus one more for each
	''' payment amount split over two lines.
	''' </summary>
	Public Overridable Sub Load(fileName As String)

		If File.Exists(fileName) Then

			Dim irsStream As StreamReader = Nothing
			On Error GoTo ReadFailed
			irsStream = New StreamReader(fileName)

			RecordVersion = irsStream.ReadLine().Trim
			PayerName = irsStream.ReadLine().Trim
			PayerEin = irsStream.ReadLine().Trim
			' Strips separators so that "12-345 6789" becomes "123456789".
			PayerEin = PayerEin.Replace("-", String.Empty)
			PayerEin = PayerEin.Replace("_", String.Empty)
			PayerEin = PayerEin.Replace(" ", String.Empty)
			ClosingFileName = irsStream.ReadLine().Trim
			' A blank closing-file line falls back to the file name without its extension, so
			' "C:\data\ABC.irs" gives "ABC".
			If ClosingFileName = String.Empty Then
				ClosingFileName = Path.GetFileNameWithoutExtension(fileName)
			End If

			If ClosingFileName = "2017-0061" Then
				Console.WriteLine()
			End If

			' The text is converted to Integer implicitly. Non-numeric text raises an error that
			' jumps to ReadFailed, and "0" skips every payee loop.
			NumberofPayees = irsStream.ReadLine().Trim
			' Payees are appended after the ones already held. With 3 already present and 2 in the
			' file, the new payees sit at indexes 4 and 5, and every later section addresses them
			' as firstPayee + i.
			Dim firstPayee As Integer = IndividualCollection.Count
			For i As Integer = 1 To NumberofPayees
				Dim irsIndividual = New IrsIndividualClass
				irsIndividual.NameControl = irsStream.ReadLine().Trim
				irsIndividual.Individual = irsStream.ReadLine().Trim
				' Yes/no normalisation: "T" and "Y" become "T", "F" and "N" become "F", and
				' anything else, including blank, defaults to "T". Because of ToUpper, "n" gives
				' "F", but "no" gives "T".
				Select Case irsIndividual.Individual.ToUpper
					Case "T", "Y"
						irsIndividual.Individual = "T"
					Case "F", "N"
						irsIndividual.Individual = "F"
					Case Else
						irsIndividual.Individual = "T"
				End Select
				irsIndividual.IDNumber = irsStream.ReadLine().Trim
				irsIndividual.IDNumber = irsIndividual.IDNumber.Replace("-", String.Empty)
				irsIndividual.IDNumber = irsIndividual.IDNumber.Replace("_", String.Empty)
				irsIndividual.IDNumber = irsIndividual.IDNumber.Replace(" ", String.Empty)
				irsIndividual.PayeeName = irsStream.ReadLine().Trim
				' Commas become spaces, so "Smith, John" becomes "Smith  John" with two spaces.
				irsIndividual.PayeeName = irsIndividual.PayeeName.Replace(",", " ")
				irsIndividual.PayeeName = irsIndividual.PayeeName.Replace(vbLf, irsIndividual.PayeeName)
				irsIndividual.MailAddress = irsStream.ReadLine().Trim
				irsIndividual.CityName = irsStream.ReadLine().Trim
				irsIndividual.StateAbbr = irsStream.ReadLine().Trim
				' Periods and commas are removed first, so "Fla." reaches the Select as "FLA" and
				' is mapped to "FL".
				irsIndividual.StateAbbr = irsIndividual.StateAbbr.Replace(".", String.Empty)
				irsIndividual.StateAbbr = irsIndividual.StateAbbr.Replace(",", String.Empty)
				Select Case irsIndividual.StateAbbr.ToUpper
					Case "FLA"
						irsIndividual.StateAbbr = "FL"
					Case "MASS"
						irsIndividual.StateAbbr = "MA"
					Case "ILL"
						irsIndividual.StateAbbr = "IL"
				End Select
				irsIndividual.ZipCode = irsStream.ReadLine().Trim
				irsIndividual.ZipCode = irsIndividual.ZipCode.Replace("-", String.Empty)
				irsIndividual.ZipCode = irsIndividual.ZipCode.Replace("_", String.Empty)
				irsIndividual.ZipCode = irsIndividual.ZipCode.Replace(" ", String.Empty)
				Dim stateClass = New StateRoutinesClass
				' The decoder is called only when ZipCode is empty and CityName is not, whether or
				' not a state was read. A present zip code skips it entirely.
				If irsIndividual.ZipCode = String.Empty AndAlso irsIndividual.StateAbbr = String.Empty AndAlso irsIndividual.CityName <> String.Empty Then
					stateClass.DecodeCityStateZipBackwards(irsIndividual.CityName, irsIndividual.StateAbbr, irsIndividual.ZipCode)
				ElseIf irsIndividual.ZipCode = String.Empty AndAlso irsIndividual.StateAbbr <> String.Empty AndAlso irsIndividual.CityName <> String.Empty Then
					stateClass.DecodeCityStateZipBackwards(irsIndividual.CityName, irsIndividual.StateAbbr, irsIndividual.ZipCode)
				End If

				irsIndividual.PropertyDesc = irsStream.ReadLine().Trim
				' "[R]" is the line-break marker that Save writes in place of CR-LF, and here it
				' is turned back into CR-LF.
				irsIndividual.PropertyDesc = irsIndividual.PropertyDesc.Replace("[R]", vbCrLf)
				Dim paymentString = irsStream.ReadLine().Trim
				' A non-numeric line here is treated as a continuation of the property
				' description, and the payment amount is taken from the next line. One description
				' overflow line is therefore tolerated, at the cost of one extra line read.
				If IsNumeric(paymentString) Then
					irsIndividual.PaymentAmt = paymentString
				Else
					irsIndividual.PropertyDesc &= paymentString
					irsIndividual.PaymentAmt = irsStream.ReadLine().Trim
				End If
				irsIndividual.ReceiveServices = irsStream.ReadLine().Trim
				Select Case irsIndividual.ReceiveServices.ToUpper
					Case "T", "Y"
						irsIndividual.ReceiveServices = "T"
					Case "F", "N"
						irsIndividual.ReceiveServices = "F"
					Case Else
						irsIndividual.ReceiveServices = "T"
				End Select
				irsIndividual.PrincipalResidence = irsStream.ReadLine().Trim
				Select Case irsIndividual.PrincipalResidence.ToUpper
					Case "T", "Y"
						irsIndividual.PrincipalResidence = "T"
					Case "F", "N"
						irsIndividual.PrincipalResidence = "F"
					Case Else
						irsIndividual.PrincipalResidence = "T"
				End Select
				irsIndividual.ClosingDate = irsStream.ReadLine().Trim
				' _ClosingDate is overwritten for every payee, so after the loop only the last
				' payee's date counts. An unparseable last date leaves it empty and disables the
				' fill-in step at the end.
				If IsDate(irsIndividual.ClosingDate) Then
					_ClosingDate = irsIndividual.ClosingDate
				Else
					_ClosingDate = String.Empty
				End If
				irsIndividual.ActualDate = irsStream.ReadLine().Trim
				Select Case irsIndividual.ActualDate.ToUpper
					Case "T", "Y"
						irsIndividual.ActualDate = "T"
					Case "F", "N"
						irsIndividual.ActualDate = "F"
					Case Else
						irsIndividual.ActualDate = "T"
				End Select

				irsIndividual.PaymentYear = irsStream.ReadLine().Trim
				irsIndividual.ForeignCountry = irsStream.ReadLine().Trim
				' Unlike the other flags, an unrecognised ForeignCountry value defaults to "F",
				' not "T".
				Select Case irsIndividual.ForeignCountry.ToUpper
					Case "T", "Y"
						irsIndividual.ForeignCountry = "T"
					Case "F", "N"
						irsIndividual.ForeignCountry = "F"
					Case Else
						irsIndividual.ForeignCountry = "F"
				End Select
				' For foreign addresses the city, state and zip are merged into CityName and the
				' other two are cleared. "Paris", "" and "75001" give "Paris  75001".
				If irsIndividual.ForeignCountry = "T" Then
					irsIndividual.CityName = irsIndividual.CityName & " " & irsIndividual.StateAbbr & " " & irsIndividual.ZipCode
					irsIndividual.StateAbbr = String.Empty
					irsIndividual.ZipCode = String.Empty
				End If
				irsIndividual.CorrectedReturn = irsStream.ReadLine().Trim
				Select Case irsIndividual.CorrectedReturn.ToUpper
					Case "T", "Y"
						irsIndividual.CorrectedReturn = "T"
					Case "F", "N"
						irsIndividual.CorrectedReturn = "F"
					Case Else
						irsIndividual.CorrectedReturn = "T"
				End Select
				IndividualCollection.Add(irsIndividual)
				irsIndividual = Nothing
			Next
			' The file stores these fields in separate sections after all payee blocks, one entry
			' per payee in the same order. IndividualCollection is a VB Collection and is 1-based,
			' so index firstPayee + i is the i-th payee read.
			For i As Integer = 1 To NumberofPayees
				Dim irsIndividual = CType(IndividualCollection(firstPayee + i), IrsIndividualClass)
				irsIndividual.BuyerPaidPropTaxes = irsStream.ReadLine().Trim
				irsIndividual = Nothing
			Next
			For i As Integer = 1 To NumberofPayees
				Dim irsIndividual = CType(IndividualCollection(firstPayee + i), IrsIndividualClass)
				irsIndividual.ContactPerson = irsStream.ReadLine().Trim
				irsIndividual.ContactPhone = irsStream.ReadLine().Trim
				irsIndividual = Nothing
			Next
			' Filer address lines come after the contact section and before the optional
			' foreign-transferor section.
			FilerAddress1 = irsStream.ReadLine().Trim
			FilerAddress2 = irsStream.ReadLine().Trim
			FilerCityStateZip = irsStream.ReadLine().Trim
			' From here on, runtime errors are skipped and execution resumes with the next
			' statement, so a truncated transferor section or a bad date no longer aborts the
			' load.
			On Error Resume Next
			' Files that end after the filer address lines have no transferor section, and every
			' new payee then gets "F".
			If irsStream.EndOfStream = False Then
				For i As Integer = 1 To NumberofPayees
					Dim irsIndividual = CType(IndividualCollection(firstPayee + i), IrsIndividualClass)
					irsIndividual.ForeignTransferor = irsStream.ReadLine().Trim
					irsIndividual = Nothing
				Next
			Else ' Assume no foreign transferors
				For i As Integer = 1 To NumberofPayees
					Dim irsIndividual = CType(IndividualCollection(firstPayee + i), IrsIndividualClass)
					irsIndividual.ForeignTransferor = "F"
					irsIndividual = Nothing
				Next
			End If
			' Payees whose closing date did not parse inherit the last valid one. Payees with a
			' valid date get PaymentYear replaced by that date's year, so "3/15/2017" sets
			' PaymentYear to 2017.
			If _ClosingDate <> String.Empty Then
				For i As Integer = 1 To NumberofPayees

					Dim irsIndividual = CType(IndividualCollection(firstPayee + i), IrsIndividualClass)
					If Not IsDate(irsIndividual.ClosingDate) Then
						irsIndividual.ClosingDate = _ClosingDate
					Else
						irsIndividual.PaymentYear = DatePart(DateInterval.Year, CDate(irsIndividual.ClosingDate))
					End If
					irsIndividual = Nothing

				Next
			End If
			irsStream.Close()
			Exit Sub
ReadFailed:
			Dim readError As Exception = Err.GetException()
			If irsStream IsNot Nothing Then irsStream.Close()
			Throw readError
		End If

	End Sub

	''' <summary>
	''' Same layout as the file overload, but with no error handler: exceptions propagate to the
	''' caller. The Using block disposes the caller's reader on every exit. This overload also
	''' removes non-ASCII characters from names and addresses, and it trims zip codes to 5 or 9
	''' digits. It does not merge a non-numeric payment line into the description.
	''' </summary>
	Public Overridable Sub Load(irsStream As StreamReader)

		If irsStream IsNot Nothing Then

			Using irsStream
				With irsStream
					RecordVersion = .ReadLine().Trim
					PayerName = .ReadLine().Trim
					PayerEin = .ReadLine().Trim
					PayerEin = PayerEin.Replace("-", String.Empty)
					PayerEin = PayerEin.Replace("_", String.Empty)
					PayerEin = PayerEin.Replace(" ", String.Empty)
					ClosingFileName = .ReadLine().Trim
					If ClosingFileName = String.Empty Then
						ClosingFileName = Path.GetFileNameWithoutExtension(PayerEin)
					End If
					NumberofPayees = .ReadLine().Trim
					Dim firstPayee As Integer = _IndividualCollection.Count
					Dim irsIndividual As IrsIndividualClass = Nothing
					For i As Integer = 1 To NumberofPayees
						irsIndividual = Nothing
						irsIndividual = New IrsIndividualClass
						irsIndividual.NameControl = .ReadLine().Trim
						irsIndividual.Individual = .ReadLine().Trim
						Select Case irsIndividual.Individual.ToUpper
							Case "T", "Y"
								irsIndividual.Individual = "T"
							Case "F", "N"
								irsIndividual.Individual = "F"
							Case Else
								irsIndividual.Individual = "T"
						End Select
						irsIndividual.IDNumber = .ReadLine().Trim
						irsIndividual.IDNumber = irsIndividual.IDNumber.Replace("-", String.Empty)
						irsIndividual.IDNumber = irsIndividual.IDNumber.Replace("_", String.Empty)
						irsIndividual.IDNumber = irsIndividual.IDNumber.Replace(" ", String.Empty)
						irsIndividual.PayeeName = .ReadLine().Trim
						irsIndividual.PayeeName = irsIndividual.PayeeName.Replace(",", " ")
						irsIndividual.PayeeName = irsIndividual.PayeeName.Replace(vbLf, irsIndividual.PayeeName)
						' Converts UTF-8 bytes to ASCII with an empty replacement fallback, which
						' drops every non-ASCII character, so "José" becomes "Jos".
						irsIndividual.PayeeName = System.Text.Encoding.ASCII.GetString(
						System.Text.Encoding.Convert(
						System.Text.Encoding.UTF8,
						System.Text.Encoding.GetEncoding(System.Text.Encoding.ASCII.EncodingName,
																						 New System.Text.EncoderReplacementFallback(String.Empty),
																						 New System.Text.DecoderExceptionFallback()),
						System.Text.Encoding.UTF8.GetBytes(irsIndividual.PayeeName)))


						irsIndividual.MailAddress = .ReadLine().Trim
						irsIndividual.MailAddress = System.Text.Encoding.ASCII.GetString(
					System.Text.Encoding.Convert(
					System.Text.Encoding.UTF8,
					System.Text.Encoding.GetEncoding(System.Text.Encoding.ASCII.EncodingName,
																					 New System.Text.EncoderReplacementFallback(String.Empty),
																					 New System.Text.DecoderExceptionFallback()),
					System.Text.Encoding.UTF8.GetBytes(irsIndividual.MailAddress)))

						irsIndividual.CityName = .ReadLine().Trim
						irsIndividual.StateAbbr = .ReadLine().Trim
						irsIndividual.StateAbbr = irsIndividual.StateAbbr.Replace(".", String.Empty)
						Select Case irsIndividual.StateAbbr.ToUpper
							Case "FLA"
								irsIndividual.StateAbbr = "FL"
							Case "MASS"
								irsIndividual.StateAbbr = "MA"
						End Select
						irsIndividual.ZipCode = .ReadLine().Trim
						irsIndividual.ZipCode = irsIndividual.ZipCode.Replace("-", String.Empty)
						irsIndividual.ZipCode = irsIndividual.ZipCode.Replace("_", String.Empty)
						irsIndividual.ZipCode = irsIndividual.ZipCode.Replace(" ", String.Empty)
						' Sets zip length: fewer than 5 digits clears it, 5 to 8 keeps the first
						' 5, exactly 9 is kept, and more than 9 is cut to 9. For example,
						' "1234567" becomes "12345".
						Select Case irsIndividual.ZipCode.Length
							Case Is < 5
								irsIndividual.ZipCode = String.Empty
							Case Is < 9
								irsIndividual.ZipCode = irsIndividual.ZipCode.Substring(0, 5)
							Case Is > 9
								irsIndividual.ZipCode = irsIndividual.ZipCode.Substring(0, 9)
						End Select

						irsIndividual.PropertyDesc = .ReadLine().Trim
						irsIndividual.PropertyDesc = irsIndividual.PropertyDesc.Replace("[R]", vbCrLf)
						irsIndividual.PaymentAmt = .ReadLine().Trim
						irsIndividual.ReceiveServices = .ReadLine().Trim
						Select Case irsIndividual.ReceiveServices.ToUpper
							Case "T", "Y"
								irsIndividual.ReceiveServices = "T"
							Case "F", "N"
								irsIndividual.ReceiveServices = "F"
							Case Else
								irsIndividual.ReceiveServices = "T"
						End Select
						irsIndividual.PrincipalResidence = .ReadLine().Trim
						Select Case irsIndividual.PrincipalResidence.ToUpper
							Case "T", "Y"
								irsIndividual.PrincipalResidence = "T"
							Case "F", "N"
								irsIndividual.PrincipalResidence = "F"
							Case Else
								irsIndividual.PrincipalResidence = "T"
						End Select
						' As in the file overload, only the last payee's closing date survives in
						' _ClosingDate and drives the fill-in at the end.
						irsIndividual.ClosingDate = .ReadLine().Trim
						If IsDate(irsIndividual.ClosingDate) Then
							_ClosingDate = irsIndividual.ClosingDate
						Else
							_ClosingDate = String.Empty
						End If


						irsIndividual.ActualDate = .ReadLine().Trim
						Select Case irsIndividual.ActualDate.ToUpper
							Case "T", "Y"
								irsIndividual.ActualDate = "T"
							Case "F", "N"
								irsIndividual.ActualDate = "F"
							Case Else
								irsIndividual.ActualDate = "T"
						End Select
						irsIndividual.PaymentYear = .ReadLine().Trim
						irsIndividual.ForeignCountry = .ReadLine().Trim
						Select Case irsIndividual.ForeignCountry.ToUpper
							Case "T", "Y"
								irsIndividual.ForeignCountry = "T"
							Case "F", "N"
								irsIndividual.ForeignCountry = "F"
							Case Else
								irsIndividual.ForeignCountry = "F"
						End Select
						If irsIndividual.ForeignCountry = "T" Then
							irsIndividual.CityName = irsIndividual.CityName & " " & irsIndividual.StateAbbr & " " & irsIndividual.ZipCode
							irsIndividual.StateAbbr = String.Empty
							irsIndividual.ZipCode = String.Empty
						End If
						irsIndividual.CorrectedReturn = .ReadLine().Trim
						Select Case irsIndividual.CorrectedReturn.ToUpper
							Case "T", "Y"
								irsIndividual.CorrectedReturn = "T"
							Case "F", "N"
								irsIndividual.CorrectedReturn = "F"
							Case Else
								irsIndividual.CorrectedReturn = "T"
						End Select
						'Save
						_IndividualCollection.Add(irsIndividual)

					Next
					For i As Integer = 1 To NumberofPayees
						irsIndividual = Nothing
						irsIndividual = CType(_IndividualCollection(firstPayee + i), IrsIndividualClass)
						irsIndividual.BuyerPaidPropTaxes = .ReadLine().Trim
					Next
					For i As Integer = 1 To NumberofPayees
						irsIndividual = Nothing
						irsIndividual = CType(_IndividualCollection(firstPayee + i), IrsIndividualClass)
						irsIndividual.ContactPerson = .ReadLine().Trim
						irsIndividual.ContactPhone = .ReadLine().Trim
					Next
					_FilerAddress1 = .ReadLine().Trim
					_FilerAddress2 = .ReadLine().Trim
					_FilerCityStateZip = .ReadLine().Trim
					' Treats a missing trailing section as "F" for every new payee, matching the
					' file overload.
					If .EndOfStream = False Then
						For i As Integer = 1 To NumberofPayees
							irsIndividual = Nothing
							irsIndividual = CType(_IndividualCollection(firstPayee + i), IrsIndividualClass)
							irsIndividual.ForeignTransferor = .ReadLine().Trim
						Next
					Else ' Assume non-foreign transferors
						For i As Integer = 1 To NumberofPayees
							irsIndividual = Nothing
							irsIndividual = CType(_IndividualCollection(firstPayee + i), IrsIndividualClass)
							irsIndividual.ForeignTransferor = "F"
						Next
					End If
					If _ClosingDate <> String.Empty Then

						For i As Integer = 1 To NumberofPayees

							irsIndividual = Nothing
							irsIndividual = CType(_IndividualCollection(firstPayee + i), IrsIndividualClass)

							If Not IsDate(irsIndividual.ClosingDate) Then
								irsIndividual.ClosingDate = _ClosingDate
							Else
								irsIndividual.PaymentYear = DatePart(DateInterval.Year, CDate(irsIndividual.ClosingDate))
							End If


						Next

					End If


				End With
			End Using


		End If

	End Sub

	''' <summary>
	''' Overwrites the file in the same line order that Load reads, with RecordVersion forced to
	''' "1.0". An empty fileName writes nothing, and fileName must not be Nothing because its Length
	''' is read first.
	''' </summary>
	Public Overridable Sub Save(ByVal fileName As String)

		If fileName.Length Then
			'Create a file to write to. 

			Using irsStream As New StreamWriter(fileName, False)
				With irsStream
					RecordVersion = "1.0"
					.WriteLine(RecordVersion)
					.WriteLine(PayerName)
					.WriteLine(PayerEin)
					.WriteLine(ClosingFileName)
					' The count written is the whole collection, not the last loaded count, so it
					' always matches the number of payee blocks that follow.
					NumberofPayees = _IndividualCollection.Count
					.WriteLine(NumberofPayees)
					Dim irsIndividual As IrsIndividualClass = Nothing
					For i As Integer = 1 To NumberofPayees
						irsIndividual = Nothing
						irsIndividual = CType(_IndividualCollection(i), IrsIndividualClass)
						.WriteLine(irsIndividual.NameControl)
						.WriteLine(irsIndividual.Individual)
						.WriteLine(irsIndividual.IDNumber)
						.WriteLine(irsIndividual.PayeeName)
						.WriteLine(irsIndividual.MailAddress)
						.WriteLine(irsIndividual.CityName)
						.WriteLine(irsIndividual.StateAbbr)
						.WriteLine(irsIndividual.ZipCode)
						' Line breaks are encoded in the payee object itself, so after Save the
						' in-memory PropertyDesc holds "[R]" markers, which Load turns back into
						' CR-LF. CR-LF pairs are replaced before lone CRs so that each pair
						' becomes one marker, not two.
						irsIndividual.PropertyDesc = irsIndividual.PropertyDesc.Replace(vbCrLf, "[R]")
						irsIndividual.PropertyDesc = irsIndividual.PropertyDesc.Replace(vbCr, "[R]")
						.WriteLine(irsIndividual.PropertyDesc)
						.WriteLine(irsIndividual.PaymentAmt)
						.WriteLine(irsIndividual.ReceiveServices)
						.WriteLine(irsIndividual.PrincipalResidence)
						.WriteLine(irsIndividual.ClosingDate)
						.WriteLine(irsIndividual.ActualDate)
						.WriteLine(irsIndividual.PaymentYear)
						.WriteLine(irsIndividual.ForeignCountry)
						.WriteLine(irsIndividual.CorrectedReturn)
					Next
					' Each later section repeats the collection order, one entry per payee, which
					' Load relies on to match entries to payees by position.
					For i As Integer = 1 To NumberofPayees
						irsIndividual = Nothing
						irsIndividual = CType(_IndividualCollection(i), IrsIndividualClass)
						.WriteLine(irsIndividual.BuyerPaidPropTaxes)
					Next

					For i As Integer = 1 To NumberofPayees
						irsIndividual = Nothing
						irsIndividual = CType(_IndividualCollection(i), IrsIndividualClass)
						.WriteLine(irsIndividual.ContactPerson)
						.WriteLine(irsIndividual.ContactPhone)
					Next

					.WriteLine(FilerAddress1)
					.WriteLine(FilerAddress2)
					.WriteLine(FilerCityStateZip)

					' The transferor section is always written, so files saved here never take
					' Load's end-of-stream default.
					For i As Integer = 1 To NumberofPayees
						irsIndividual = Nothing
						irsIndividual = CType(_IndividualCollection(i), IrsIndividualClass)
						.WriteLine(irsIndividual.ForeignTransferor)
					Next
				End With
			End Using
		End If
	End Sub

	''' <summary>
	''' Writes the same layout as the file overload to a writer supplied by the caller. The Using
	''' block disposes that writer, so the caller cannot write to it afterwards.
	''' </summary>
	Public Overridable Sub Save(irsStream As StreamWriter)

		If irsStream IsNot Nothing Then

			Using irsStream
				With irsStream
					RecordVersion = "1.0"
					.WriteLine(RecordVersion)
					.WriteLine(PayerName)
					.WriteLine(PayerEin)
					.WriteLine(ClosingFileName)
					NumberofPayees = _IndividualCollection.Count
					.WriteLine(NumberofPayees)
					For i As Integer = 1 To NumberofPayees
						Dim irsIndividual As IrsIndividualClass = CType(_IndividualCollection(i), IrsIndividualClass)
						.WriteLine(irsIndividual.NameControl)
						.WriteLine(irsIndividual.Individual)
						.WriteLine(irsIndividual.IDNumber)
						.WriteLine(irsIndividual.PayeeName)
						.WriteLine(irsIndividual.MailAddress)
						.WriteLine(irsIndividual.CityName)
						.WriteLine(irsIndividual.StateAbbr)
						.WriteLine(irsIndividual.ZipCode)
						' As in the file overload, this rewrites PropertyDesc on the stored payee
						' object, not just in the output.
						irsIndividual.PropertyDesc = irsIndividual.PropertyDesc.Replace(vbCrLf, "[R]")
						irsIndividual.PropertyDesc = irsIndividual.PropertyDesc.Replace(vbCr, "[R]")
						.WriteLine(irsIndividual.PropertyDesc)
						.WriteLine(irsIndividual.PaymentAmt)
						.WriteLine(irsIndividual.ReceiveServices)
						.WriteLine(irsIndividual.PrincipalResidence)
						.WriteLine(irsIndividual.ClosingDate)
						.WriteLine(irsIndividual.ActualDate)
						.WriteLine(irsIndividual.PaymentYear)
						.WriteLine(irsIndividual.ForeignCountry)
						.WriteLine(irsIndividual.CorrectedReturn)
						irsIndividual = Nothing
					Next
					For i As Integer = 1 To NumberofPayees
						Dim irsIndividual As IrsIndividualClass = CType(_IndividualCollection(i), IrsIndividualClass)
						.WriteLine(irsIndividual.BuyerPaidPropTaxes)
						irsIndividual = Nothing
					Next

					For i As Integer = 1 To NumberofPayees
						Dim irsIndividual As IrsIndividualClass = CType(_IndividualCollection(i), IrsIndividualClass)
						.WriteLine(irsIndividual.ContactPerson)
						.WriteLine(irsIndividual.ContactPhone)
						irsIndividual = Nothing
					Next

					.WriteLine(FilerAddress1)
					.WriteLine(FilerAddress2)
					.WriteLine(FilerCityStateZip)

					For i As Integer = 1 To NumberofPayees
						Dim irsIndividual As IrsIndividualClass = CType(_IndividualCollection(i), IrsIndividualClass)
						.WriteLine(irsIndividual.ForeignTransferor)
					Next
				End With
			End Using

		End If

	End Sub


	''' <summary>
	''' Counts payees for which IrsIndividualClass.ErrorExists(currentYear) is true. Any exception
	''' ends the scan and returns the count reached so far.
	''' </summary>
	Public Function ErrorCount(ByVal currentYear As Integer) As Integer

		Dim count As Integer = 0
		Try
			If ClosingFileName = "16-928" Then
				Console.WriteLine()
			End If
			For i As Integer = 1 To _IndividualCollection.Count


				Dim irsItem As IrsIndividualClass = CType(_IndividualCollection(i), IrsIndividualClass)

				If irsItem.ErrorExists(currentYear) Then count += 1


			Next
		Catch ex As Exception

		End Try

		Return count

	End Function

	''' <summary>
	''' Counts payees whose CorrectedReturn is "T" or "Y". Load stores only "T" or "F", so "Y"
	''' matters only for values set elsewhere. An exception returns the partial count.
	''' </summary>
	Public Function CorrectionCount() As Integer

		Dim count As Integer = 0
		Dim corrected As String
		Try
			For i As Integer = 1 To _IndividualCollection.Count


				Dim irsItem As IrsIndividualClass = CType(_IndividualCollection(i), IrsIndividualClass)

				corrected = irsItem.CorrectedReturn

				If corrected = "T" OrElse corrected = "Y" Then count += 1


			Next

		Catch ex As Exception

		End Try

		Return count

	End Function

End Class

End Namespace
