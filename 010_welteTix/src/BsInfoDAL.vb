' Reads and writes rows of the BSINFO.DBF table under a data path, mapping each row to and from a
' BSINFO entity. Every public routine opens the table, which also looks up each column's field
' pointer by name, does its work through the engine, and closes the table again in a Finally
' block, so no table handle stays open between calls. Lookups, deletes and in-place updates seek
' on the BSFILFLGOR tag with a key built from the padded file number, the trimmed upper-case flag
' and the padded order. Get_Field_Values and Set_Field_Values copy the columns one by one, and the
' two yes/no columns are stored as "T" or "F". The engine can be passed in by a caller or created
' here.
Imports welteTix
Imports welteTix.ccLink


Public Class BsInfoDAL

#Region "Table Variables"
	''' <summary>
	''' Engine that every table call goes through; either passed to the constructor or created
	''' there.
	''' </summary>
	Private _dbEngine As DbRoutines = Nothing
	''' <summary>
	''' Handle of the open BSINFO table; 0 means the table is not open, and the Finally blocks and
	''' CloseDatabase rely on that.
	''' </summary>
	Private _bsInfo As Int32 = 0
	''' <summary>
	''' Prefix joined directly to "BSINFO.DBF" with no separator added, so "data\" yields
	''' "data\BSINFO.DBF" while "data" would yield "dataBSINFO.DBF".
	''' </summary>
	Private _dataPath As String = String.Empty
	''' <summary>
	''' Holds the result of the latest engine call; each routine overwrites it and compares it with
	''' DbRoutines.RetCode.Success.
	''' </summary>
	Private _retCode As Short = 0
	''' <summary>
	''' True only when the constructor created the engine; OpenDatabase checks it after a failed
	''' open.
	''' </summary>
	Private _ownsEngine As Boolean = False

	''' <summary>
	''' Column pointers filled by Set_Field_Pointers each time the table opens; they belong to the
	''' handle that was current at that time.
	''' </summary>
	Dim _bsFileNo As Int32 = 0
	Dim _bsFlag As Int32 = 0
	Dim _bsOrder As Int32 = 0
	Dim _bsType As Int32 = 0
	Dim _bsPrefix As Int32 = 0
	Dim _bsName As Int32 = 0
	Dim _bsAttach As Int32 = 0
	Dim _bsSsnTaxId As Int32 = 0
	Dim _bsVeteran As Int32 = 0
	Dim _bsJoining As Int32 = 0
	Dim _bsStreet As Int32 = 0
	Dim _bsCity As Int32 = 0
	Dim _bsState As Int32 = 0
	Dim _bsZip As Int32 = 0
	Dim _bsLastName As Int32 = 0
	Dim _bsSoundex As Int32 = 0
	Dim _informant As Int32 = 0
	Dim _infAccCode As Int32 = 0
	Dim _infPasswrd As Int32 = 0
	Dim _infNotice As Int32 = 0
	Dim _bsFirst As Int32 = 0
	Dim _bsMiddle As Int32 = 0
	Dim _bsSuffix As Int32 = 0
	Dim _bsEmail1 As Int32 = 0
	Dim _bsEmail2 As Int32 = 0
	Dim _bsEmail3 As Int32 = 0
	Dim _bsPhone1 As Int32 = 0
	Dim _bsPhone2 As Int32 = 0
	Dim _bsPhone3 As Int32 = 0
	Dim _bsPhone1Ex As Int32 = 0
	Dim _bsPhone2Ex As Int32 = 0
	Dim _bsPhone3Ex As Int32 = 0
	Dim _bsPhone1Ty As Int32 = 0
	Dim _bsPhone2Ty As Int32 = 0
	Dim _bsPhone3Ty As Int32 = 0
	Dim _bsForeign As Int32 = 0
	Dim _bsSignHud As Int32 = 0
	Dim _bsGuid As Int32 = 0
