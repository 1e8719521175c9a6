' Reads and writes rows of the TRACKACT.DBF table through a DbRoutines engine, which is either
' passed in by the caller or made by this class. Each public method opens the table, which also
' reloads the field pointers, then searches through an index tag and closes the table in a Finally
' block, so the handle and pointers are valid only within one call. The two readers walk every
' match of a key, skip deleted records, flag critical ones and fill display names from
' TrackMstrDAL and OperatorsDAL, both given the same engine. UpdateRecord finds a row by file
' number plus code and either edits it under a lock or appends a new one.
Imports welteTix
Imports welteTix.ccLink
Public Class TrackActDAL

#Region "Private Variables"
	''' <summary>
	''' Shared with the lookup classes built in the read loops, so they work on the engine this
	''' class holds.
	''' </summary>
	Private _dbEngine	As DbRoutines = Nothing
	''' <summary>
	''' Table handle from OpenDatabase; 0 means the table is not open, and the Finally blocks test
	''' this before closing.
	''' </summary>
	Private _trackAct		As Int32 = 0
	Private _dataPath As String = String.Empty
	''' <summary>
	''' Holds the last engine result; the search loops and UpdateRecord overwrite it on every call.
	''' </summary>
	Private _retCode        As Int16 = 0
	''' <summary>
	''' True only when the constructor made the engine, which limits the close-all in OpenDatabase
	''' to engines this class made.
	''' </summary>
	Private _ownsEngine As Boolean = False

	Dim _tactFileNo As Integer = 0                 				' Database field pointers
	Dim _tactCode As Integer = 0
	Dim _tactOper As Integer = 0
	Dim _tactStDate As Integer = 0
	Dim _tactStTime As Integer = 0
	Dim _tactEdDate As Integer = 0
	Dim _tactEdTime As Integer = 0
	Dim _tactElapsd As Integer = 0
	Dim _tactManger As Integer = 0
	Dim _tactNdDate As Integer = 0
	Dim _tactNdTime As Integer = 0
	Dim _tactNotes As Integer = 0

#End Region

#Region "Constructor"
	''' <summary>
	''' Passing Nothing for dbEngine makes the class create and own its engine; a passed engine is
	''' used as it is and never closed wholesale here.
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
#End Region

