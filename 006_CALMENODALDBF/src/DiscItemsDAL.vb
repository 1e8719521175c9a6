' Reads and writes rows of the DISCITEMS.DBF table through a DbRoutines engine, mapping each row
' to and from a DISCITEM entity. Each public method opens the table, which also refreshes the
' field pointers, works on it, and closes it again in its Finally block, so no handle outlives a
' call. Get_Field_Values and Set_Field_Values translate between the engine's current record and
' the entity. Searches first select an index tag (FILENO, FILESECLIN, FILEDESCKY or ID) and then
' build a key from padded field values. The table handle, the field pointers and the last return
' code are instance state shared by every method, so calls on one instance must not overlap.
Imports CALMENO.DAL.EDMX

Public Class DiscItemsDAL

	''' <summary>
	''' Engine that performs all table access; it is supplied by the caller and never replaced.
	''' </summary>
	Private _dbEngine As DbRoutines = Nothing
	''' <summary>
	''' Handle returned by the engine's OpenDatabase; 0 means the table is not open, which
	''' CloseDatabase and the Finally blocks test before closing.
	''' </summary>
	Private _discItems As Integer = 0
	Private _dataPath As String = String.Empty
	''' <summary>
	''' Return code of the most recent engine call; GetNextLineNo also overwrites it, so each method
	''' re-reads it right after the call it checks.
	''' </summary>
	Private _retCode As Short = 0

	''' <summary>
	''' The field pointers below are fetched from the engine by Set_Field_Pointers on every open and
	''' stay 0 until the first open.
	''' </summary>
	Private _id As Integer = 0
	Private _fileNo As Integer = 0
	Private _section As Integer = 0
	Private _lineNo As Integer = 0
	Private _descName As Integer = 0
	Private _descKey As Integer = 0
	Private _payeeType As Integer = 0
	Private _payeeCode As Integer = 0
	Private _payeeName As Integer = 0
	Private _payeeAddrs As Integer = 0
	Private _paidAtBuy As Integer = 0
	Private _paidPocBuy As Integer = 0
	Private _paidAtSel As Integer = 0
	Private _paidPocSel As Integer = 0
	Private _paidLender As Integer = 0
	Private _paidOther As Integer = 0
	Private _paidTotal As Integer = 0
	Private _annual As Integer = 0
	Private _months As Integer = 0
	Private _perMonth As Integer = 0
	Private _fromDate As Integer = 0
	Private _thruDate As Integer = 0
	Private _proCode As Integer = 0
	Private _proInitial As Integer = 0
	Private _financed As Integer = 0
	Private _sellerCrdt As Integer = 0
	Private _typeCode As Integer = 0
	Private _firstTime As Integer = 0
	Private _titleIncom As Integer = 0
	Private _titleAdj As Integer = 0
	Private _withhold As Integer = 0
	Private _check As Integer = 0

	Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
		_dataPath = dataPath
		_dbEngine = dbEngine
	End Sub

	''' <summary>
	''' Builds a blank entity. The loose-value AddRecord starts from it, so defaults such as
	''' PAYEETYPE -1, FIRSTTIME "T" and TITLEINCOM "F" reach the table for fields that method does
	''' not set. Get_Field_Values also starts from it but overwrites every field except FROMDATE and
	''' THRUDATE, which stay unset when the table holds no date.
	''' </summary>
	Private Function Initialize_Field_Values() As DISCITEM
		Return New DISCITEM() With {
			.ID = 0,
			.SECTION = String.Empty,
			.LINENO = -1,
			.DESCNAME = String.Empty,
			.DESCKEY = String.Empty,
			.PAYEETYPE = -1,
			.PAYEECODE = String.Empty,
			.PAYEENAME = String.Empty,
			.PAYEEADDRS = String.Empty,
			.PAIDATBUY = 0,
			.PAIDPOCBUY = 0,
			.PAIDATSEL = 0,
			.PAIDPOCSEL = 0,
			.PAIDLENDER = 0,
			.PAIDOTHER = 0,
			.PAIDTOTAL = 0,
			.ANNUAL = 0,
			.MONTHS = 0,
			.PERMONTH = 0,
			.PROCODE = String.Empty,
			.PROINITIAL = 0,
			.FINANCED = False,
			.SELLERCRDT = False,
			.TYPECODE = String.Empty,
			.FIRSTTIME = "T",
			.TITLEINCOM = "F",
			.TITLEADJ = 0,
			.WITHHOLD = 0,
			.CHECK = 0
		}
	End Function

	''' <summary>
	''' Looks up each column's pointer by name for the current handle; it must run after
	''' OpenDatabase sets _discItems, and any failed lookup propagates to the caller.
	''' </summary>
	Private Sub Set_Field_Pointers()
		Try
			_id = _dbEngine.GetFieldPointer(_discItems, "ID")

			_fileNo = _dbEngine.GetFieldPointer(_discItems, "FILENO")
			_section = _dbEngine.GetFieldPointer(_discItems, "SECTION")
			_lineNo = _dbEngine.GetFieldPointer(_discItems, "LINENO")
			_descName = _dbEngine.GetFieldPointer(_discItems, "DESCNAME")
			_descKey = _dbEngine.GetFieldPointer(_discItems, "DESCKEY")
			_payeeType = _dbEngine.GetFieldPointer(_discItems, "PAYEETYPE")
			_payeeCode = _dbEngine.GetFieldPointer(_discItems, "PAYEECODE")
			_payeeName = _dbEngine.GetFieldPointer(_discItems, "PAYEENAME")
			_payeeAddrs = _dbEngine.GetFieldPointer(_discItems, "PAYEEADDRS")
			_paidAtBuy = _dbEngine.GetFieldPointer(_discItems, "PAIDATBUY")
			_paidPocBuy = _dbEngine.GetFieldPointer(_discItems, "PAIDPOCBUY")
			_paidAtSel = _dbEngine.GetFieldPointer(_discItems, "PAIDATSEL")
			_paidPocSel = _dbEngine.GetFieldPointer(_discItems, "PAIDPOCSEL")
			_paidLender = _dbEngine.GetFieldPointer(_discItems, "PAIDLENDER")
			_paidOther = _dbEngine.GetFieldPointer(_discItems, "PAIDOTHER")
			_paidTotal = _dbEngine.GetFieldPointer(_discItems, "PAIDTOTAL")
			_annual = _dbEngine.GetFieldPointer(_discItems, "ANNUAL")
			_months = _dbEngine.GetFieldPointer(_discItems, "MONTHS")
			_perMonth = _dbEngine.GetFieldPointer(_discItems, "PERMONTH")
			_fromDate = _dbEngine.GetFieldPointer(_discItems, "FROMDATE")
			_thruDate = _dbEngine.GetFieldPointer(_discItems, "THRUDATE")
			_proCode = _dbEngine.GetFieldPointer(_discItems, "PROCODE")
			_proInitial = _dbEngine.GetFieldPointer(_discItems, "PROINITIAL")
			_financed = _dbEngine.GetFieldPointer(_discItems, "FINANCED")
			_sellerCrdt = _dbEngine.GetFieldPointer(_discItems, "SELLERCRDT")
			_typeCode = _dbEngine.GetFieldPointer(_discItems, "TYPECODE")
			_firstTime = _dbEngine.GetFieldPointer(_discItems, "FIRSTTIME")
			_titleIncom = _dbEngine.GetFieldPointer(_discItems, "TITLEINCOM")
			_titleAdj = _dbEngine.GetFieldPointer(_discItems, "TITLEADJ")
			_withhold = _dbEngine.GetFieldPointer(_discItems, "WITHHOLD")

			_fileNo = _dbEngine.GetFieldPointer(_discItems, "FILENO")
			_check = _dbEngine.GetFieldPointer(_discItems, "CHECK")

		Catch ex As Exception
			Throw
		End Try
	End Sub

	''' <summary>
	''' Copies the engine's current record into a new entity, so the table must already be
	''' positioned by a find or seek. FILENO is not read; only the columns listed here reach the
	''' entity.
	''' </summary>
	Private Function Get_Field_Values() As DISCITEM
		Dim entItem As DISCITEM = Initialize_Field_Values()

		Try
			With entItem
				' Field - ID
				.ID = _dbEngine.GetFieldValue_Integer(_id)
				' Field - SECTION
				.SECTION = _dbEngine.GetFieldValue_String(_section)
				' Field - LINENO
				.LINENO = _dbEngine.GetFieldValue_Integer(_lineNo)
				' Field - DESCNAME
				.DESCNAME = _dbEngine.GetFieldValue_String(_descName)
				' Field - DESCKEY
				.DESCKEY = _dbEngine.GetFieldValue_String(_descKey)
				' Field - PAYEETYPE
				.PAYEETYPE = _dbEngine.GetFieldValue_Integer(_payeeType)
				' Field - PAYEECODE
				.PAYEECODE = _dbEngine.GetFieldValue_String(_payeeCode)
				' Field - PAYEENAME
				.PAYEENAME = _dbEngine.GetFieldValue_String(_payeeName)
				' Field - PAYEEADDRS
				.PAYEEADDRS = _dbEngine.GetFieldValue_String(_payeeAddrs)
				' Field - PAIDATBUY
				.PAIDATBUY = _dbEngine.GetFieldValue_Double(_paidAtBuy)
				' Field - PAIDPOCBUY
				.PAIDPOCBUY = _dbEngine.GetFieldValue_Double(_paidPocBuy)
				' Field - PAIDATSEL
				.PAIDATSEL = _dbEngine.GetFieldValue_Double(_paidAtSel)
				' Field - PAIDPOCSEL
				.PAIDPOCSEL = _dbEngine.GetFieldValue_Double(_paidPocSel)
				' Field - PAIDLENDER
				.PAIDLENDER = _dbEngine.GetFieldValue_Double(_paidLender)
				' Field - PAIDOTHER
				.PAIDOTHER = _dbEngine.GetFieldValue_Double(_paidOther)
				' Field - PAIDTOTAL
				.PAIDTOTAL = _dbEngine.GetFieldValue_Double(_paidTotal)
				' Field - ANNUAL
				.ANNUAL = _dbEngine.GetFieldValue_Double(_annual)
				' Field - MONTHS
				.MONTHS = _dbEngine.GetFieldValue_Integer(_months)
				' Field - PERMONTH
				.PERMONTH = _dbEngine.GetFieldValue_Double(_perMonth)
				' Field - FROMDATE
				Dim val As String = _dbEngine.GetFieldValue_Date(_fromDate)
				' An empty date string means the record holds no date, so FROMDATE stays null
				' instead of reaching Date.Parse; non-empty text is parsed with the invariant
				' culture.
				If val <> String.Empty Then
					.FROMDATE = Date.Parse(val, Globalization.CultureInfo.InvariantCulture)
				End If
				' Field - THRUDATE
				val = _dbEngine.GetFieldValue_Date(_thruDate)
				If val <> String.Empty Then
					.THRUDATE = Date.Parse(val, Globalization.CultureInfo.InvariantCulture)
				End If
				' Field - PROCODE
				.PROCODE = _dbEngine.GetFieldValue_String(_proCode)
				' Field - PROINITIAL
				.PROINITIAL = _dbEngine.GetFieldValue_Double(_proInitial)
				' Field - FINANCED
				.FINANCED = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_financed))
				' Field - SELLERCRDT
				.SELLERCRDT = ConvertToBoolean(_dbEngine.GetFieldValue_Integer(_sellerCrdt))
				' Field - TYPECODE
				.TYPECODE = _dbEngine.GetFieldValue_String(_typeCode)
				' Field - FIRSTTIME
				.FIRSTTIME = _dbEngine.GetFieldValue_String(_firstTime)
				' Field - TITLEINCOM
				.TITLEINCOM = _dbEngine.GetFieldValue_String(_titleIncom)
				' Field - TITLEADJ
				.TITLEADJ = _dbEngine.GetFieldValue_Double(_titleAdj)
				' Field - WITHHOLD
				.WITHHOLD = _dbEngine.GetFieldValue_Integer(_withhold)
				' Field - CHECK
				.CHECK = _dbEngine.GetFieldValue_Integer(_check)

			End With

		Catch ex As Exception
			' Read failures, including a date string that Date.Parse rejects, propagate to the
			' calling method.
			Throw
		End Try

		Return entItem
	End Function

	''' <summary>
	''' Writes the entity into the engine's current record, which must be a new record begun by
	''' AddRecordStart or one locked with LockTheRecord. String fields are always written, while
	''' nullable numbers and dates are written only when they hold a value, so a null leaves what
	''' the record already has. FINANCED and SELLERCRDT differ: a null writes 0.
	''' </summary>
	Private Sub Set_Field_Values(ByVal entItems As DISCITEM, ByVal fileNo As String)
		Try
			' fileNo must not be Nothing, or ToUpper throws; an empty fileNo leaves the record's
			' FILENO as it was.
			fileNo = fileNo.ToUpper()
			With entItems
				' Field - FILENO
				If fileNo <> String.Empty Then
					_dbEngine.SetFieldValue(_fileNo, fileNo, FieldType.Character)
				End If
				' Field - ID
				If .ID.HasValue Then
					_dbEngine.SetFieldValue(_id, .ID.Value)
				End If
				' Field - SECTION
				_dbEngine.SetFieldValue(_section, .SECTION, FieldType.Character)
				' Field - LINENO
				If .LINENO.HasValue Then
					_dbEngine.SetFieldValue(_lineNo, .LINENO.Value)
				End If
				' Field - DESCNAME
				_dbEngine.SetFieldValue(_descName, .DESCNAME, FieldType.Character)
				' Field - DESCKEY
				_dbEngine.SetFieldValue(_descKey, .DESCKEY, FieldType.Character)
				' Field - PAYEETYPE
				If .PAYEETYPE.HasValue Then
					_dbEngine.SetFieldValue(_payeeType, .PAYEETYPE.Value)
				End If
				' Field - PAYEECODE
				_dbEngine.SetFieldValue(_payeeCode, .PAYEECODE, FieldType.Character)
				' Field - PAYEENAME
				_dbEngine.SetFieldValue(_payeeName, .PAYEENAME, FieldType.Character)
				' Field - PAYEEADDRS
				_dbEngine.SetFieldValue(_payeeAddrs, .PAYEEADDRS, FieldType.Character)
				' Field - PAIDATBUY
				If .PAIDATBUY.HasValue Then
					_dbEngine.SetFieldValue(_paidAtBuy, .PAIDATBUY.Value)
				End If
				' Field - PAIDPOCBUY
				If .PAIDPOCBUY.HasValue Then
					_dbEngine.SetFieldValue(_paidPocBuy, .PAIDPOCBUY.Value)
				End If
				' Field - PAIDATSEL
				If .PAIDATSEL.HasValue Then
					_dbEngine.SetFieldValue(_paidAtSel, .PAIDATSEL.Value)
				End If
				' Field - PAIDPOCSEL
				If .PAIDPOCSEL.HasValue Then
					_dbEngine.SetFieldValue(_paidPocSel, .PAIDPOCSEL.Value)
				End If
				' Field - PAIDLENDER
				If .PAIDLENDER.HasValue Then
					_dbEngine.SetFieldValue(_paidLender, .PAIDLENDER.Value)
				End If
				' Field - PAIDOTHER
				If .PAIDOTHER.HasValue Then
					_dbEngine.SetFieldValue(_paidOther, .PAIDOTHER.Value)
				End If
				' Field - PAIDTOTAL
				If .PAIDTOTAL.HasValue Then
					_dbEngine.SetFieldValue(_paidTotal, .PAIDTOTAL.Value)
				End If
				' Field - ANNUAL
				If .ANNUAL.HasValue Then
					_dbEngine.SetFieldValue(_annual, .ANNUAL.Value)
				End If
				' Field - MONTHS
				If .MONTHS.HasValue Then
					_dbEngine.SetFieldValue(_months, .MONTHS.Value)
				End If
				' Field - PERMONTH
				If .PERMONTH.HasValue Then
					_dbEngine.SetFieldValue(_perMonth, .PERMONTH.Value)
				End If
				' Field - FROMDATE
				If .FROMDATE.HasValue Then
					' Dates go to the engine as text with a two-digit month, a two-digit day and a
					' four-digit year, in that order.
					_dbEngine.SetFieldValue(_fromDate, .FROMDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
				End If
				' Field - THRUDATE
				If .THRUDATE.HasValue Then
					_dbEngine.SetFieldValue(_thruDate, .THRUDATE.Value.ToString("MM/dd/yyyy"), FieldType.Dates)
				End If
				' Field - PROCODE
				_dbEngine.SetFieldValue(_proCode, .PROCODE, FieldType.Character)
				' Field - PROINITIAL
				If .PROINITIAL.HasValue Then
					_dbEngine.SetFieldValue(_proInitial, .PROINITIAL.Value)
				End If
				' Field - FINANCED
				If .FINANCED.HasValue Then
					' CInt(True) is -1 in Visual Basic, so True is stored as -1;
					' ConvertToBoolean(Integer) maps any nonzero back to True, so the flag
					' survives a round trip.
					_dbEngine.SetFieldValue(_financed, CInt(.FINANCED.Value))
				Else
					' A null flag is stored as 0 and reads back as False.
					_dbEngine.SetFieldValue(_financed, 0)
				End If
				' Field - SELLERCRDT
				If .SELLERCRDT.HasValue Then
					_dbEngine.SetFieldValue(_sellerCrdt, CInt(.SELLERCRDT.Value))
				Else
					_dbEngine.SetFieldValue(_sellerCrdt, 0)
				End If
				' Field - TYPECODE
				_dbEngine.SetFieldValue(_typeCode, .TYPECODE, FieldType.Character)
				' Field - FIRSTTIME
				_dbEngine.SetFieldValue(_firstTime, .FIRSTTIME, FieldType.Character)
				' Field - TITLEINCOM
				_dbEngine.SetFieldValue(_titleIncom, .TITLEINCOM, FieldType.Character)
				' Field - TITLEADJ
				If .TITLEADJ.HasValue Then
					_dbEngine.SetFieldValue(_titleAdj, .TITLEADJ.Value)
				End If
				' Field - WITHHOLD
				If .WITHHOLD.HasValue Then
					_dbEngine.SetFieldValue(_withhold, .WITHHOLD.Value)
				End If
				' Field - CHECK
				If .CHECK.HasValue Then
					_dbEngine.SetFieldValue(_check, .CHECK.Value)
				End If

			End With

		Catch ex As Exception
			Throw
		End Try
	End Sub

	''' <summary>
	''' Appends one item built from loose values. It takes the next free line number in the file's
	''' section and an ID one above the last value of the ID tag, sets DESCKEY to "Other", and puts
	''' the amount in the buyer or seller column. Errors are shown in a message box and give False
	''' instead of propagating.
	''' </summary>
	Public Function AddRecord(ByVal fileNo As String, ByVal section As String, ByVal itemName As String, ByVal toWho As String, ByVal amount As Decimal, ByVal whoPays As String) As Boolean
		Dim retVal As Boolean = False

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() Then
				Dim lineNo As Integer = GetNextLineNo(fileNo, section)
				' Val turns the last ID tag value into a number before adding one, so a last ID of
				' 41 gives 42.
				Dim idNo As Double = Val(_dbEngine.GetLastTagValue(_discItems, "ID")) + 1

				_retCode = _dbEngine.AddRecordStart(_discItems)
				If _retCode = DbRoutines.RetCode.Success Then
					Dim entItem As DISCITEM = Initialize_Field_Values()
					With entItem
						.ID = CLng(idNo)
						.SECTION = section
						.LINENO = lineNo
						.DESCNAME = itemName
						.DESCKEY = "Other"
						.PAYEENAME = toWho
						' Only the exact text "Buyer" selects PAIDATBUY; any other value,
						' including "buyer", puts the amount in PAIDATSEL.
						If whoPays = "Buyer" Then
							.PAIDATBUY = amount
						Else
							.PAIDATSEL = amount
						End If
					End With

					' The blank entity's other defaults, such as PAYEETYPE -1 and FIRSTTIME "T",
					' are written along with the values set above.
					Set_Field_Values(entItem, fileNo)

					_retCode = _dbEngine.AddRecordFinish(_discItems)
					' This add counts as done when AddRecordFinish returns 0.
					If _retCode = DbRoutines.RetCode.Success Then
						retVal = True
					End If
				End If
			End If

		Catch ex As Exception
			MsgBox(ex.Message.ToString())

		Finally
			' Closing only a non-zero handle keeps a failed open from reaching the engine's close
			' call.
			If _discItems <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Appends the given entity as it stands: its own ID and LINENO are written if set, and no new
	''' ID or line number is assigned to it. Errors go to a message box and give False.
	''' </summary>
	Public Function AddRecord(ByVal entItem As DISCITEM, ByVal fileNo As String) As Boolean
		Dim retVal As Boolean = False

		Try
			fileNo = fileNo.ToUpper()

			If OpenDatabase() Then
				Dim lineNo As Integer = GetNextLineNo(fileNo, entItem.SECTION)
				Dim idNo As Double = Val(_dbEngine.GetLastTagValue(_discItems, "ID"))

				_retCode = _dbEngine.AddRecordStart(_discItems)
				If _retCode = DbRoutines.RetCode.Success Then
					Set_Field_Values(entItem, fileNo)

					_retCode = _dbEngine.AddRecordFinish(_discItems)
					If _retCode = DbRoutines.RetCode.Success Then
						retVal = True
					End If
				End If
			End If

		Catch ex As Exception
			MsgBox(ex.Message.ToString())

		Finally
			If _discItems <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Deletes every record of one file, found through the FILENO tag; the fileNo is uppercased to
	''' match how Set_Field_Values stores it.
	''' </summary>
	Public Function DeleteRecord(ByVal fileNo As String) As Boolean
		Dim retVal As Boolean = False

		Try
			If OpenDatabase() Then
				fileNo = fileNo.ToUpper()

				_dbEngine.SelectTag(_discItems, "FILENO")
				Dim searchStr As String = _dbEngine.PadSearch(_fileNo, fileNo)

				_retCode = _dbEngine.FindDatabase(_discItems, searchStr)
				' Each search starts again from the first match, so after a delete it finds the
				' next remaining record. A failed delete ends the loop. The result is that of the
				' last delete, and it is False when nothing matched.
				While _retCode = DbRoutines.RetCode.Success
					retVal = _dbEngine.DeleteRecord(_discItems)
					If Not retVal Then Exit While
					_retCode = _dbEngine.FindDatabase(_discItems, searchStr)
				End While
			End If

		Catch ex As Exception
			Throw

		Finally
			If _discItems <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Deletes every record in one section of a file. The key holds only the file and section parts
	''' of the FILESECLIN tag, without a line number, and the loop works like the file-wide
	''' overload.
	''' </summary>
	Public Function DeleteRecord(ByVal fileNo As String, ByVal section As String) As Boolean
		Dim retVal As Boolean = False

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() Then
				_dbEngine.SelectTag(_discItems, "FILESECLIN")
				' Only fileNo is uppercased; section is matched exactly as passed.
				Dim searchStr As String = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_section, section)

				_retCode = _dbEngine.FindDatabase(_discItems, searchStr)
				While _retCode = DbRoutines.RetCode.Success
					retVal = _dbEngine.DeleteRecord(_discItems)
					If Not retVal Then Exit While
					_retCode = _dbEngine.FindDatabase(_discItems, searchStr)
				End While
			End If

		Catch ex As Exception
			Throw

		Finally
			If _discItems <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Deletes every record of a file with the given DESCKEY through the FILEDESCKY tag, repeating
	''' the search after each delete like the other bulk deletes; key is used as passed, without
	''' uppercasing.
	''' </summary>
	Public Function DeleteRecordByKey(ByVal fileNo As String, ByVal key As String) As Boolean
		Dim retVal As Boolean = False

		Try
			If OpenDatabase() Then
				fileNo = fileNo.ToUpper()

				_dbEngine.SelectTag(_discItems, "FILEDESCKY")
				Dim searchStr As String = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_descKey, key)

				_retCode = _dbEngine.FindDatabase(_discItems, searchStr)
				While _retCode = DbRoutines.RetCode.Success
					retVal = _dbEngine.DeleteRecord(_discItems)
					If Not retVal Then Exit While
					_retCode = _dbEngine.FindDatabase(_discItems, searchStr)
				End While
			End If

		Catch ex As Exception
			Throw

		Finally
			If _discItems <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Deletes at most one record, the first match for the full file, section and line key; returns
	''' False when nothing matches or the open fails.
	''' </summary>
	Public Function DeleteRecord(ByVal fileNo As String, ByVal section As String, ByVal lineNo As Integer) As Boolean
		Dim retVal As Boolean = False

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() Then
				_dbEngine.SelectTag(_discItems, "FILESECLIN")
				Dim searchStr As String = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_section, section) & _dbEngine.PadSearch(_lineNo, lineNo)

				_retCode = _dbEngine.FindDatabase(_discItems, searchStr)
				If _retCode = DbRoutines.RetCode.Success Then
					retVal = _dbEngine.DeleteRecord(_discItems)
				End If
			End If

		Catch ex As Exception
			Throw

		Finally
			If _discItems <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Returns the records of a file, walking forward with FindDatabaseNext from the first match
	''' until the engine reports no further match. An empty list means no match or a failed open. An
	''' error is shown in a message box, and the items read so far are still returned.
	''' </summary>
	Public Function GetRecord(ByVal fileNo As String) As List(Of DISCITEM)
		Dim retVal As New List(Of DISCITEM)

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() Then

				_dbEngine.SelectTag(_discItems, "FILENO")
				Dim searchStr As String = _dbEngine.PadSearch(_fileNo, fileNo)

				_retCode = _dbEngine.FindDatabase(_discItems, searchStr)
				While _retCode = DbRoutines.RetCode.Success
					Dim entItem As DISCITEM = Get_Field_Values()
					If entItem IsNot Nothing Then
						retVal.Add(entItem)
					End If
					' FindDatabaseNext moves on from the current match, whereas the delete loops
					' restart with FindDatabase because each delete removes the record they stand
					' on.
					_retCode = _dbEngine.FindDatabaseNext(_discItems, searchStr)
				End While
			End If

		Catch ex As Exception
			MsgBox(ex.Message.ToString())

		Finally
			If _discItems <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Same walk as the file-wide GetRecord, but over the FILEDESCKY tag with file and DESCKEY, for
	''' example all "Other" items added by the loose-value AddRecord.
	''' </summary>
	Public Function GetRecord(ByVal fileNo As String, ByVal key As String) As List(Of DISCITEM)
		Dim retVal As New List(Of DISCITEM)

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() Then

				_dbEngine.SelectTag(_discItems, "FILEDESCKY")
				Dim searchStr As String = _dbEngine.PadSearch(_fileNo, fileNo) & _dbEngine.PadSearch(_descKey, key)

				_retCode = _dbEngine.FindDatabase(_discItems, searchStr)
				While _retCode = DbRoutines.RetCode.Success
					Dim entItem As DISCITEM = Get_Field_Values()
					If entItem IsNot Nothing Then
						retVal.Add(entItem)
					End If
					_retCode = _dbEngine.FindDatabaseNext(_discItems, searchStr)
				End While
			End If

		Catch ex As Exception
			MsgBox(ex.Message.ToString())

		Finally
			If _discItems <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Saves an entity by ID. When no record has that ID it appends one; otherwise it locks the
	''' found record, overwrites it and unlocks it. Unlike AddRecord and GetRecord, errors propagate
	''' to the caller.
	''' </summary>
	Public Function UpdateRecord(ByVal entItem As DISCITEM, ByVal fileNo As String) As Boolean
		Dim retVal As Boolean = False

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() Then

				' A missing, zero or negative ID is replaced by the last ID tag value plus one,
				' stored in entItem.ID before the seek.
				If Not entItem.ID.HasValue OrElse entItem.ID <= 0 Then
					entItem.ID = CLng(Val(_dbEngine.GetLastTagValue(_discItems, "ID")) + 1)
				End If

				_dbEngine.SelectTag(_discItems, "ID")

				' The seek converts the ID with CInt, so an ID above Integer.MaxValue throws an
				' OverflowException here.
				_retCode = _dbEngine.SeekDatabase(_discItems, CInt(entItem.ID.Value))
				If _retCode <> DbRoutines.RetCode.Success Then
					' Any non-success seek code counts as "no such ID" and leads to an append.
					_retCode = _dbEngine.AddRecordStart(_discItems)
					If _retCode = DbRoutines.RetCode.Success Then
						Set_Field_Values(entItem, fileNo)
						_retCode = _dbEngine.AddRecordFinish(_discItems)
						If _retCode = DbRoutines.RetCode.Success Then
							retVal = True
						End If
					End If

				Else
					If _dbEngine.LockTheRecord(_discItems) Then
						Set_Field_Values(entItem, fileNo)

						' The result reflects the unlock; if the lock fails, nothing is written
						' and False is returned.
						_retCode = _dbEngine.UnlockTheRecord(_discItems)
						If _retCode = DbRoutines.RetCode.Success Then
							retVal = True
						End If
					End If
				End If
			End If

		Catch ex As Exception
			Throw

		Finally
			If _discItems <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Saves a list of entities within one open, each by the same seek-then-add-or-overwrite rule
	''' as the single-entity UpdateRecord. The result becomes True once any item succeeds and never
	''' reverts, so a later failure still gives True, and an empty list gives False. An exception
	''' stops the loop, and items saved before it stay written.
	''' </summary>
	Public Function UpdateRecord(ByVal entItems As List(Of DISCITEM), ByVal fileNo As String) As Boolean
		Dim retVal As Boolean = False

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() Then
				For Each entItem As DISCITEM In entItems
					If Not entItem.ID.HasValue OrElse entItem.ID <= 0 Then
						entItem.ID = CLng(Val(_dbEngine.GetLastTagValue(_discItems, "ID")) + 1)
					End If

					_dbEngine.SelectTag(_discItems, "ID")

					_retCode = _dbEngine.SeekDatabase(_discItems, CInt(entItem.ID.Value))
					If _retCode <> DbRoutines.RetCode.Success Then
						_retCode = _dbEngine.AddRecordStart(_discItems)
						If _retCode = DbRoutines.RetCode.Success Then
							Set_Field_Values(entItem, fileNo)
							_retCode = _dbEngine.AddRecordFinish(_discItems)
							If _retCode = DbRoutines.RetCode.Success Then
								retVal = True
							End If
						End If

					Else
						If _dbEngine.LockTheRecord(_discItems) Then
							Set_Field_Values(entItem, fileNo)

							_retCode = _dbEngine.UnlockTheRecord(_discItems)
							If _retCode = DbRoutines.RetCode.Success Then
								retVal = True
							End If
						End If
					End If
				Next
			End If

		Catch ex As Exception
			Throw

		Finally
			If _discItems <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	Private Function GetNextLineNo(ByVal fileNo As String, ByVal section As String) As Integer
		' On Error Resume Next makes a failing call continue with the next statement, so an engine
		' error here never reaches the caller and a line number is still returned.
		On Error Resume Next
		GetNextLineNo = -1

		' The current index tag is saved and restored at the end, because the search below
		' switches to FILESECLIN.
		Dim tagNo As Integer = _dbEngine.GetTag(_discItems)

		fileNo = fileNo.ToUpper()
		_dbEngine.SelectTag(_discItems, "FILESECLIN")
		Dim searchStr As String = _dbEngine.PadSearch(_fileNo, fileNo)

		_retCode = _dbEngine.FindDatabase(_discItems, searchStr & _dbEngine.PadSearch(_section, section))
		While _retCode = DbRoutines.RetCode.Success
			GetNextLineNo = _dbEngine.GetFieldValue_Integer(_lineNo)
			_retCode = _dbEngine.FindDatabaseNext(_discItems, searchStr & _dbEngine.PadSearch(_section, section))
		End While

		' -1 serves as the not-found marker, so a stored LINENO of -1 is treated the same way and
		' also gives 1.
		If GetNextLineNo = -1 Then
			GetNextLineNo = 1
		Else
			GetNextLineNo = GetNextLineNo + 1
		End If

		' A saved tag number of 0 is not restored, which leaves FILESECLIN selected.
		If tagNo <> 0 Then
			_dbEngine.SelectTag(_discItems, tagNo)
		End If
	End Function

	''' <summary>
	''' Opens DISCITEMS.DBF and, on success, refreshes every field pointer for the new handle;
	''' returns False when the engine gives a 0 handle.
	''' </summary>
	Private Function OpenDatabase() As Boolean
		Dim retVal As Boolean = True

		' The file name is appended to _dataPath with no separator added, so the path passed to
		' the constructor must end with one.
		_discItems = _dbEngine.OpenDatabase(_dataPath & "DISCITEMS.DBF")
		If _discItems = 0 Then
			retVal = False
		Else
			Set_Field_Pointers()
		End If

		Return retVal
	End Function

	''' <summary>
	''' Resetting the handle to 0 marks the table as closed for the Finally checks and later opens.
	''' </summary>
	Private Sub CloseDatabase()
		If _discItems <> 0 Then
			_dbEngine.CloseDatabase(_discItems)
		End If

		_discItems = 0
	End Sub

	''' <summary>
	''' "T" in any case gives True and every other text gives False; Nothing would throw in ToUpper.
	''' </summary>
	Private Function ConvertToBoolean(value As String) As Boolean
		Dim retVal As Boolean
		If value.ToUpper() = "T" Then
			retVal = True
		Else
			retVal = False
		End If

		Return retVal
	End Function

	''' <summary>
	''' Used for FINANCED and SELLERCRDT: 0 is False and any other value, such as the -1 stored for
	''' True, is True.
	''' </summary>
	Private Function ConvertToBoolean(value As Integer) As Boolean
		Dim retVal As Boolean
		If value = 0 Then
			retVal = False
		Else
			retVal = True
		End If

		Return retVal
	End Function

End Class
