' Reads and writes the notes attached to a file number in the FILENOTES.DBF table through a
' DbRoutines engine. Each public call opens the table, looks up column pointers, does its work and
' closes the table in a Finally block, so the handle in _fileNotes and the pointers are valid only
' during one call. Reads walk the FILENO tag from the first matching record. Each record becomes a
' FILENOTE whose flag, creator and creation time are parsed out of its KEY text. File numbers are
' upper-cased on both write and read so lookups match the stored form.
Imports welteTix
Imports welteTix.ccLink

Namespace Model
Public Class FileNotes

#Region "   Class Level Variables"

	''' <summary>
	''' Every call shares this engine, and the column pointers below are meaningful only for the
	''' table handle it last opened.
	''' </summary>
	Private _dbEngine As DbRoutines = Nothing
	''' <summary>
	''' Table handle from OpenDatabase. 0 means no table is open, and the Finally blocks and
	''' CloseDatabase rely on that.
	''' </summary>
	Private _fileNotes As Integer = 0
	Private _dataPath As String = String.Empty
	Private _retCode As Short = 0
	Private _fileNo As Integer = 0
	Private _noteType As Integer = 0
	Private _key As Integer = 0
	Private _noteDesc As Integer = 0
	Private _text As Integer = 0

#End Region

#Region "   Constructors"

	''' <summary>
	''' dataPath is joined directly to the table's file name, so it must end with a path separator.
	''' Passing Nothing for dbEngine gives this instance its own new engine.
	''' </summary>
	Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
		_dataPath = dataPath
		If dbEngine Is Nothing Then
			_dbEngine = New DbRoutines()
		Else
			_dbEngine = dbEngine
		End If
	End Sub


#End Region

#Region "   Routines To Manage The Database"

	''' <summary>
	''' Gives Get_Field_Values an empty note to fall back on: if reading throws, the note is
	''' returned as filled so far.
	''' </summary>
	Private Function Initialize_Field_Values() As FILENOTE
		Return New FILENOTE() With {.NOTETYPE = String.Empty, .KEY = String.Empty, .NOTEDESC = String.Empty, .TEXT = String.Empty, .PDF = String.Empty, .Flag = String.Empty, .CreatedBy = String.Empty, .CreateDate = Nothing}
	End Function

	''' <summary>
	''' Must run after each open, because the pointers are looked up on the current handle. The
	''' FILENO pointer is used only for writing; reads never fetch that column.
	''' </summary>
	Private Sub Set_Field_Pointers()
		Try
			_fileNo = _dbEngine.GetFieldPointer(_fileNotes, "FILENO")
			_noteType = _dbEngine.GetFieldPointer(_fileNotes, "NOTETYPE")
			_key = _dbEngine.GetFieldPointer(_fileNotes, "KEY")
			_noteDesc = _dbEngine.GetFieldPointer(_fileNotes, "NOTEDESC")
			_text = _dbEngine.GetFieldPointer(_fileNotes, "TEXT")
		Catch ex As Exception
			Throw
		End Try
	End Sub

	Private Function Get_Field_Values() As FILENOTE
		Dim _entItem As FILENOTE = Initialize_Field_Values()

		Try
			_entItem.NOTETYPE = _dbEngine.GetFieldValue_String(_noteType)
			_entItem.KEY = _dbEngine.GetFieldValue_String(_key)
			_entItem.NOTEDESC = _dbEngine.GetFieldValue_String(_noteDesc)
			' TEXT is a memo column, so it is read with the memo reader and written with
			' FieldType.Memo.
			_entItem.TEXT = _dbEngine.GetFieldValue_Memo(_text)
			_entItem = ConvertFileNote(_entItem)
		Catch ex As Exception
			' A read error is shown to the user instead of being thrown, and the partly filled
			' note is still returned, so GetRecord adds it and moves on to the next record.
			MsgBox(If(ex.InnerException, ex).ToString)
		End Try

		Return _entItem
	End Function

	''' <summary>
	''' Errors here are passed to the caller, so AddRecordFinish does not run on a partly set record. An empty
	''' file number leaves FILENO unset.
	''' </summary>
	Private Sub Set_Field_Values(ByVal entItem As FILENOTE, ByVal fileNo As String)
		Try
			With entItem
				fileNo = fileNo.ToUpper()
				If fileNo <> String.Empty Then _dbEngine.SetFieldValue(_fileNo, fileNo)
				_dbEngine.SetFieldValue(_noteType, .NOTETYPE)
				_dbEngine.SetFieldValue(_key, .KEY)
				_dbEngine.SetFieldValue(_noteDesc, .NOTEDESC)
				_dbEngine.SetFieldValue(_text, .TEXT, Enums.FieldType.Memo)
			End With
		Catch ex As Exception
			Throw
		End Try
	End Sub

