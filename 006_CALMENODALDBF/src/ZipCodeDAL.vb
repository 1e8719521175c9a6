' Reads, adds, overwrites and deletes rows of ZIPCODES.DBF through a DbRoutines engine, mapping
' each row to an EDMX ZIPCODE entity with seven text fields. Every public method first opens the
' file, which stores the handle in _zipCodes and resolves the field pointers. It then selects an
' index tag, builds a search key with PadSearch, and walks the matches while the engine returns
' Success; its Finally block closes the handle. Writes go through Set_Field_Values. For new rows
' they are bracketed by AddRecordStart and AddRecordFinish, and for existing rows by LockTheRecord
' and UnlockTheRecord. Read methods show errors in a message box and return what was gathered,
' while add, update and delete methods rethrow.
Imports CALMENO.DAL.EDMX
Public Class ZipCodeDAL
    ''' <summary>
    ''' Engine passed in by the constructor; all file access goes through it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle; zero means closed, and each Finally block closes only when it is nonzero.
    ''' </summary>
    Private _zipCodes As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code; every search loop continues only while it equals RetCode.Success.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' Pointers for the seven columns, valid only for the handle that produced them and resolved
    ''' again on every open.
    ''' </summary>
    Private _city As Integer = 0
    Private _state As Integer = 0
    Private _zip As Integer = 0
    Private _county As Integer = 0
    Private _stateFip As Integer = 0
    Private _countyFip As Integer = 0
    Private _stCntyFip As Integer = 0

    ''' <summary>
    ''' The file name is appended straight onto dataPath, so dataPath must end with a path
    ''' separator.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

#Region "Initialize_Field_Values"
    ''' <summary>
    ''' Seeds every property with String.Empty before the field reads fill it in.
    ''' </summary>
    Private Function Initialize_Field_Values() As ZIPCODE

        Return New ZIPCODE With {
                .CITY = String.Empty,
                .STATE = String.Empty,
                .ZIP = String.Empty,
                .COUNTY = String.Empty,
                .STATEFIP = String.Empty,
                .COUNTYFIP = String.Empty,
                .STCNTYFIP = String.Empty
        }
    End Function
#End Region

#Region "Change_ZipCodes_Field_Pointers"
    ''' <summary>
    ''' Needs an open handle; it runs from OpenDatabase, so the pointers always match the current
    ''' handle before any read, write or PadSearch.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try
            ' Store Zipcodes field pointers 
            _city = _dbEngine.GetFieldPointer(_zipCodes, "CITY")
            _state = _dbEngine.GetFieldPointer(_zipCodes, "STATE")
            _zip = _dbEngine.GetFieldPointer(_zipCodes, "ZIP")
            _county = _dbEngine.GetFieldPointer(_zipCodes, "COUNTY")

            _stateFip = _dbEngine.GetFieldPointer(_zipCodes, "STATEFIP")
            _countyFip = _dbEngine.GetFieldPointer(_zipCodes, "COUNTYFIP")
            _stCntyFip = _dbEngine.GetFieldPointer(_zipCodes, "STCNTYFIP")

        Catch ex As Exception

            Throw

        End Try

    End Sub
#End Region

#Region "Get_Field_Values"
    ''' <summary>
    ''' Reads the record the engine is positioned on, so callers use it only after a search or skip
    ''' has returned Success.
    ''' </summary>
    Private Function Get_Field_Values() As ZIPCODE

        Dim entItemReturn As ZIPCODE = Initialize_Field_Values()
        Try
            ' Get the values from the record read 
            entItemReturn.CITY = _dbEngine.GetFieldValue_String(_city)
            entItemReturn.STATE = _dbEngine.GetFieldValue_String(_state)
            entItemReturn.ZIP = _dbEngine.GetFieldValue_String(_zip)
            entItemReturn.COUNTY = _dbEngine.GetFieldValue_String(_county)
            entItemReturn.STATEFIP = _dbEngine.GetFieldValue_String(_stateFip)
            entItemReturn.COUNTYFIP = _dbEngine.GetFieldValue_String(_countyFip)
            entItemReturn.STCNTYFIP = _dbEngine.GetFieldValue_String(_stCntyFip)
        Catch ex As Exception
            Throw
        End Try
        Return entItemReturn

    End Function
#End Region

