''' <summary>
''' Stores activity records (an identifier, a name and a group identifier) in the TSACTIVITY.DBF
''' table under the given data path, using a shared DbRoutines engine. Every public operation
''' follows the same pattern. It opens the table, which also resolves the field pointers. It then
''' positions on a record by tag and seek, or by top and skip, and reads or writes through the
''' pointers. Finally it closes the table. The _tsActivity handle and the field pointers are state
''' shared across these steps, so fields must not be read or written before OpenDatabase succeeds.
''' </summary>
Public Class TsActivityDAL
	Private _dbEngine As DbRoutines = Nothing
	''' <summary>
	''' Table handle from OpenDatabase. Zero means the table is not open, and CloseDatabase resets
	''' it to zero.
	''' </summary>
	Private _tsActivity As Integer = 0

	Private _dataPath As String = String.Empty
	''' <summary>
	''' Status of the last engine call. It is only compared against DbRetCode.Success.
	''' </summary>
	Private _retCode As Short = 0

	''' <summary>
	''' Field pointers, not values. They are resolved again on each open and used by
	''' Get_Field_Values and Set_Field_Values.
	''' </summary>
	Private _tsActIdent As Integer = 0
	Private _tsActName As Integer = 0
	Private _tsActGrpId As Integer = 0

	Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
		_dataPath = dataPath

		_dbEngine = New DbRoutines()
		_dbEngine = dbEngine
	End Sub

	Public Function Initialize_Field_Values() As TsActivity
		Return New TsActivity() With {
			.tsActIdent = 0,
			.tsActName = String.Empty,
			.tsActGrpId = 0
		}
	End Function

	''' <summary>
	''' Requires an open handle, because the pointers belong to the current _tsActivity.
	''' </summary>
	Private Sub Set_Field_Pointers()
		_tsActIdent = _dbEngine.GetFieldPointer(_tsActivity, "TSACTIDENT")
		_tsActName = _dbEngine.GetFieldPointer(_tsActivity, "TSACTNAME")
		_tsActGrpId = _dbEngine.GetFieldPointer(_tsActivity, "TSACTGRPID")
	End Sub

	''' <summary>
	''' Reads whichever record the last seek or skip positioned on. Defaults come first, so unread
	''' fields keep zero or empty values.
	''' </summary>
	Private Function Get_Field_Values() As TsActivity
		Dim result As TsActivity = Initialize_Field_Values()

		Try
			result.tsActIdent = _dbEngine.GetFieldValue_Integer(_tsActIdent)
			result.tsActName = _dbEngine.GetFieldValue_String(_tsActName)
			result.tsActGrpId = _dbEngine.GetFieldValue_Integer(_tsActGrpId)

		Catch ex As Exception

		End Try

		Return result
	End Function

	Private Sub Set_Field_Values(ByVal entItem As TsActivity)
		Try
			With entItem
				_dbEngine.SetFieldValue(_tsActIdent, .tsActIdent)
				_dbEngine.SetFieldValue(_tsActName, .tsActName)
				_dbEngine.SetFieldValue(_tsActGrpId, .tsActGrpId)
			End With

		Catch ex As Exception
			Throw

		End Try
	End Sub

	''' <summary>
	''' Returns True only when the open, AddRecordStart and AddRecordFinish all succeed.
	''' </summary>
	Public Function AddRecord(ByVal entItem As TsActivity) As Boolean
		Dim result As Boolean = False

		Try
			If OpenDatabase() = False Then
			Else
				' Auto-numbering uses the last TSACTIDENT tag value plus one. For example, a last
				' value of "41" gives a new identifier of 42. The caller's object is updated with
				' that number.
				If entItem.tsActIdent <= 0 Then
					entItem.tsActIdent = Val(_dbEngine.GetLastTagValue(_tsActivity, "TSACTIDENT")) + 1
				End If

				' Fields can only be set between AddRecordStart and AddRecordFinish.
				_retCode = _dbEngine.AddRecordStart(_tsActivity)
				If _retCode <> DbRetCode.Success Then
				Else
					Set_Field_Values(entItem)

					_retCode = _dbEngine.AddRecordFinish(_tsActivity)
					If _retCode <> DbRetCode.Success Then
					Else
						result = True
					End If
				End If
			End If

		Catch ex As Exception
			Throw

		Finally
			' Closes only if the table is still open. A failed OpenDatabase has already closed
			' everything.
			If _tsActivity = 0 Then
			Else
				CloseDatabase()
			End If

		End Try

		Return result
	End Function

	''' <summary>
	''' Finds the record by identifier and locks it before deleting. The result becomes True once
	''' the lock succeeds.
	''' </summary>
	Public Function DeleteRecord(ByVal actId As Int64) As Boolean
		Dim result As Boolean = False

		Try
			If OpenDatabase() = False Then
			Else
				' The selected tag decides which key SeekDatabase matches against.
				_dbEngine.SelectTag(_tsActivity, "TSACTIDENT")

				_retCode = _dbEngine.SeekDatabase(_tsActivity, actId)
				If _retCode <> DbRetCode.Success Then
				Else
					If _dbEngine.LockTheRecord(_tsActivity) = False Then
					Else
						_dbEngine.DeleteRecord(_tsActivity)
						result = True
					End If
				End If
			End If

		Catch ex As Exception
			Throw

		Finally
			If _tsActivity = 0 Then
			Else
				CloseDatabase()
			End If

		End Try

		Return result
	End Function

	''' <summary>
	''' Returns Nothing when the open or the seek fails.
	''' </summary>
	Public Function GetRecord(ByVal actId As Int64) As TsActivity
		Dim result As TsActivity = Nothing

		Try
			If OpenDatabase() = False Then
			Else
				_dbEngine.SelectTag(_tsActivity, "TSACTIDENT")

				_retCode = _dbEngine.SeekDatabase(_tsActivity, actId)
				If _retCode <> DbRetCode.Success Then
				Else
					result = Get_Field_Values()
				End If
			End If

		Catch ex As Exception
			Throw

		Finally
			If _tsActivity = 0 Then
			Else
				CloseDatabase()
			End If

		End Try

		Return result
	End Function

	''' <summary>
	''' Returns every record in TSACTNAME order, stepping until SkipDatabase stops returning
	''' Success. The list is empty if the open fails.
	''' </summary>
	Public Function GetRecord() As List(Of TsActivity)
		Dim result As List(Of TsActivity) = New List(Of TsActivity)()

		Try
			If OpenDatabase() = False Then
			Else
				_dbEngine.SelectTag(_tsActivity, "TSACTNAME")
				_retCode = _dbEngine.TopDatabase(_tsActivity)

				While _retCode = DbRetCode.Success
					Dim item As TsActivity = Get_Field_Values()
					If item Is Nothing Then
					Else
						result.Add(item)
					End If

					_retCode = _dbEngine.SkipDatabase(_tsActivity)
				End While
			End If

		Catch ex As Exception
			Throw

		Finally
			If _tsActivity = 0 Then
			Else
				CloseDatabase()
			End If

		End Try

		Return result
	End Function

	''' <summary>
	''' Works as an upsert. A missing identifier gets the next number, a failed seek appends a new
	''' record, and a found record is locked, overwritten and then unlocked.
	''' </summary>
	Public Function UpdateRecord(ByVal entItem As TsActivity) As Boolean
		Dim result As Boolean = False

		Try
			If OpenDatabase() = False Then
			Else
				If entItem.tsActIdent <= 0 Then
					entItem.tsActIdent = Val(_dbEngine.GetLastTagValue(_tsActivity, "TSACTIDENT")) + 1
				End If

				_dbEngine.SelectTag(_tsActivity, "TSACTIDENT")

				_retCode = _dbEngine.SeekDatabase(_tsActivity, entItem.tsActIdent)
				If _retCode <> DbRetCode.Success Then
					_retCode = _dbEngine.AddRecordStart(_tsActivity)
					If _retCode <> DbRetCode.Success Then
					Else
						Set_Field_Values(entItem)

						_retCode = _dbEngine.AddRecordFinish(_tsActivity)
						If _retCode <> DbRetCode.Success Then
						Else
							result = True
						End If
					End If
				Else
					If _dbEngine.LockTheRecord(_tsActivity) = False Then
					Else
						Set_Field_Values(entItem)

						_retCode = _dbEngine.UnlockTheRecord(_tsActivity)
						If _retCode <> DbRetCode.Success Then
						Else
							result = True
						End If
					End If
				End If

			End If

		Catch ex As Exception
			Throw

		Finally
			If _tsActivity = 0 Then
			Else
				CloseDatabase()
			End If

		End Try

		Return result
	End Function

	Public Function OpenDatabase() As Boolean
		' The path is concatenated directly, so _dataPath needs a trailing separator: "data\"
		' gives "data\TSACTIVITY.DBF".
		_tsActivity = _dbEngine.OpenDatabase(String.Format("{0}TSACTIVITY.DBF", _dataPath))
		If _tsActivity = 0 Then
			' On failure, this closes all of the engine's databases, not only this table.
			_dbEngine.CloseDatabasesAll()
			Return False
		End If

		Set_Field_Pointers()
		Return True
	End Function

	Private Sub CloseDatabase()
		If _tsActivity = 0 Then Else _dbEngine.CloseDatabase(_tsActivity)
		_tsActivity = 0
	End Sub

End Class

''' <summary>
''' Plain entity passed to and returned from TsActivityDAL. Its identifiers are Int64, while the
''' table pointers are Integer.
''' </summary>
Public Class TsActivity
	Private _tsActIdent As Int64
	Public Property tsActIdent() As Int64
		Get
			Return _tsActIdent
		End Get
		Set(ByVal value As Int64)
			_tsActIdent = value
		End Set
	End Property

	Private _tsActName As String
	Public Property tsActName() As String
		Get
			Return _tsActName
		End Get
		Set(ByVal value As String)
			_tsActName = value
		End Set
	End Property

	Private _tsActGrpId As Int64
	Public Property tsActGrpId() As Int64
		Get
			Return _tsActGrpId
		End Get
		Set(ByVal value As Int64)
			_tsActGrpId = value
		End Set
	End Property

	Public Sub New()
		tsActIdent = 0	'N
		tsActName = String.Empty	'C
		tsActGrpId = 0	'N
	End Sub
End Class