#Region "General Database Routines"
	Private Function OpenDatabase() As Boolean
		' dataPath is joined directly to the file name, so it must end with a separator. For
		' example, "C:\data\" gives "C:\data\TRACKACT.DBF". A handle of 0 means the open failed,
		' and then every open table of an engine this class made is closed, not just this one.
		_trackAct = _dbEngine.OpenDatabase(_dataPath & "TRACKACT.DBF")
		If (_trackAct = 0) Then
			If _ownsEngine Then _dbEngine.CloseDatabasesAll()
			Return False
		Else
			' Sets the global database field pointers for the table.
			Call Set_Field_Pointers()
			Return True
		End If
	End Function

	''' <summary>
	''' Resets the handle to 0, so a second call does nothing and the check in UpdateRecord's
	''' Finally sees the table as closed.
	''' </summary>
	Private Sub CloseDatabase()
		If (_trackAct <> 0) Then _dbEngine.CloseDatabase(_trackAct)
		_trackAct = 0
	End Sub

	''' <summary>
	''' Pointers are looked up by field name against the current handle, so they must be read again
	''' after each open; any failure is passed on to the caller of OpenDatabase.
	''' </summary>
	Private Sub Set_Field_Pointers()
		Try
			_tactFileNo = _dbEngine.GetFieldPointer(_trackAct, "TACTFILENO")
			_tactCode = _dbEngine.GetFieldPointer(_trackAct, "TACTCODE")
			_tactOper = _dbEngine.GetFieldPointer(_trackAct, "TACTOPER")
			_tactStDate = _dbEngine.GetFieldPointer(_trackAct, "TACTSTDATE")
			_tactStTime = _dbEngine.GetFieldPointer(_trackAct, "TACTSTTIME")
			_tactEdDate = _dbEngine.GetFieldPointer(_trackAct, "TACTEDDATE")
			_tactEdTime = _dbEngine.GetFieldPointer(_trackAct, "TACTEDTIME")
			_tactElapsd = _dbEngine.GetFieldPointer(_trackAct, "TACTELAPSD")
			_tactManger = _dbEngine.GetFieldPointer(_trackAct, "TACTMANGER")
			_tactNdDate = _dbEngine.GetFieldPointer(_trackAct, "TactNdDate")
			_tactNdTime = _dbEngine.GetFieldPointer(_trackAct, "TACTNDTIME")
			_tactNotes = _dbEngine.GetFieldPointer(_trackAct, "TACTNOTES")

		Catch ex As Exception
			Throw
		End Try
	End Sub

	''' <summary>
	''' Returns every non-deleted activity for fileNo, or an empty list when the table cannot be
	''' opened. dataPath here is only passed to the track and operator lookups.
	''' </summary>
	Public Function Get_Field_Values(dataPath As String, fileNo As String) As List(Of TRACKACT)
		If Not OpenDatabase() Then Return New List(Of TRACKACT)

		Dim traks As New List(Of TRACKACT)
		Try
			_dbEngine.SelectTag(_trackAct, "TACTFILENO")
			' PadSearch pads the file number to the field's width so it matches the stored index
			' key.
			Dim searchString = _dbEngine.PadSearch(_tactFileNo, fileNo)
			' Positions on the first record whose key matches; the loop runs until a search
			' returns anything other than Success.
			_retCode = _dbEngine.FindDatabase(_trackAct, searchString)

			While _retCode = DbRoutines.RetCode.Success
				If (_dbEngine.IsRecordDeleted(_trackAct)) Then
					' Jumps past the build step to NextTrack, so the search still moves on and a
					' deleted record cannot stall the loop.
					GoTo NextTrack
				End If
				Dim trak As New TRACKACT
				With trak
					.TACTFILENO = _dbEngine.GetFieldValue_String(_tactFileNo)
					.TACTCODE = _dbEngine.GetFieldValue_String(_tactCode)
					.TACTOPER = _dbEngine.GetFieldValue_Integer(_tactOper)
					' The engine gives dates as strings; an empty string means a blank date, which
					' leaves the property as Nothing.
					Dim value As String = _dbEngine.GetFieldValue_Date(_tactStDate)
					If value <> String.Empty Then
						.TACTSTDATE = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
					End If
					.TACTSTTIME = _dbEngine.GetFieldValue_Integer(_tactStTime)

					value = _dbEngine.GetFieldValue_Date(_tactNdDate)
					If value <> String.Empty Then
						.TACTNDDATE = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
					End If
					.TACTNDTIME = _dbEngine.GetFieldValue_Integer(_tactNdTime)

					value = _dbEngine.GetFieldValue_Date(_tactEdDate)
					If value <> String.Empty Then
						.TACTEDDATE = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
					End If
					.TACTEDTIME = _dbEngine.GetFieldValue_Integer(_tactEdTime)
					.TACTELAPSD = _dbEngine.GetFieldValue_String(_tactElapsd)
					.TACTMANGER = _dbEngine.GetFieldValue_Integer(_tactManger)
					.TACTNOTES = _dbEngine.GetFieldValue_Memo(_tactNotes)
					.ISCRITICAL = False
					' Critical means there is no completion date and the due date has arrived. The
					' due date is midnight, so the whole span is compared with zero. Due 3 days ago
					' or due today gives a span at or above zero, so both are critical. Due tomorrow at
					' 14:00 is -10 hours, which is below zero and not critical.
					If Not .TACTEDDATE.HasValue AndAlso .TACTNDDATE.HasValue Then
						Dim span = Now.Subtract(.TACTNDDATE.Value)
						If span.Ticks >= 0 Then
							.ISCRITICAL = True
						End If
					End If
					' A new Guid on every read, so the same stored row gets a different RECORDID
					' each time it is loaded.
					.RECORDID = Guid.NewGuid
					Dim trakMstr As TrackMstrDAL = New TrackMstrDAL(dataPath, _dbEngine)
					Dim tracks = trakMstr.GetRecord(.TACTCODE)
					If tracks.TRAKNAME <> String.Empty Then
						.TACTNAME = tracks.TRAKNAME
					Else
						' Falls back to the raw code when the track master has no name for it.
						.TACTNAME = .TACTCODE
					End If

					Dim operMstr As OperatorsDAL = New OperatorsDAL(dataPath, _dbEngine)
					Dim operTrack = operMstr.GetRecord(.TACTOPER.Value)
					If operTrack IsNot Nothing Then
						.TACTOPERNM = operTrack.operName
					Else
						.TACTOPERNM = String.Empty
					End If

					' The same OperatorsDAL serves both the operator and the manager lookup;
					' either name is an empty string when no record is found.
					Dim manageTrack = operMstr.GetRecord(.TACTMANGER.Value)
					If manageTrack IsNot Nothing Then
						.TACTMANGNM = manageTrack.operName
					Else
						.TACTMANGNM = String.Empty
					End If
				End With
				traks.Add(trak)