#Region "Set_Field_Values"
    ''' <summary>
    ''' Writes all seven properties as Character fields into the current record. It does not save
    ''' anything by itself: callers follow it with AddRecordFinish or UnlockTheRecord, and that
    ''' return code decides the result.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As ZIPCODE)

        Try
            With entItem

                _dbEngine.SetFieldValue(_city, .CITY, FieldType.Character)
                _dbEngine.SetFieldValue(_state, .STATE, FieldType.Character)
                _dbEngine.SetFieldValue(_zip, .ZIP, FieldType.Character)
                _dbEngine.SetFieldValue(_county, .COUNTY, FieldType.Character)
                _dbEngine.SetFieldValue(_stateFip, .STATEFIP, FieldType.Character)
                _dbEngine.SetFieldValue(_countyFip, .COUNTYFIP, FieldType.Character)
                _dbEngine.SetFieldValue(_stCntyFip, .STCNTYFIP, FieldType.Character)

            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub
#End Region


    ''' <summary>
    ''' Appends entItem as a new row without first searching, so a ZIP already in the file gets a
    ''' second row. Returns True only when both AddRecordStart and AddRecordFinish return Success. A
    ''' failed open returns False, and exceptions are rethrown after the file is closed.
    ''' </summary>
    Public Function AddRecord(entItem As ZIPCODE) As Boolean
        AddRecord = False

        Try
            If OpenDatabase() = True Then
                _retCode = _dbEngine.AddRecordStart(_zipCodes)
                If _retCode = DbRoutines.RetCode.Success Then

                    ' Set field values of record being added 
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_zipCodes)
                    If _retCode = DbRoutines.RetCode.Success Then
                        AddRecord = True
                    End If

                End If


            End If

        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the rows found under the STCNTYCITY tag with a key made of the padded state followed
    ''' by the padded county. Returns True when the last delete succeeded. Returns False when
    ''' nothing matched or a delete failed, even if earlier rows were already removed.
    ''' </summary>
    Public Function DeleteRecord(state As String, County As String) As Boolean
        DeleteRecord = False
        Try
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchField As String = _dbEngine.PadSearch(_state, state) & _dbEngine.PadSearch(_county, County)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)
                Do While _retCode = DbRoutines.RetCode.Success
                    If _retCode = DbRoutines.RetCode.Success Then
                        DeleteRecord = _dbEngine.DeleteRecord(_zipCodes)
                        If Not DeleteRecord Then Exit Do
                    End If
                    ' After each delete the search restarts with FindDatabase instead of
                    ' FindDatabaseNext, so the loop stops once no record with this key is
                    ' found, or at a delete that fails.
                    _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try


    End Function

    ''' <summary>
    ''' Works like the two-argument delete with the padded city appended to the key, so only rows
    ''' found for that state, county and city are removed.
    ''' </summary>
    Public Function DeleteRecord(state As String, County As String, City As String) As Boolean
        DeleteRecord = False
        Try
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchField As String = _dbEngine.PadSearch(_state, state) & _dbEngine.PadSearch(_county, County) & _dbEngine.PadSearch(_city, City)

                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)
                Do While _retCode = DbRoutines.RetCode.Success
                    If _retCode = DbRoutines.RetCode.Success Then
                        DeleteRecord = _dbEngine.DeleteRecord(_zipCodes)
                        If Not DeleteRecord Then Exit Do
                    End If
                    _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)
                Loop
            End If

        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try


    End Function

    ''' <summary>
    ''' Searches with the same state, county and city key as the three-argument delete, but removes
    ''' only rows whose ZIP equals Zip exactly.
    ''' </summary>
    Public Function DeleteRecord(state As String, County As String, City As String, Zip As String) As Boolean
        DeleteRecord = False

        Try
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchField As String = _dbEngine.PadSearch(_state, state) & _dbEngine.PadSearch(_county, County) & _dbEngine.PadSearch(_city, City)

                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)
                Do While _retCode = DbRoutines.RetCode.Success
                    ' Example with two rows under the key, A holding ZIP 111 and B holding 222,
                    ' and Zip = 222. A does not match, so FindDatabaseNext moves to B, which is
                    ' deleted. FindDatabase then restarts at A, which still does not match, and
                    ' FindDatabaseNext ends the loop.
                    If Get_Field_Values.ZIP = Zip Then
                        DeleteRecord = _dbEngine.DeleteRecord(_zipCodes)
                        If Not DeleteRecord Then Exit Do
                        _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)
                    Else
                        _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchField)
                    End If
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes every row found for the state alone, using the STCITY tag instead of STCNTYCITY; the
    ''' return value follows the same rules as the two-argument overload.
    ''' </summary>
    Public Function DeleteRecord(state As String) As Boolean
        DeleteRecord = False

        Try
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_zipCodes, "STCITY")
                Dim searchField As String = _dbEngine.PadSearch(_state, state)
                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)

                Do While _retCode = DbRoutines.RetCode.Success
                    If _retCode = DbRoutines.RetCode.Success Then
                        DeleteRecord = _dbEngine.DeleteRecord(_zipCodes)
                        If Not DeleteRecord Then Exit Do
                    End If
                    _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Returns every row found for the padded state under the STCNTYCITY tag, in index order.
    ''' FindDatabase gives the first hit and FindDatabaseNext repeats with the same key. The list is
    ''' empty when the file cannot be opened or nothing matches.
    ''' </summary>
    Public Function GetRecord(state As String) As List(Of EDMX.ZIPCODE)
        Dim returndata As New List(Of EDMX.ZIPCODE)

        Try

            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")


                Dim searchField = _dbEngine.PadSearch(_state, state)


                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)


                While _retCode = DbRoutines.RetCode.Success 'dl_ok
                    Dim ent = Get_Field_Values()
                    If ent IsNot Nothing Then
                        returndata.Add(ent)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchField)

                End While

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return returndata

    End Function

    ''' <summary>
    ''' Walks the whole table in STCNTYCITY order, starting from TopDatabase, and returns a (STATE,
    ''' COUNTY) tuple for each row. Pairs are not merged, so a county with several rows appears once
    ''' per row.
    ''' </summary>
    Public Function GetRecord() As List(Of Tuple(Of String, String))
        Dim returndata As New List(Of Tuple(Of String, String))

        Try

            If OpenDatabase() = True Then


                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                _retCode = _dbEngine.TopDatabase(_zipCodes)


                While _retCode = DbRoutines.RetCode.Success 'dl_ok
                    Dim ent = Get_Field_Values()
                    If ent IsNot Nothing Then
                        returndata.Add(New Tuple(Of String, String)(ent.STATE, ent.COUNTY))
                    End If
                    _retCode = _dbEngine.SkipDatabase(_zipCodes)
                End While

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return returndata

    End Function

    ''' <summary>
    ''' Same search as GetRecord(state), with the padded county appended to the key.
    ''' </summary>
    Public Function GetRecord(state As String, county As String) As List(Of EDMX.ZIPCODE)
        Dim returndata As New List(Of EDMX.ZIPCODE)

        Try

            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")

                Dim searchField = _dbEngine.PadSearch(_state, state) & _dbEngine.PadSearch(_county, county)


                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)


                While _retCode = DbRoutines.RetCode.Success 'dl_ok
                    Dim ent = Get_Field_Values()
                    If ent IsNot Nothing Then
                        returndata.Add(ent)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchField)

                End While

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return returndata

    End Function


    ''' <summary>
    ''' Adds the padded city after the state and county, narrowing the same STCNTYCITY search
    ''' further.
    ''' </summary>
    Public Function GetRecord(state As String, county As String, city As String) As List(Of EDMX.ZIPCODE)
        Dim returndata As New List(Of EDMX.ZIPCODE)

        Try
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")

                Dim searchField = _dbEngine.PadSearch(_state, state) & _dbEngine.PadSearch(_county, county) & _dbEngine.PadSearch(_city, city)


                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)


                While _retCode = DbRoutines.RetCode.Success 'dl_ok
                    Dim ent = Get_Field_Values()
                    If ent IsNot Nothing Then
                        returndata.Add(ent)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchField)

                End While

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return returndata

    End Function

    ''' <summary>
    ''' Uses the ZIP tag and keeps every row found for the padded key, which is why it returns a
    ''' list rather than a single entity.
    ''' </summary>
    Public Function GetRecordByZip(zip As String) As List(Of EDMX.ZIPCODE)
        Dim returndata As New List(Of EDMX.ZIPCODE)

        Try
            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_zipCodes, "ZIP")

                Dim searchField = _dbEngine.PadSearch(_zip, zip)


                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)


                While _retCode = DbRoutines.RetCode.Success 'dl_ok
                    Dim ent = Get_Field_Values()
                    If ent IsNot Nothing Then
                        returndata.Add(ent)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchField)

                End While

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return returndata

    End Function

    ''' <summary>
    ''' Acts as an upsert keyed on ZIP. If FindDatabase does not return Success, the entity is
    ''' appended; otherwise the row found is locked, overwritten with all seven fields and unlocked.
    ''' Returns True when AddRecordFinish or UnlockTheRecord succeeds.
    ''' </summary>
    Public Function UpdateRecord(entItem As ZIPCODE) As Boolean
        UpdateRecord = False

        Try

            If OpenDatabase() = True Then

                'select the zipcodes index
                _dbEngine.SelectTag(_zipCodes, "ZIP")

                Dim searchField As String = _dbEngine.PadSearch(_zip, entItem.ZIP)

                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)

                If _retCode <> DbRoutines.RetCode.Success Then  'dl_ok

                    _retCode = _dbEngine.AddRecordStart(_zipCodes)
                    'Add the record

                    If _retCode = DbRoutines.RetCode.Success Then

                        ' Set field values of record being added 
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_zipCodes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateRecord = True
                        End If

                    End If

                Else
                    ' Only the first row with this ZIP is overwritten. If the lock is refused, the
                    ' row stays unchanged and the method returns False.
                    If _dbEngine.LockTheRecord(_zipCodes) Then

                        Set_Field_Values(entItem)

                        _retCode = _dbEngine.UnlockTheRecord(_zipCodes)


                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateRecord = True

                        End If
                    End If


                End If

            End If

        Catch ex As Exception
            Throw

        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return UpdateRecord


    End Function


    ''' <summary>
    ''' Searches STCNTYCITY with an empty padded state followed by the county "District of
    ''' Columbia". For each row found, it locks the row, sets STATE to "D.C." while keeping the
    ''' other fields as read, writes them back and unlocks. Returns True if at least one unlock
    ''' succeeded; rows that cannot be locked are skipped.
    ''' </summary>
    Public Function UpdateZipsForDC() As Boolean
        UpdateZipsForDC = False

        Try

            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_zipCodes, "STCNTYCITY")
                Dim searchField As String = _dbEngine.PadSearch(_state, "") & _dbEngine.PadSearch(_county, "District of Columbia")

                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)


                _retCode = _dbEngine.FindDatabase(_zipCodes, searchField)
                Do While _retCode = DbRoutines.RetCode.Success
                    If _dbEngine.LockTheRecord(_zipCodes) Then
                        Dim enitem As ZIPCODE = Get_Field_Values()
                        enitem.STATE = "D.C."
                        Set_Field_Values(enitem)
                        _retCode = _dbEngine.UnlockTheRecord(_zipCodes)
                        If _retCode = DbRoutines.RetCode.Success Then
                            UpdateZipsForDC = True
                        End If
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_zipCodes, searchField)
                Loop
            End If

        Catch ex As Exception
            Throw

        Finally
            If _zipCodes <> 0 Then
                CloseDatabase()
            End If

        End Try


    End Function


#Region "Open Database"
    ''' <summary>
    ''' A zero handle from the engine means the open failed; returning False makes each public
    ''' method skip its work and return its default.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        _zipCodes = _dbEngine.OpenDatabase(_dataPath & "ZIPCODES.DBF")

        If _zipCodes = 0 Then
            Return False
        End If

        Set_Field_Pointers()

        Return True

    End Function
#End Region

#Region "Close Database"
    ''' <summary>
    ''' Zeroing the handle afterwards keeps the Finally checks from closing the same handle twice.
    ''' </summary>
    Private Sub CloseDatabase()

        If _zipCodes <> 0 Then
            _dbEngine.CloseDatabase(_zipCodes)
        End If

        _zipCodes = 0

    End Sub
#End Region

#Region "Convert To Boolean"
    ''' <summary>
    ''' Treats "T" in either case as True and every other string as False.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean

        If value.ToUpper = "T" Then
            Return True
        End If

        Return False

    End Function
    ''' <summary>
    ''' Zero is False; any other value, negative ones included, is True.
    ''' </summary>
    Private Function ConvertToBoolean(value As Integer) As Boolean

        If value = 0 Then
            Return False
        End If

        Return True

    End Function
#End Region

End Class
