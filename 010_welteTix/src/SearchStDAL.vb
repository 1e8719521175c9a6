''' <summary>
''' Reads and writes SearcherSt table rows as SearcherSt objects through a DbRoutines engine, using
''' the same pattern as OperatorsDAL. Each call opens the table and reloads field pointers,
''' positions on a record, copies fields, and closes in Finally. Single rows are found on the
''' SRCHSID index, the full list runs in SRCHSCODE order, and state-and-county matches use the
''' composite SRCHSSTCON index. Unlike the reads in OperatorsDAL, every method here rethrows errors
''' to the caller.
''' </summary>
Public Class SearchStDAL
	Private _dbEngine As DbRoutines = Nothing			'Needed to access the values in the database.
	''' <summary>
	''' Zero means closed; every Finally block checks it before calling CloseDatabase.
	''' </summary>
	Private _searcherSt As Integer = 0					'Database pointer to the SearcherSt database.
	Private _dataPath As String = String.Empty			'Database path to access the databases.
	Private _retCode As Short = 0						'Holds the return codes from the database calls.

	Private _srchsId As Integer = 0						'SRCHSID field pointer in the SearcherSt database.
	Private _srchsCode As Integer = 0					'SRCHSCODE field pointer in the SearcherSt database.
	Private _srchsState As Integer = 0					'SRCHSSTATE field pointer in the SearcherSt database.
	Private _srchsConty As Integer = 0					'SRCHSCONTY field pointer in the SearcherSt database.

	''' <summary>
	''' A Nothing engine is replaced by a new DbRoutines instance; otherwise the given engine is
	''' used.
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
	''' Public; gives ID 0 and empty strings, the starting values Get_Field_Values overwrites.
	''' </summary>
	Public Function Initialize_Field_Values() As SearcherSt
		Dim entity As SearcherSt = New SearcherSt

		With entity
			.SRCHSID = 0
			.SRCHSCODE = String.Empty
			.SRCHSSTATE = String.Empty
			.SRCHSCONTY = String.Empty
		End With

		Return entity
	End Function

	''' <summary>
	''' Has no error handling, so a failed lookup propagates to the public method, whose Finally
	''' still closes the table because the handle is already set.
	''' </summary>
	Private Sub Set_Field_Pointers()
		_srchsId = _dbEngine.GetFieldPointer(_searcherSt, "SRCHSID")
		_srchsCode = _dbEngine.GetFieldPointer(_searcherSt, "SRCHSCODE")
		_srchsState = _dbEngine.GetFieldPointer(_searcherSt, "SRCHSSTATE")
		_srchsConty = _dbEngine.GetFieldPointer(_searcherSt, "SRCHSCONTY")
	End Sub

	Private Function Get_Field_Values() As SearcherSt
		Dim entity As SearcherSt = Initialize_Field_Values()

		Try
			With entity
				.SRCHSID = _dbEngine.GetFieldValue_Integer(_srchsId)
				.SRCHSCODE = _dbEngine.GetFieldValue_String(_srchsCode)
				.SRCHSSTATE = _dbEngine.GetFieldValue_String(_srchsState)
				.SRCHSCONTY = _dbEngine.GetFieldValue_String(_srchsConty)
			End With
		Catch ex As Exception
			Throw
		End Try

		Return entity
	End Function

	''' <summary>
	''' Text fields are written with Enums.FieldType.Character; must run while the engine sits on a
	''' record being added or a locked record.
	''' </summary>
	Private Sub Set_Field_Values(ByVal entItem As SearcherSt)
		Try
			With entItem
				_dbEngine.SetFieldValue(_srchsId, .SRCHSID)
				_dbEngine.SetFieldValue(_srchsCode, .SRCHSCODE, Enums.FieldType.Character)
				_dbEngine.SetFieldValue(_srchsState, .SRCHSSTATE, Enums.FieldType.Character)
				_dbEngine.SetFieldValue(_srchsConty, .SRCHSCONTY, Enums.FieldType.Character)
			End With
		Catch ex As Exception
			Throw
		End Try
	End Sub

	''' <summary>
	''' Keeps a caller-supplied ID above 0 and assigns the last SRCHSID value plus one only when the
	''' ID is 0 or less, e.g. a last value of 41 gives 42. The ID is written as given without a
	''' lookup; UpdateRecord is the path that seeks it first.
	''' </summary>
	Public Function AddRecord(ByVal entItem As SearcherSt) As Boolean
		Dim retVal As Boolean = False

		Try
			If OpenDatabase() Then
				If entItem.SRCHSID <= 0 Then
					entItem.SRCHSID = Val(_dbEngine.GetLastTagValue(_searcherSt, "SRCHSID")) + 1
				End If

				_retCode = _dbEngine.AddRecordStart(_searcherSt)

				If _retCode = DbRoutines.RetCode.Success Then
					Set_Field_Values(entItem)

					_retCode = _dbEngine.AddRecordFinish(_searcherSt)

					If _retCode = DbRoutines.RetCode.Success Then
						retVal = True
					End If
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If _searcherSt <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Seeks the ID on the SRCHSID index and deletes that record; True is returned once the seek
	''' matched.
	''' </summary>
	Public Function DeleteRecord(ByVal srchId As Long) As Boolean
		Dim retVal As Boolean = False

		Try
			If OpenDatabase() Then
				_dbEngine.SelectTag(_searcherSt, "SRCHSID")

				_retCode = _dbEngine.SeekDatabase(_searcherSt, srchId)

				If _retCode = DbRoutines.RetCode.Success Then
					_dbEngine.DeleteRecord(_searcherSt)
					retVal = True
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If _searcherSt <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Returns Nothing when the table cannot be opened or no ID matches.
	''' </summary>
	Public Function GetRecord(ByVal srchId As Long) As SearcherSt
		Dim entItem As SearcherSt = Nothing

		Try
			If OpenDatabase() Then
				_dbEngine.SelectTag(_searcherSt, "SRCHSID")

				_retCode = _dbEngine.SeekDatabase(_searcherSt, srchId)

				If _retCode = DbRoutines.RetCode.Success Then
					entItem = Get_Field_Values()
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If _searcherSt <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return entItem
	End Function

	''' <summary>
	''' Lists every row in SRCHSCODE index order, stepping from the top until SkipDatabase stops
	''' returning Success.
	''' </summary>
	Public Function GetRecord() As List(Of SearcherSt)
		Dim lstItems As List(Of SearcherSt) = New List(Of SearcherSt)

		Try
			If OpenDatabase() Then
				_dbEngine.SelectTag(_searcherSt, "SRCHSCODE")

				_retCode = _dbEngine.TopDatabase(_searcherSt)

				Do Until _retCode <> DbRoutines.RetCode.Success
					Dim entItem As SearcherSt = Get_Field_Values()

					If Not entItem Is Nothing Then
						lstItems.Add(entItem)
					End If

					_retCode = _dbEngine.SkipDatabase(_searcherSt)
				Loop
			End If
		Catch ex As Exception
			Throw
		Finally
			If _searcherSt <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return lstItems
	End Function

	''' <summary>
	''' Collects every row found for the given state and county, in SRCHSSTCON order; no match gives
	''' an empty list.
	''' </summary>
	Public Function GetRecord(ByVal state As String, ByVal county As String) As List(Of SearcherSt)
		Dim lstItems As List(Of SearcherSt) = New List(Of SearcherSt)

		Try
			If OpenDatabase() Then
				_dbEngine.SelectTag(_searcherSt, "SRCHSSTCON")

				' Each part goes through PadSearch with its own field pointer before the two are
				' joined state first, then county, and that joined key is what the SRCHSSTCON
				' index is searched on.
				Dim srchStr As String = _dbEngine.PadSearch(_srchsState, state) & _
									  _dbEngine.PadSearch(_srchsConty, county)

				_retCode = _dbEngine.FindDatabase(_searcherSt, srchStr)

				Do Until _retCode <> DbRoutines.RetCode.Success
					Dim entItem As SearcherSt = Get_Field_Values()

					If Not entItem Is Nothing Then
						lstItems.Add(entItem)
					End If

					' The loop ends as soon as FindDatabaseNext with the same key stops returning
					' Success.
					_retCode = _dbEngine.FindDatabaseNext(_searcherSt, srchStr)
				Loop
			End If
		Catch ex As Exception
			Throw
		Finally
			If _searcherSt <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return lstItems
	End Function

	''' <summary>
	''' Upsert: assigns an ID when it is 0 or less, seeks it on SRCHSID, adds a record when absent,
	''' otherwise overwrites the found record under a lock; False if the lock or either add step
	''' fails.
	''' </summary>
	Public Function UpdateRecord(ByVal entItem As SearcherSt) As Boolean
		Dim retVal As Boolean = False

		Try
			If OpenDatabase() Then
				If entItem.SRCHSID <= 0 Then
					entItem.SRCHSID = Val(_dbEngine.GetLastTagValue(_searcherSt, "SRCHSID")) + 1
				End If

				_dbEngine.SelectTag(_searcherSt, "SRCHSID")

				_retCode = _dbEngine.SeekDatabase(_searcherSt, entItem.SRCHSID)

				If _retCode <> DbRoutines.RetCode.Success Then
					_retCode = _dbEngine.AddRecordStart(_searcherSt)

					If _retCode = DbRoutines.RetCode.Success Then
						Set_Field_Values(entItem)

						_retCode = _dbEngine.AddRecordFinish(_searcherSt)

						If _retCode = DbRoutines.RetCode.Success Then
							retVal = True
						End If
					End If
				Else
					If _dbEngine.LockTheRecord(_searcherSt) Then
						Set_Field_Values(entItem)
						_retCode = _dbEngine.UnlockTheRecord(_searcherSt)

						If _retCode = DbRoutines.RetCode.Success Then
							retVal = True
						End If
					End If
				End If
			End If
		Catch ex As Exception
			Throw
		Finally
			If _searcherSt <> 0 Then
				CloseDatabase()
			End If
		End Try

		Return retVal
	End Function

	''' <summary>
	''' Public, unlike its counterpart in OperatorsDAL; the path is joined without a separator, so
	''' _dataPath must already end with one.
	''' </summary>
	Public Function OpenDatabase() As Boolean
		_searcherSt = _dbEngine.OpenDatabase(_dataPath & "SearcherSt.DBF")

		If _searcherSt = 0 Then
			Return False
		Else
			Set_Field_Pointers()
		End If

		Return True
	End Function

	''' <summary>
	''' Zeroing the handle marks the table closed for the next Finally check.
	''' </summary>
	Private Sub CloseDatabase()
		If Not (_searcherSt = 0) Then
			_dbEngine.CloseDatabase(_searcherSt)
		End If

		_searcherSt = 0
	End Sub
End Class