NextTrack:
                ' Uses the same search string as FindDatabase, so only further records with this
                ' file number are visited.
                _retCode = _dbEngine.FindDatabaseNext(_trackAct, searchString)
            End While
        Catch ex As Exception
			Throw
		Finally
			' Runs on success and on error, so the table is never left open by this method; on
			' error the partly built list is discarded.
			CloseDatabase()
		End Try

		Return traks
	End Function
	''' <summary>
	''' Returns open activities. Eight spaces is the key of a blank dBase date, so only records with
	''' no completion date match. The list is empty when the table cannot be opened.
	''' </summary>
	Public Function Get_Field_Values_Open(dataPath As String) As List(Of TRACKACT)
		If Not OpenDatabase() Then Return New List(Of TRACKACT)

		Dim traks As New List(Of TRACKACT)
		Try
			_dbEngine.SelectTag(_trackAct, "TACTEDDATE")
			_retCode = _dbEngine.FindDatabase(_trackAct, "        ")

			While _retCode = DbRoutines.RetCode.Success
				If (_dbEngine.IsRecordDeleted(_trackAct)) Then
					GoTo NextTrack
				End If
				Dim trak As New TRACKACT
				With trak
					.TACTFILENO = _dbEngine.GetFieldValue_String(_tactFileNo)
					.TACTCODE = _dbEngine.GetFieldValue_String(_tactCode)
					.TACTOPER = _dbEngine.GetFieldValue_Integer(_tactOper)
					Dim value As String = _dbEngine.GetFieldValue_Date(_tactStDate)
					If value <> String.Empty Then
						.TACTSTDATE = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
					End If
					.TACTSTTIME = _dbEngine.GetFieldValue_Integer(_tactStTime)

					value = _dbEngine.GetFieldValue_Date(_tactNdDate)
					If value <> String.Empty Then
						.TACTNDDATE = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
					End If
					.TACTNDTIME = _dbEngine.GetFieldValue_Integer(_tactNdTime)

					value = _dbEngine.GetFieldValue_Date(_tactEdDate)
					If value <> String.Empty Then
						.TACTEDDATE = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
					End If
					.TACTEDTIME = _dbEngine.GetFieldValue_Integer(_tactEdTime)
					.TACTELAPSD = _dbEngine.GetFieldValue_String(_tactElapsd)
					.TACTMANGER = _dbEngine.GetFieldValue_Integer(_tactManger)
					.TACTNOTES = _dbEngine.GetFieldValue_Memo(_tactNotes)
					.ISCRITICAL = False
					' Records here were found by a blank completion date, so when that blank reads
					' back as an empty string, only the due date decides, by the same rule as in
					' Get_Field_Values.
					If Not .TACTEDDATE.HasValue AndAlso .TACTNDDATE.HasValue Then
						Dim span = Now.Subtract(.TACTNDDATE.Value)
						If span.Ticks >= 0 Then
							.ISCRITICAL = True
						End If
					End If
					.RECORDID = Guid.NewGuid
					Dim trakMstr As TrackMstrDAL = New TrackMstrDAL(dataPath, _dbEngine)
					Dim tracks = trakMstr.GetRecord(.TACTCODE)
					If tracks.TRAKNAME <> String.Empty Then
						.TACTNAME = tracks.TRAKNAME
					Else
						.TACTNAME = .TACTCODE
					End If

					Dim operMstr As OperatorsDAL = New OperatorsDAL(dataPath, _dbEngine)
					Dim operTrack = operMstr.GetRecord(.TACTOPER.Value)
					If operTrack IsNot Nothing Then
						.TACTOPERNM = operTrack.operName
					Else
						.TACTOPERNM = String.Empty
					End If

					Dim manageTrack = operMstr.GetRecord(.TACTMANGER.Value)
					If manageTrack IsNot Nothing Then
						.TACTMANGNM = manageTrack.operName
					Else
						.TACTMANGNM = String.Empty
					End If
				End With
				traks.Add(trak)