#End Region

	''' <summary>
	''' A Nothing engine makes the class create and own one; a supplied engine is used as given and
	''' the class does not own it.
	''' </summary>
	Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
		_dataPath = dataPath
		If (dbEngine Is Nothing) Then
			_dbEngine = New DbRoutines()
			_ownsEngine = True
		Else
			_dbEngine = dbEngine
		End If
	End Sub

#Region "Private Routines"
	''' <summary>
	''' Builds the default entity with empty strings, zero numbers and False flags. Get_Field_Values
	''' starts from it, so BSNOTES, BSPRONOUN, BSNAMESJOINED and PROCESS1099 keep these defaults
	''' because nothing in this class reads or writes them.
	''' </summary>
	Public Function Initialize_Field_Values() As BSINFO
		Initialize_Field_Values = New BSINFO With {.BSATTACH = String.Empty, .BSCITY = String.Empty, .BSEMAIL1 = String.Empty, .BSEMAIL2 = String.Empty, .BSEMAIL3 = String.Empty, .BSFIRST = String.Empty, .BSFLAG = String.Empty, .BSFOREIGN = 0, .BSGUID = String.Empty, .BSJOINING = String.Empty, .BSLASTNAME = String.Empty, .BSMIDDLE = String.Empty, .BSNAME = String.Empty, .BSNAMESJOINED = String.Empty, .BSNOTES = String.Empty, .BSORDER = 0, .BSPHONE1 = String.Empty, .BSPHONE1EX = String.Empty, .BSPHONE1TY = String.Empty, .BSPHONE2 = String.Empty, .BSPHONE2EX = String.Empty, .BSPHONE2TY = String.Empty, .BSPHONE3 = String.Empty, .BSPHONE3EX = String.Empty, .BSPHONE3TY = String.Empty, .BSPREFIX = String.Empty, .BSPRONOUN = String.Empty, .BSSIGNHUD = String.Empty, .BSSOUNDEX = String.Empty, .BSSSNTAXID = String.Empty, .BSSTATE = String.Empty, .BSSTREET = String.Empty, .BSSUFFIX = String.Empty, .BSTYPE = String.Empty, .BSVETERAN = False, .BSZIP = String.Empty, .INFACCCODE = String.Empty, .INFNOTICE = 0, .INFORMANT = False, .INFPASSWRD = String.Empty, .PROCESS1099 = String.Empty}
	End Function

	''' <summary>
	''' Must run after _bsInfo holds an open handle, because each pointer is looked up by column
	''' name against that handle; OpenDatabase calls it right after a successful open.
	''' </summary>
	Private Sub Set_Field_Pointers()
		Try
			_bsFileNo = _dbEngine.GetFieldPointer(_bsInfo, "BSFILENO")
			_bsAttach = _dbEngine.GetFieldPointer(_bsInfo, "BSATTACH")
			_bsCity = _dbEngine.GetFieldPointer(_bsInfo, "BSCITY")
			_bsEmail1 = _dbEngine.GetFieldPointer(_bsInfo, "BSEMAIL1")
			_bsEmail2 = _dbEngine.GetFieldPointer(_bsInfo, "BSEMAIL2")
			_bsEmail3 = _dbEngine.GetFieldPointer(_bsInfo, "BSEMAIL3")
			_bsFirst = _dbEngine.GetFieldPointer(_bsInfo, "BSFIRST")
			_bsFlag = _dbEngine.GetFieldPointer(_bsInfo, "BSFLAG")
			_bsForeign = _dbEngine.GetFieldPointer(_bsInfo, "BSFOREIGN")
			_bsGuid = _dbEngine.GetFieldPointer(_bsInfo, "BSGUID")
			_bsJoining = _dbEngine.GetFieldPointer(_bsInfo, "BSJOINING")
			_bsLastName = _dbEngine.GetFieldPointer(_bsInfo, "BSLASTNAME")
			_bsMiddle = _dbEngine.GetFieldPointer(_bsInfo, "BSMIDDLE")
			_bsName = _dbEngine.GetFieldPointer(_bsInfo, "BSNAME")
			_bsOrder = _dbEngine.GetFieldPointer(_bsInfo, "BSORDER")
			_bsPhone1 = _dbEngine.GetFieldPointer(_bsInfo, "BSPHONE1")
			_bsPhone1Ex = _dbEngine.GetFieldPointer(_bsInfo, "BSPHONE1EX")
			_bsPhone1Ty = _dbEngine.GetFieldPointer(_bsInfo, "BSPHONE1TY")
			_bsPhone2 = _dbEngine.GetFieldPointer(_bsInfo, "BSPHONE2")
			_bsPhone2Ex = _dbEngine.GetFieldPointer(_bsInfo, "BSPHONE2EX")
			_bsPhone2Ty = _dbEngine.GetFieldPointer(_bsInfo, "BSPHONE2TY")
			_bsPhone3 = _dbEngine.GetFieldPointer(_bsInfo, "BSPHONE3")
			_bsPhone3Ex = _dbEngine.GetFieldPointer(_bsInfo, "BSPHONE3EX")
			_bsPhone3Ty = _dbEngine.GetFieldPointer(_bsInfo, "BSPHONE3TY")
			_bsPrefix = _dbEngine.GetFieldPointer(_bsInfo, "BSPREFIX")
			_bsSignHud = _dbEngine.GetFieldPointer(_bsInfo, "BSSIGNHUD")
			_bsSoundex = _dbEngine.GetFieldPointer(_bsInfo, "BSSOUNDEX")
			_bsSsnTaxId = _dbEngine.GetFieldPointer(_bsInfo, "BSSSNTAXID")
			_bsState = _dbEngine.GetFieldPointer(_bsInfo, "BSSTATE")
			_bsStreet = _dbEngine.GetFieldPointer(_bsInfo, "BSSTREET")
			_bsSuffix = _dbEngine.GetFieldPointer(_bsInfo, "BSSUFFIX")
			_bsType = _dbEngine.GetFieldPointer(_bsInfo, "BSTYPE")
			_bsVeteran = _dbEngine.GetFieldPointer(_bsInfo, "BSVETERAN")
			_bsZip = _dbEngine.GetFieldPointer(_bsInfo, "BSZIP")
			_infAccCode = _dbEngine.GetFieldPointer(_bsInfo, "INFACCCODE")
			_infNotice = _dbEngine.GetFieldPointer(_bsInfo, "INFNOTICE")
			_informant = _dbEngine.GetFieldPointer(_bsInfo, "INFORMANT")
			_infPasswrd = _dbEngine.GetFieldPointer(_bsInfo, "INFPASSWRD")
		Catch ex As Exception
			' Rethrows with the original stack, so a missing column name stops the open and the
			' caller's Finally closes the table.
			Throw
		End Try
	End Sub

	''' <summary>
	''' Copies the engine's current record into a new entity, so a FindDatabase or FindDatabaseNext
	''' call must have positioned the table first. BSSIGNHUD is read with the memo accessor,
	''' BSFOREIGN, BSORDER and INFNOTICE with the integer accessor, and every other column as a
	''' string.
	''' </summary>
	Private Function Get_Field_Values() As BSINFO
		Get_Field_Values = Initialize_Field_Values()
		Try
			With Get_Field_Values
				.BSATTACH = _dbEngine.GetFieldValue_String(_bsAttach)
				.BSCITY = _dbEngine.GetFieldValue_String(_bsCity)
				.BSEMAIL1 = _dbEngine.GetFieldValue_String(_bsEmail1)
				.BSEMAIL2 = _dbEngine.GetFieldValue_String(_bsEmail2)
				.BSEMAIL3 = _dbEngine.GetFieldValue_String(_bsEmail3)
				.BSFIRST = _dbEngine.GetFieldValue_String(_bsFirst)
				.BSFLAG = _dbEngine.GetFieldValue_String(_bsFlag)
				.BSFOREIGN = _dbEngine.GetFieldValue_Integer(_bsForeign)
				.BSGUID = _dbEngine.GetFieldValue_String(_bsGuid)
				.BSJOINING = _dbEngine.GetFieldValue_String(_bsJoining)
				.BSLASTNAME = _dbEngine.GetFieldValue_String(_bsLastName)
				.BSMIDDLE = _dbEngine.GetFieldValue_String(_bsMiddle)
				.BSNAME = _dbEngine.GetFieldValue_String(_bsName)
				.BSORDER = _dbEngine.GetFieldValue_Integer(_bsOrder)
				.BSPHONE1 = _dbEngine.GetFieldValue_String(_bsPhone1)
				.BSPHONE1EX = _dbEngine.GetFieldValue_String(_bsPhone1Ex)
				.BSPHONE1TY = _dbEngine.GetFieldValue_String(_bsPhone1Ty)
				.BSPHONE2 = _dbEngine.GetFieldValue_String(_bsPhone2)
				.BSPHONE2EX = _dbEngine.GetFieldValue_String(_bsPhone2Ex)
				.BSPHONE2TY = _dbEngine.GetFieldValue_String(_bsPhone2Ty)
				.BSPHONE3 = _dbEngine.GetFieldValue_String(_bsPhone3)
				.BSPHONE3EX = _dbEngine.GetFieldValue_String(_bsPhone3Ex)
				.BSPHONE3TY = _dbEngine.GetFieldValue_String(_bsPhone3Ty)
				.BSPREFIX = _dbEngine.GetFieldValue_String(_bsPrefix)
				.BSSIGNHUD = _dbEngine.GetFieldValue_Memo(_bsSignHud)
				.BSSOUNDEX = _dbEngine.GetFieldValue_String(_bsSoundex)
				.BSSSNTAXID = _dbEngine.GetFieldValue_String(_bsSsnTaxId)
				.BSSTATE = _dbEngine.GetFieldValue_String(_bsState)
				.BSSTREET = _dbEngine.GetFieldValue_String(_bsStreet)
				.BSSUFFIX = _dbEngine.GetFieldValue_String(_bsSuffix)
				.BSTYPE = _dbEngine.GetFieldValue_String(_bsType)
				' The stored "T"/"F" text becomes a Boolean; any value other than "T" in either
				' case reads as False.
				.BSVETERAN = ConvertToBoolean(_dbEngine.GetFieldValue_String(_bsVeteran))
				.BSZIP = _dbEngine.GetFieldValue_String(_bsZip)
				.INFACCCODE = _dbEngine.GetFieldValue_String(_infAccCode)
				.INFNOTICE = _dbEngine.GetFieldValue_Integer(_infNotice)
				.INFORMANT = ConvertToBoolean(_dbEngine.GetFieldValue_String(_informant))
				.INFPASSWRD = _dbEngine.GetFieldValue_String(_infPasswrd)
			End With
		Catch ex As Exception
			' Shows the innermost available exception to the user before rethrowing, so the caller
			' still gets the error and closes the table.
			MsgBox(If(ex.InnerException, ex).ToString)
			Throw
		End Try
	End Function

	''' <summary>
	''' Writes the entity into the engine's current record. The caller must first start a new record
	''' with AddRecordStart or lock a found one, and must then finish the add or unlock the record.
	''' fileNo is ByVal, so upper-casing it here does not change the caller's string.
	''' </summary>
	Private Sub Set_Field_Values(entItem As BSINFO, ByVal fileNo As String)
		Try
			With entItem
				fileNo = fileNo.ToUpper()
				' An empty file number leaves BSFILENO as it is, so a found record keeps its
				' existing key column.
				If (fileNo <> String.Empty) Then _dbEngine.SetFieldValue(_bsFileNo, fileNo)
				_dbEngine.SetFieldValue(_bsAttach, .BSATTACH)
				_dbEngine.SetFieldValue(_bsCity, .BSCITY)
				_dbEngine.SetFieldValue(_bsEmail1, .BSEMAIL1)
				_dbEngine.SetFieldValue(_bsEmail2, .BSEMAIL2)
				_dbEngine.SetFieldValue(_bsEmail3, .BSEMAIL3)
				_dbEngine.SetFieldValue(_bsFirst, .BSFIRST)
				_dbEngine.SetFieldValue(_bsFlag, .BSFLAG)
				' Nullable columns without a value are skipped, so on an update they keep what is
				' stored and on an add they get the engine's default.
				If (.BSFOREIGN.HasValue) Then _dbEngine.SetFieldValue(_bsForeign, Convert.ToInt32(.BSFOREIGN.Value))
				' A blank GUID is replaced with a newly generated one before it is written, so
				' every written record gets a non-empty BSGUID.
				If (.BSGUID = String.Empty) Then .BSGUID = Guid.NewGuid().ToString()
				_dbEngine.SetFieldValue(_bsGuid, .BSGUID)
				_dbEngine.SetFieldValue(_bsJoining, .BSJOINING)
				_dbEngine.SetFieldValue(_bsLastName, .BSLASTNAME)
				_dbEngine.SetFieldValue(_bsMiddle, .BSMIDDLE)
				_dbEngine.SetFieldValue(_bsName, .BSNAME)
				If (.BSORDER.HasValue) Then _dbEngine.SetFieldValue(_bsOrder, .BSORDER.Value)
				_dbEngine.SetFieldValue(_bsPhone1, .BSPHONE1)
				_dbEngine.SetFieldValue(_bsPhone1Ex, .BSPHONE1EX)
				_dbEngine.SetFieldValue(_bsPhone1Ty, .BSPHONE1TY)
				_dbEngine.SetFieldValue(_bsPhone2, .BSPHONE2)
				_dbEngine.SetFieldValue(_bsPhone2Ex, .BSPHONE2EX)
				_dbEngine.SetFieldValue(_bsPhone2Ty, .BSPHONE2TY)
				_dbEngine.SetFieldValue(_bsPhone3, .BSPHONE3)
				_dbEngine.SetFieldValue(_bsPhone3Ex, .BSPHONE3EX)
				_dbEngine.SetFieldValue(_bsPhone3Ty, .BSPHONE3TY)
				_dbEngine.SetFieldValue(_bsPrefix, .BSPREFIX)
				' The memo method type matches the memo accessor used for this column in
				' Get_Field_Values.
				_dbEngine.SetFieldValue(_bsSignHud, .BSSIGNHUD, DbRoutines.GetStringMethodTypes.MemoType)
				_dbEngine.SetFieldValue(_bsSoundex, .BSSOUNDEX)
				_dbEngine.SetFieldValue(_bsSsnTaxId, .BSSSNTAXID)
				_dbEngine.SetFieldValue(_bsState, .BSSTATE)
				_dbEngine.SetFieldValue(_bsStreet, .BSSTREET)
				_dbEngine.SetFieldValue(_bsSuffix, .BSSUFFIX)
				_dbEngine.SetFieldValue(_bsType, .BSTYPE)
				' Nothing is written as "F", the same as False, so a record read back gives False
				' for both cases.
				If (.BSVETERAN.HasValue) Then
					If (.BSVETERAN.GetValueOrDefault()) Then
						_dbEngine.SetFieldValue(_bsVeteran, "T")
					Else
						_dbEngine.SetFieldValue(_bsVeteran, "F")
					End If
				Else
					_dbEngine.SetFieldValue(_bsVeteran, "F")
				End If
				_dbEngine.SetFieldValue(_bsZip, .BSZIP)
				_dbEngine.SetFieldValue(_infAccCode, .INFACCCODE)
				If (.INFNOTICE.HasValue) Then _dbEngine.SetFieldValue(_infNotice, .INFNOTICE.Value)
				' INFORMANT follows the same rule as BSVETERAN: "T" only for True, and "F" for
				' False or Nothing.
				If (.INFORMANT.HasValue) Then
					If (.INFORMANT.GetValueOrDefault()) Then
						_dbEngine.SetFieldValue(_informant, "T")
					Else
						_dbEngine.SetFieldValue(_informant, "F")
					End If
				Else
					_dbEngine.SetFieldValue(_informant, "F")
				End If
				_dbEngine.SetFieldValue(_infPasswrd, .INFPASSWRD)
			End With
		Catch ex As Exception
			Throw
		End Try
	End Sub
