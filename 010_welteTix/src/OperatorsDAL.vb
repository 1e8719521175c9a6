''' <summary>
''' Reads and writes OPERATORS table rows as [OPERATOR] objects through a DbRoutines engine. Each
''' public method opens the table with OpenDatabase, which also reloads the field pointers. It then
''' seeks, scans or writes, and closes the table in its Finally block, so no handle stays open
''' between calls. Get_Field_Values copies the current record into an object, and Set_Field_Values
''' copies an object into the current record. Both rely on the record position set by the seek, find
''' or add-start call before them. Write methods rethrow errors, while the GetRecord overloads show
''' them in a message box and return what they have.
''' </summary>
Public Class OperatorsDAL
	Private _dbEngine As DbRoutines = Nothing			'Needed to access the values in the database.
	''' <summary>
	''' Zero means closed; OpenDatabase sets it, CloseDatabase resets it, and every Finally block
	''' tests it before closing.
	''' </summary>
	Private _operators As Integer = 0					'Database pointer to the OPERATORS database.
	Private _dataPath As String = String.Empty			'Database path to access the databases.
	Private _retCode As Short = 0						'Holds the return codes from the database calls.

	''' <summary>
	''' These four pointers hold only while _operators is open, since Set_Field_Pointers reloads
	''' them on every open.
	''' </summary>
	Private _operNumber As Integer = 0					'OPERNUMBER field pointer in the OPERATORS database.
	Private _operName As Integer = 0					'OPERNAME field pointer in the OPERATORS database.
	Private _operEmail As Integer = 0						'OPEREMAIL field pointer in the OPERATORS database.
	Private _operLic As Integer = 0					'OPERLIC field pointer in the OPERATORS database.

	''' <summary>
	''' A Nothing engine is replaced by a new DbRoutines instance; otherwise the given engine is
	''' used as passed.
	''' </summary>
	Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
		_dataPath = dataPath

		If dbEngine Is Nothing Then
			_dbEngine = New DbRoutines
		Else
			_dbEngine = dbEngine
		End If
	End Sub

	''' <summary>
	''' Gives the defaults Get_Field_Values starts from; operNumber is -1 here rather than the
	''' constructor's 0.
	''' </summary>
	Private Function Initialize_Field_Values() As [OPERATOR]
		Dim entity As [OPERATOR] = New [OPERATOR]

		With entity
			.operNumber = -1
			.operName = String.Empty
			.operEmail = String.Empty
			.operLic = String.Empty
		End With

		Return entity
	End Function

	''' <summary>
	''' Must run after the table is opened, because each lookup takes the open handle; OpenDatabase
	''' calls it right after a successful open.
	''' </summary>
	Private Sub Set_Field_Pointers()
		Try
			_operNumber = _dbEngine.GetFieldPointer(_operators, "OPERNUMBER")
			_operName = _dbEngine.GetFieldPointer(_operators, "OPERNAME")
			_operEmail = _dbEngine.GetFieldPointer(_operators, "OPEREMAIL")
			_operLic = _dbEngine.GetFieldPointer(_operators, "OPERLIC")
		Catch ex As Exception
			Throw
		End Try
	End Sub

	''' <summary>
	''' Reads whatever record the engine is positioned on, so the caller must seek, find or step
	''' first; the returned object is never Nothing.
	''' </summary>
	Private Function Get_Field_Values() As [OPERATOR]
		Dim entity As [OPERATOR] = Initialize_Field_Values()

		Try
			With entity
				.operNumber = _dbEngine.GetFieldValue_Integer(_operNumber)
				.operName = _dbEngine.GetFieldValue_String(_operName)
				.operEmail = _dbEngine.GetFieldValue_String(_operEmail)
				.operLic = _dbEngine.GetFieldValue_String(_operLic)
			End With
		Catch ex As Exception
			Throw
		End Try

		Return entity
	End Function

	''' <summary>
	''' Writes into the current record; callers run it between AddRecordStart and AddRecordFinish,
	''' or between LockTheRecord and UnlockTheRecord.
	''' </summary>
	Private Sub Set_Field_Values(ByVal entItem As [OPERATOR])
		Try
			With entItem
				_dbEngine.SetFieldValue(_operNumber, .operNumber)
				_dbEngine.SetFieldValue(_operName, .operName, Nothing)
				_dbEngine.SetFieldValue(_operEmail, .operEmail, Nothing)
				_dbEngine.SetFieldValue(_operLic, .operLic, Nothing)
			End With
		Catch ex As Exception
			Throw
		End Try
	End Sub

	''' <summary>
	''' Returns True if at least one item's add finished with Success, not only when all did; an
	''' empty list or an unopenable table gives False.
	''' </summary>
	Public Function AddRecord(ByVal entItems As List(Of [OPERATOR])) As Boolean
		Dim retVal As Boolean = False

		Try
			If OpenDatabase() Then
				For Each entItem In entItems
					' The next number is read again before each item from the OPERNUMBER index,
					' e.g. a last value of 7 gives 8.
					Dim lastOperNumber As Integer = Val(_dbEngine.GetLastTagValue(_operators, "OPERNUMBER")) + 1

					_retCode = _dbEngine.AddRecordStart(_operators)

					If _retCode = DbRoutines.RetCode.Success Then
						' Any number the caller set is replaced, and the caller's object keeps the
						' assigned number afterwards.
						entItem.operNumber = lastOperNumber

						Set_Field_Values(entItem)

						_retCode = _dbEngine.AddRecordFinish(_operators)

						If _retCode = DbRoutines.RetCode.Success Then
							retVal = True
						End If
					End If
				Next
			End If
		Catch ex As Exception
			Throw
		Finally
			If _operators <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Single-item form of the same steps; returns False when the table cannot be opened or either
	''' add step fails.
	''' </summary>
	Public Function AddRecord(ByVal entItem As [OPERATOR]) As Boolean
		Dim retVal As Boolean = False

		Try
			If OpenDatabase() Then
				Dim lastOperNumber As Integer = Val(_dbEngine.GetLastTagValue(_operators, "OPERNUMBER")) + 1

				_retCode = _dbEngine.AddRecordStart(_operators)

				If _retCode = DbRoutines.RetCode.Success Then
					entItem.operNumber = lastOperNumber

					Set_Field_Values(entItem)

					_retCode = _dbEngine.AddRecordFinish(_operators)

					If _retCode = DbRoutines.RetCode.Success Then
						retVal = True
					End If
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If _operators <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Seeks the numeric key on the OPERNUMBER index and deletes that record; True is returned once
	''' the seek succeeds.
	''' </summary>
	Public Function DeleteRecord(ByVal id As Long) As Boolean
		Dim retVal As Boolean = False

		Try
			If OpenDatabase() Then
				_dbEngine.SelectTag(_operators, "OPERNUMBER")

				_retCode = _dbEngine.SeekDatabase(_operators, id)

				If _retCode = DbRoutines.RetCode.Success Then
					_dbEngine.DeleteRecord(_operators)
					retVal = True
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If _operators <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Matches by name on the OPERNAME index, with PadSearch shaping the name against the OPERNAME
	''' field before FindDatabase; only the record found is deleted.
	''' </summary>
	Public Function DeleteRecord(ByVal name As String) As Boolean
		Dim retVal As Boolean = False

		Try
			If OpenDatabase() Then
				_dbEngine.SelectTag(_operators, "OPERNAME")

				Dim searchStr As String = _dbEngine.PadSearch(_operName, name)
				_retCode = _dbEngine.FindDatabase(_operators, searchStr)

				If _retCode = DbRoutines.RetCode.Success Then
					_dbEngine.DeleteRecord(_operators)
					retVal = True
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If _operators <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Lists operators in OPERNAME index order, starting at the top and stepping until SkipDatabase
	''' returns anything but Success; an empty or unopenable table gives an empty list.
	''' </summary>
	Public Function GetRecord() As List(Of [OPERATOR])
		Dim lstRecs As List(Of [OPERATOR]) = New List(Of [OPERATOR])

		Try
			If OpenDatabase() Then
				_dbEngine.SelectTag(_operators, "OPERNAME")

				_retCode = _dbEngine.TopDatabase(_operators)

				Do Until _retCode <> DbRoutines.RetCode.Success
					Dim entity As [OPERATOR] = Get_Field_Values()

					If Not entity Is Nothing Then
						lstRecs.Add(entity)
					End If

					_retCode = _dbEngine.SkipDatabase(_operators)
				Loop
			End If
		Catch ex As Exception
			' Errors are shown rather than rethrown, so the caller gets whatever rows were
			' collected before the failure.
			MsgBox(ex.Message.ToString())
		Finally
			If _operators <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return lstRecs
	End Function

	''' <summary>
	''' Returns Nothing when the table cannot be opened, no name matches, or an error was shown.
	''' </summary>
	Public Function GetRecord(ByVal name As String) As [OPERATOR]
		Dim entity As [OPERATOR] = Nothing

		Try
			If OpenDatabase() Then
				_dbEngine.SelectTag(_operators, "OPERNAME")

				Dim searchStr As String = _dbEngine.PadSearch(_operName, name)
				_retCode = _dbEngine.FindDatabase(_operators, searchStr)

				If _retCode = DbRoutines.RetCode.Success Then
					entity = Get_Field_Values()
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.Message.ToString())
		Finally
			If _operators <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return entity
	End Function

	''' <summary>
	''' Looks up by number through FindDatabase on the OPERNUMBER index; Nothing means not found,
	''' not opened, or an error was shown.
	''' </summary>
	Public Function GetRecord(ByVal id As Integer) As [OPERATOR]
		Dim entity As [OPERATOR] = Nothing

		Try
			If OpenDatabase() Then
				_dbEngine.SelectTag(_operators, "OPERNUMBER")

				_retCode = _dbEngine.FindDatabase(_operators, id)

				If _retCode = DbRoutines.RetCode.Success Then
					entity = Get_Field_Values()
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.Message.ToString())
		Finally
			If _operators <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return entity
	End Function

	''' <summary>
	''' Inserts or updates: a number of 0 or less first gets the last OPERNUMBER value plus one,
	''' then a number not in the table adds a record and a found one is overwritten under a record
	''' lock.
	''' </summary>
	Public Function UpdateRecord(ByVal entItem As [OPERATOR]) As Boolean
		Dim retVal As Boolean = False

		Try
			If OpenDatabase() Then
				If entItem.operNumber <= 0 Then
					Dim lastOperNumber As Integer = Val(_dbEngine.GetLastTagValue(_operators, "OPERNUMBER")) + 1
					entItem.operNumber = lastOperNumber
				End If

				_dbEngine.SelectTag(_operators, "OPERNUMBER")

				_retCode = _dbEngine.FindDatabase(_operators, entItem.operNumber)

				' Not found covers both newly numbered objects and caller-supplied numbers absent
				' from the table; either way a record is added with that number.
				If _retCode <> DbRoutines.RetCode.Success Then
					_retCode = _dbEngine.AddRecordStart(_operators)

					If _retCode = DbRoutines.RetCode.Success Then
						Set_Field_Values(entItem)

						_retCode = _dbEngine.AddRecordFinish(_operators)

						If _retCode = DbRoutines.RetCode.Success Then
							retVal = True
						End If
					End If
				Else
					' If the lock cannot be taken, nothing is written and the method returns
					' False.
					If _dbEngine.LockTheRecord(_operators) Then
						Set_Field_Values(entItem)
						_retCode = _dbEngine.UnlockTheRecord(_operators)

						If _retCode = DbRoutines.RetCode.Success Then
							retVal = True
						End If
					End If
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If _operators <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' _dataPath is joined directly to the file name, so it must already end with a path separator;
	''' a zero handle means the open failed and callers skip their work.
	''' </summary>
	Private Function OpenDatabase() As Boolean
		_operators = _dbEngine.OpenDatabase(_dataPath & "OPERATORS.DBF")

		If _operators = 0 Then
			Return False
		Else
			Set_Field_Pointers()
		End If

		Return True
	End Function

	''' <summary>
	''' Resetting the handle to 0 keeps a later Finally block from calling the engine's close again.
	''' </summary>
	Private Sub CloseDatabase()
		If Not (_operators = 0) Then
			_dbEngine.CloseDatabase(_operators)
		End If

		_operators = 0
	End Sub

	''' <summary>
	''' Only "T" in either case counts as True; any other text gives False.
	''' </summary>
	Private Function ConvertToBoolean(ByVal value As String) As Boolean
		If value.ToUpper() = "T" Then
			Return True
		End If

		Return False
	End Function

	''' <summary>
	''' Any nonzero value, negative included, counts as True.
	''' </summary>
	Private Function ConvertToBoolean(ByVal value As Integer) As Boolean
		If value = 0 Then
			Return False
		End If

		Return True
	End Function
End Class