NextTrack:
				' Must stay the same eight spaces as the first search, or the loop would follow a
				' different key.
				_retCode = _dbEngine.FindDatabaseNext(_trackAct, "        ")
			End While
		Catch ex As Exception
			Throw
		Finally
			CloseDatabase()
		End Try

		Return traks
	End Function

	''' <summary>
	''' Writes into the current record. Nullable fields that are Nothing are skipped, so an update
	''' keeps their stored values, but notes are always written. An exception here is passed on,
	''' so UpdateRecord does not finish the add or unlock and closes the table.
	''' </summary>
	Private Sub Set_Field_Values(ByVal entItem As TRACKACT, fileNo As String)
		' Stored file numbers are upper case, matching the upper-cased search key built in
		' UpdateRecord.
		fileNo = fileNo.ToUpper
		Try
			' An empty file number leaves the field untouched, so an update keeps the stored
			' value.
			If fileNo <> String.Empty Then
				_dbEngine.SetFieldValue(_tactFileNo, fileNo, Enums.FieldType.Character)
			End If
			' The code is always written because it is the second half of the TACTFILCOD key used
			' to find this row again.
			_dbEngine.SetFieldValue(_tactCode, entItem.TACTCODE, Enums.FieldType.Character)
			If entItem.TACTOPER.HasValue Then
				_dbEngine.SetFieldValue(_tactOper, entItem.TACTOPER.Value)
			End If
			If entItem.TACTSTDATE.HasValue Then
				' Written as two-digit month, two-digit day and four-digit year, with the month
				' first.
				_dbEngine.SetFieldValue(_tactStDate, entItem.TACTSTDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
			End If
			If entItem.TACTSTTIME.HasValue Then
				_dbEngine.SetFieldValue(_tactStTime, entItem.TACTSTTIME.Value)
			End If
			If entItem.TACTNDDATE.HasValue Then
				_dbEngine.SetFieldValue(_tactNdDate, entItem.TACTNDDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
			End If
			If entItem.TACTNDTIME.HasValue Then
				_dbEngine.SetFieldValue(_tactNdTime, entItem.TACTNDTIME.Value)
			End If
			If entItem.TACTEDDATE.HasValue Then
				_dbEngine.SetFieldValue(_tactEdDate, entItem.TACTEDDATE.Value.ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
			End If
			If entItem.TACTEDTIME.HasValue Then
				_dbEngine.SetFieldValue(_tactEdTime, entItem.TACTEDTIME.Value)
			End If
			If entItem.TACTELAPSD IsNot Nothing Then
				_dbEngine.SetFieldValue(_tactElapsd, entItem.TACTELAPSD, Enums.FieldType.Character)
			End If
			If entItem.TACTMANGER.HasValue Then
				_dbEngine.SetFieldValue(_tactManger, entItem.TACTMANGER.Value)
			End If
			_dbEngine.SetFieldValue(_tactNotes, entItem.TACTNOTES, Enums.FieldType.Memo)
		Catch ex As Exception
			Throw
		End Try
	End Sub

	''' <summary>
	''' Inserts or updates one activity keyed by file number and code. It returns True only when the
	''' final add or unlock reports Success, and False when the table cannot open, the add cannot
	''' start or the lock is refused.
	''' </summary>
	Public Function UpdateRecord(ByVal entItem As TRACKACT, fileNo As String) As Boolean
		Dim success As Boolean = False

		Try
			fileNo = fileNo.ToUpper
			If OpenDatabase() Then
				_dbEngine.SelectTag(_trackAct, "TACTFILCOD")
				' The key joins the padded file number and the padded code, each filling its own
				' field width, so the code begins at a fixed offset as the TACTFILCOD tag expects.
				Dim searchString = _dbEngine.PadSearch(_tactFileNo, fileNo) & _dbEngine.PadSearch(_tactCode, entItem.TACTCODE)
				_retCode = _dbEngine.FindDatabase(_trackAct, searchString)
				' Any result other than Success leads to adding a new record, not only a missing
				' match.
				If _retCode <> DbRoutines.RetCode.Success  Then
					_retCode = _dbEngine.AddRecordStart(_trackAct)
					If _retCode = DbRoutines.RetCode.Success Then
						Set_Field_Values(entItem, fileNo)
						_retCode = _dbEngine.AddRecordFinish(_trackAct)
						If _retCode = DbRoutines.RetCode.Success Then success = True
					End If
				Else
					' If the lock is refused nothing is written and the method returns False.
					If _dbEngine.LockTheRecord(_trackAct) Then
						Set_Field_Values(entItem, fileNo)
						_retCode = _dbEngine.UnlockTheRecord(_trackAct)
						If _retCode = DbRoutines.RetCode.Success Then success = True
					End If
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If _trackAct <> 0 Then CloseDatabase()
		End Try

		Return success

	End Function

#End Region

End Class
#If TRACKACT_REPEAT Then ' 009's copy of welteTix.TRACKACT, which 010 builds from TRACKACT.vb
''' <summary>
''' Compiled only when TRACKACT_REPEAT is defined. Nullable properties stay Nothing for blank
''' fields, which Set_Field_Values reads as keeping the stored value. RECORDID, ISCRITICAL,
''' TACTNAME, TACTOPERNM and TACTMANGNM are filled by the readers and never written back, and the
''' stored file number comes from the fileNo argument, not TACTFILENO.
''' </summary>
Public Class TRACKACT
	Public Property TACTFILENO As String
	Public Property RECORDID As System.Guid
    Public Property ISCRITICAL As Boolean
	Public Property TACTOPERNM As String
	Public Property TACTMANGNM As String
	Public Property TACTNAME As String
	Public Property TACTCODE As String
    Public Property TACTOPER As Integer?
    Public Property TACTSTDATE As Date?
    Public Property TACTSTTIME As Integer?
    Public Property TACTNDDATE As Date?
    Public Property TACTNDTIME As Integer?
    Public Property TACTEDDATE As Date?
    Public Property TACTEDTIME As Integer?
    Public Property TACTELAPSD As String
    Public Property TACTMANGER As Integer?
    Public Property TACTNOTES As String
End Class
#End If