#End Region

#Region "Public Routines"
	''' <summary>
	''' Returns True only when AddRecordStart and AddRecordFinish both return Success; a failed open
	''' returns False. A Nothing fileNo raises an exception when it is upper-cased.
	''' </summary>
	Public Function AddRecord(entItem As BSINFO, ByVal fileNo As String) As Boolean
		AddRecord = False
		Try
			fileNo = fileNo.ToUpper()
			If (OpenDatabase()) Then
				_retCode = _dbEngine.AddRecordStart(_bsInfo)
				If (_retCode = DbRoutines.RetCode.Success) Then
					Set_Field_Values(entItem, fileNo)
					_retCode = _dbEngine.AddRecordFinish(_bsInfo)
					If (_retCode = DbRoutines.RetCode.Success) Then AddRecord = True
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			' Closes only when the open succeeded; a failed open leaves _bsInfo at 0.
			If (_bsInfo <> 0) Then CloseDatabase()
		End Try
	End Function

	''' <summary>
	''' Adds each entity under the same file number within one open. The result is True if at least
	''' one add finished; items whose add fails are skipped without notice, and an empty list
	''' returns False.
	''' </summary>
	Public Function AddRecord(entItems As List(Of BSINFO), ByVal fileNo As String) As Boolean
		AddRecord = False
		Try
			fileNo = fileNo.ToUpper()
			If (OpenDatabase()) Then
				For Each entItem In entItems
					_retCode = _dbEngine.AddRecordStart(_bsInfo)
					If (_retCode = DbRoutines.RetCode.Success) Then
						Set_Field_Values(entItem, fileNo)
						_retCode = _dbEngine.AddRecordFinish(_bsInfo)
						If (_retCode = DbRoutines.RetCode.Success) Then AddRecord = True
					End If
				Next
			End If
		Catch ex As Exception
			Throw
		Finally
			If (_bsInfo <> 0) Then CloseDatabase()
		End Try
	End Function

	''' <summary>
	''' Finds the exact record by file number, flag and order. For example, fileNo "ab12" and flag "
	''' x " become PadSearch of "AB12", then "X", then PadSearch of the order. The result is True
	''' once the record is found and locked; the engine's DeleteRecord result is not checked. Not
	''' found or not lockable returns False.
	''' </summary>
	Public Function DeleteRecord(ByVal fileNo As String, ByVal flag As String, ByVal order As Int32) As Boolean
		DeleteRecord = False
		Try
			fileNo = fileNo.ToUpper()
			If (OpenDatabase()) Then
				' Selects the composite tag that the concatenated search key is built for; without
				' it FindDatabase would seek in another order.
				_dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
				Dim searchOrder As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & flag.ToUpper().Trim() & _dbEngine.PadSearch(_bsOrder, order)
				_retCode = _dbEngine.FindDatabase(_bsInfo, searchOrder)
				If (_retCode = DbRoutines.RetCode.Success) Then
					If (_dbEngine.LockTheRecord(_bsInfo) = True) Then
						_dbEngine.DeleteRecord(_bsInfo)
						DeleteRecord = True
					End If
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If (_bsInfo <> 0) Then CloseDatabase()
		End Try
	End Function

	''' <summary>
	''' Treats the padded file number as a key prefix, so every record with that file number,
	''' whatever its flag and order, is returned in tag order. The result is an empty list when none
	''' match or the table does not open.
	''' </summary>
	Public Function GetRecord(ByVal fileNo As String) As List(Of BSINFO)
		GetRecord = New List(Of BSINFO)
		Try
			fileNo = fileNo.ToUpper()
			If (OpenDatabase()) Then
				_dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
				Dim keyField As String = _dbEngine.PadSearch(_bsFileNo, fileNo)
				_retCode = _dbEngine.FindDatabase(_bsInfo, keyField)
				Do While _retCode = DbRoutines.RetCode.Success
					Dim entItem As BSINFO = Get_Field_Values()
					If (entItem IsNot Nothing) Then GetRecord.Add(entItem)
					' Continues with the same prefix; the loop ends at the first record whose key
					' no longer matches.
					_retCode = _dbEngine.FindDatabaseNext(_bsInfo, keyField)
				Loop
			End If
		Catch ex As Exception
			Throw
		Finally
			If (_bsInfo <> 0) Then CloseDatabase()
		End Try
	End Function

	''' <summary>
	''' Like the one-argument overload, but the prefix also includes the trimmed upper-case flag, so
	''' only records with that file number and flag come back.
	''' </summary>
	Public Function GetRecord(ByVal fileNo As String, ByVal flag As String) As List(Of BSINFO)
		GetRecord = New List(Of BSINFO)
		Try
			fileNo = fileNo.ToUpper()
			If (OpenDatabase()) Then
				_dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
				Dim keyField As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & flag.ToUpper().Trim()
				_retCode = _dbEngine.FindDatabase(_bsInfo, keyField)
				Do While _retCode = DbRoutines.RetCode.Success
					Dim entItem As BSINFO = Get_Field_Values()
					If (entItem IsNot Nothing) Then GetRecord.Add(entItem)
					_retCode = _dbEngine.FindDatabaseNext(_bsInfo, keyField)
				Loop
			End If
		Catch ex As Exception
			Throw
		Finally
			If (_bsInfo <> 0) Then CloseDatabase()
		End Try
	End Function

	''' <summary>
	''' Exact-key lookup on file number, flag and order; returns Nothing when no record matches or
	''' the table does not open.
	''' </summary>
	Public Function GetRecord(ByVal fileNo As String, ByVal flag As String, ByVal order As Int32) As BSINFO
		GetRecord = Nothing
		Try
			fileNo = fileNo.ToUpper()
			If (OpenDatabase()) Then
				_dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
				Dim searchOrder As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & flag.ToUpper().Trim() & _dbEngine.PadSearch(_bsOrder, order)
				_retCode = _dbEngine.FindDatabase(_bsInfo, searchOrder)
				If (_retCode = DbRoutines.RetCode.Success) Then GetRecord = Get_Field_Values()
				_retCode = _dbEngine.FindDatabaseNext(_bsInfo, searchOrder)
			End If
		Catch ex As Exception
			Throw
		Finally
			If (_bsInfo <> 0) Then CloseDatabase()
		End Try
	End Function

	''' <summary>
	''' Creates or changes a record by exact key. If no record has the key, it is added. If one is
	''' found and locked, an empty BSNAME deletes it; otherwise its fields are overwritten and the
	''' result depends on the unlock succeeding. BSORDER must have a value and BSFLAG must not be
	''' Nothing, or building the key raises an exception.
	''' </summary>
	Public Function UpdateRecord(entItem As BSINFO, ByVal fileNo As String) As Boolean
		UpdateRecord = False
		Try
			fileNo = fileNo.ToUpper()
			If (OpenDatabase()) Then
				_dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
				Dim searchOrder As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & entItem.BSFLAG.ToUpper().Trim() & _dbEngine.PadSearch(_bsOrder, entItem.BSORDER.Value)
				_retCode = _dbEngine.FindDatabase(_bsInfo, searchOrder)
				If (_retCode <> DbRoutines.RetCode.Success) Then
					_retCode = _dbEngine.AddRecordStart(_bsInfo)
					If (_retCode = DbRoutines.RetCode.Success) Then
						Set_Field_Values(entItem, fileNo)
						_retCode = _dbEngine.AddRecordFinish(_bsInfo)
						If (_retCode = DbRoutines.RetCode.Success) Then UpdateRecord = True
					End If
				Else
					If (_dbEngine.LockTheRecord(_bsInfo) = True) Then
						' An entity with no name is the signal to remove the stored record instead
						' of updating it, and the result is True without checking the delete.
						If (entItem.BSNAME = String.Empty) Then
							_dbEngine.DeleteRecord(_bsInfo)
							UpdateRecord = True
						Else
							Set_Field_Values(entItem, fileNo)
							_retCode = _dbEngine.UnlockTheRecord(_bsInfo)
							If (_retCode = DbRoutines.RetCode.Success) Then UpdateRecord = True
						End If
					End If
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If (_bsInfo <> 0) Then CloseDatabase()
		End Try
	End Function

	''' <summary>
	''' Applies the single-item rules to each entity in one open table session. The result is True
	''' if any item was added, deleted or updated, and an empty list returns False. A missing
	''' BSORDER on any item raises an exception, and the Finally block closes the table.
	''' </summary>
	Public Function UpdateRecord(entItems As List(Of BSINFO), ByVal fileNo As String) As Boolean
		UpdateRecord = False
		Try
			fileNo = fileNo.ToUpper()
			If (OpenDatabase()) Then
				_dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
				For Each entItem In entItems
					Dim searchOrder As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & entItem.BSFLAG.ToUpper().Trim() & _dbEngine.PadSearch(_bsOrder, entItem.BSORDER.Value)
					_retCode = _dbEngine.FindDatabase(_bsInfo, searchOrder)
					If (_retCode <> DbRoutines.RetCode.Success) Then
						_retCode = _dbEngine.AddRecordStart(_bsInfo)
						If (_retCode = DbRoutines.RetCode.Success) Then
							Set_Field_Values(entItem, fileNo)
							_retCode = _dbEngine.AddRecordFinish(_bsInfo)
							If (_retCode = DbRoutines.RetCode.Success) Then UpdateRecord = True
						End If
					Else
						If (_dbEngine.LockTheRecord(_bsInfo) = True) Then
							If (entItem.BSNAME = String.Empty) Then
								_dbEngine.DeleteRecord(_bsInfo)
								UpdateRecord = True
							Else
								Set_Field_Values(entItem, fileNo)
								_retCode = _dbEngine.UnlockTheRecord(_bsInfo)
								If (_retCode = DbRoutines.RetCode.Success) Then UpdateRecord = True
							End If
						End If
					End If
				Next
			End If
		Catch ex As Exception
			Throw
		Finally
			If (_bsInfo <> 0) Then CloseDatabase()
		End Try
	End Function
#End Region

#Region "Table Routines"
	''' <summary>
	''' Opens the table and then resolves the field pointers, so a True result means the handle and
	''' all pointers are ready to use.
	''' </summary>
	Private Function OpenDatabase() As Boolean
		OpenDatabase = False
		_bsInfo = _dbEngine.OpenDatabase(_dataPath & "BSINFO.DBF")
		If (_bsInfo = 0) Then
			' After a failed open, every table of an engine this class made is closed, not just this one.
			If _ownsEngine Then _dbEngine.CloseDatabasesAll()
			Exit Function
		End If
		Set_Field_Pointers()
		OpenDatabase = True
	End Function

	''' <summary>
	''' Resets the handle to 0 after closing, so later checks of _bsInfo see the table as closed.
	''' </summary>
	Private Sub CloseDatabase()
		If (_bsInfo <> 0) Then _dbEngine.CloseDatabase(_bsInfo)
		_bsInfo = 0
	End Sub

	''' <summary>
	''' Only "T" or "t" gives True; "F", blanks and any other text give False.
	''' </summary>
	Private Function ConvertToBoolean(ByVal value As String) As Boolean
		If (value.ToUpper = "T") Then
			Return True
		Else
			Return False
		End If
	End Function
#End Region

End Class