#End Region

#Region "   Public Function Calls"

	''' <summary>
	''' Returns True only when both AddRecordStart and AddRecordFinish report Success. A failed open
	''' returns False without throwing, and a Nothing fileNo throws before the table opens.
	''' </summary>
	Public Function AddRecord(ByVal entItem As FILENOTE, ByVal fileNo As String) As Boolean
		Dim rtnVal As Boolean = False

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() = True Then
				_retCode = _dbEngine.AddRecordStart(_fileNotes)
				If _retCode = DbRoutines.RetCode.Success Then
					Call Set_Field_Values(entItem, fileNo)
					_retCode = _dbEngine.AddRecordFinish(_fileNotes)
					If _retCode = DbRoutines.RetCode.Success Then rtnVal = True
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If _fileNotes <> 0 Then CloseDatabase()
		End Try

		Return rtnVal
	End Function

	''' <summary>
	''' Returns True if at least one note was added, so a partial failure still reads as True and an
	''' empty list returns False. A note whose AddRecordStart fails is skipped. An exception from
	''' Set_Field_Values stops the loop, and the Finally block still closes the table.
	''' </summary>
	Public Function AddRecord(ByVal entItem As List(Of FILENOTE), ByVal fileNo As String) As Boolean
		Dim rtnVal As Boolean = False

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() = True Then
				For Each note As FILENOTE In entItem
					_retCode = _dbEngine.AddRecordStart(_fileNotes)
					If _retCode = DbRoutines.RetCode.Success Then
						Call Set_Field_Values(note, fileNo)
						_retCode = _dbEngine.AddRecordFinish(_fileNotes)
						If _retCode = DbRoutines.RetCode.Success Then rtnVal = True

					End If
				Next
			End If
		Catch ex As Exception
			Throw
		Finally
			If _fileNotes <> 0 Then CloseDatabase()
		End Try

		Return rtnVal
	End Function

	Public Function GetRecord(ByVal fileNo As String) As List(Of FILENOTE)
		Dim entItem As FILENOTE
		Dim entries As List(Of FILENOTE) = New List(Of FILENOTE)

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() = True Then
				' Selecting the FILENO tag makes FindDatabase seek by file number. The loop keeps
				' going while FindDatabaseNext reports Success for the same fileNo.
				_dbEngine.SelectTag(_fileNotes, "FILENO")
				_retCode = _dbEngine.FindDatabase(_fileNotes, fileNo)

				Do While _retCode = DbRoutines.RetCode.Success
					entItem = Get_Field_Values()
					If entItem IsNot Nothing Then entries.Add(entItem)

					_retCode = _dbEngine.FindDatabaseNext(_fileNotes, fileNo)

				Loop
			End If
		Catch ex As Exception
			Throw
		Finally
			If _fileNotes <> 0 Then CloseDatabase()
		End Try

		Return entries
	End Function

	Public Function GetRecord(ByVal fileNo As String, ByVal noteType As String) As List(Of FILENOTE)
		Dim entItem As FILENOTE
		Dim entries As List(Of FILENOTE) = New List(Of FILENOTE)

		Try
			fileNo = fileNo.ToUpper()
			If OpenDatabase() = True Then
				_dbEngine.SelectTag(_fileNotes, "FILENO")
				_retCode = _dbEngine.FindDatabase(_fileNotes, fileNo)

				Do While _retCode = DbRoutines.RetCode.Success
					entItem = Get_Field_Values()
					If entItem IsNot Nothing Then
						' The stored NOTETYPE is compared exactly with the upper-cased argument,
						' so stored types in lower or mixed case never match. A Nothing noteType
						' throws here.
						If entItem.NOTETYPE = noteType.ToUpper() Then
							entries.Add(entItem)
						End If
					End If

					_retCode = _dbEngine.FindDatabaseNext(_fileNotes, fileNo)

				Loop
			End If
		Catch ex As Exception
			Throw
		Finally
			If _fileNotes <> 0 Then CloseDatabase()
		End Try

		Return entries
	End Function


#End Region

#Region "   Private Functions"

	Private Function OpenDatabase() As Boolean
		_fileNotes = _dbEngine.OpenDatabase(_dataPath & "FILENOTES.DBF")
		' A failed open closes every table the engine holds, not just this one.
		If _fileNotes = 0 Then
			_dbEngine.CloseDatabasesAll()
			Return False
		End If

		Call Set_Field_Pointers()

		Return True
	End Function

	Private Sub CloseDatabase()
		If _fileNotes <> 0 Then _dbEngine.CloseDatabase(_fileNotes)
		' Resetting the handle to 0 makes the Finally checks and any repeat close do nothing.
		_fileNotes = 0

	End Sub

	Private Function ConvertFileNote(note As FILENOTE) As FILENOTE
		' Any failing step jumps to the next statement, so a KEY without the expected layout still
		' yields a note with whatever parts could be read. CreateDate stays Nothing when the date
		' cannot be built.
		On Error Resume Next
		' Only base fields are copied into a fresh note. Flag, CreatedBy and CreateDate come only
		' from KEY, and an empty KEY leaves all three as Nothing.
		Dim n As FILENOTE = New FILENOTE() With {.CCMasterID = note.CCMasterID, .FileNotesID = note.FileNotesID, .KEY = note.KEY, .NOTEDESC = note.NOTEDESC, .NOTETYPE = note.NOTETYPE, .PDF = note.PDF, .TEXT = note.TEXT}
		If n.KEY <> String.Empty Then
			Dim flag = String.Empty
			' Flag is the text inside the last square brackets. For a KEY ending "(ab)[R]",
			' startIdx points just past "[", endIdx points at "]", cnt is 1 and Flag is "R". "[]"
			' gives cnt 0 and no brackets gives cnt -1, and both leave Flag empty.
			Dim startIdx = n.KEY.LastIndexOf("[") + 1
			Dim endIdx = n.KEY.LastIndexOf("]")
			Dim cnt = endIdx - startIdx
			If cnt > 0 Then flag = n.KEY.Substring(startIdx, cnt)
			n.Flag = flag

			Dim userid = String.Empty
			' CreatedBy is parsed the same way from the last parentheses, so "(ab)" gives "ab".
			startIdx = n.KEY.LastIndexOf("(") + 1
			endIdx = n.KEY.LastIndexOf(")")
			cnt = endIdx - startIdx
			If cnt > 0 Then userid = n.KEY.Substring(startIdx, cnt)
			n.CreatedBy = userid

			' Everything before the last "(" is the timestamp: characters 0-3 are the year, 4-5
			' the month, 6-7 the day, 8-9 the hour, 10-11 the minute and 12-13 the second.
			Dim x As String = n.KEY.Substring(0, n.KEY.LastIndexOf("("))
			' Rebuilt as MM/dd/yyyy HH:mm:ss and parsed with the invariant culture, so the
			' machine's culture does not change how it is read.
			Dim ds As String = x.Substring(4, 2) & "/" & x.Substring(6, 2) & "/" & x.Substring(0, 4)
			Dim ts As String = x.Substring(8, 2) & ":" & x.Substring(10, 2) & ":" & x.Substring(12, 2)
			n.CreateDate = Convert.ToDateTime(ds & " " & ts, System.Globalization.CultureInfo.InvariantCulture)
		End If
		Return n
	End Function
#End Region



End Class
	Public Class FILENOTE : Inherits ccLink.FILENOTE
		''' <summary>
		''' These three are filled only by ConvertFileNote on read, and Set_Field_Values never
		''' writes them back.
		''' </summary>
		Public Property CreateDate As Date?
		Public Property CreatedBy As String
		Public Property Flag As String
	End Class
End Namespace
