' Reads and writes tax-authority location records in TAXLOCATE.DBF through a DbRoutines engine,
' mapping each row to a TaxLocate entity. Every public method opens the table, which also resolves
' the field pointers. It then does one lookup, scan or write and closes the table in its Finally
' block, so no handle is kept between calls. Lookups first select an index tag (TAXANAME, TAXAIDNO
' or TAXASEARCH) and then search with a key built by PadSearch. The table handle, field pointers
' and last return code are instance fields, so one instance can serve only one call at a time.
Imports CALMENO.DAL.EDMX.Models
Public Class TaxLocateDAL
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by OpenDatabase. A value of 0 means the table is closed or failed to
    ''' open, and each Finally block tests it before closing.
    ''' </summary>
    Private _taxLocate As Int32 = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0
    ''' <summary>
    ''' Field pointers filled by Set_Field_Pointers on each open. They come from the handle open at
    ''' that moment, so they are only used between OpenDatabase and CloseDatabase.
    ''' </summary>
    Private _taxaName As Int32 = 0
    Private _taxasrChst As Int32 = 0
    Private _taxaPayabl As Int32 = 0
    Private _taxaStret1 As Int32 = 0
    Private _taxaStret2 As Int32 = 0
    Private _taxaCity As Int32 = 0
    Private _taxaState As Int32 = 0
    Private _taxaZip As Int32 = 0
    Private _taxaCounty As Int32 = 0
    Private _taxaPhone As Int32 = 0
    Private _taxaContct As Int32 = 0
    Private _taxaMisc As Int32 = 0
    Private _taxaIdNo As Int32 = 0
    Private _taxMilRate As Int32 = 0
    Private _taxMilDate As Int32 = 0
    Private _taxMilExmp As Int32 = 0
    Private _taxSrchcd As Int32 = 0

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub
#Region "Private Methods"

    ''' <summary>
    ''' Supplies the blank starting values for a record read from disk: empty strings, zero numbers,
    ''' and DateTime.MinValue for the date, which Set_Field_Values treats as no date.
    ''' </summary>
    Private Function Initialize_Field_Values() As TaxLocate
        Return New TaxLocate With {
            .TAXANAME = String.Empty, .TAXASRCHST = String.Empty, .TAXAPAYABL = String.Empty, .TAXASTRET1 = String.Empty, .TAXASTRET2 = String.Empty, .TAXACITY = String.Empty,
            .TAXASTATE = String.Empty, .TAXAZIP = String.Empty, .TAXACOUNTY = String.Empty, .TAXAPHONE = String.Empty, .TAXACONTCT = String.Empty, .TAXAMISC = String.Empty,
            .TAXAIDNO = 0, .TAXMILRATE = 0, .TAXMILDATE = DateTime.MinValue, .TAXMILEXMP = 0, .TAXSRCHCD = String.Empty
        }
    End Function
    ''' <summary>
    ''' Looks up every column by name on the current handle. It must run after the table opens and
    ''' before any field is read or written. The Catch blocks in this class only rethrow.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _taxaCity = _dbEngine.GetFieldPointer(_taxLocate, "TAXACITY")
            _taxaContct = _dbEngine.GetFieldPointer(_taxLocate, "TAXACONTCT")
            _taxaCounty = _dbEngine.GetFieldPointer(_taxLocate, "TAXACOUNTY")
            _taxaIdNo = _dbEngine.GetFieldPointer(_taxLocate, "TAXAIDNO")
            _taxaMisc = _dbEngine.GetFieldPointer(_taxLocate, "TAXAMISC")
            _taxaName = _dbEngine.GetFieldPointer(_taxLocate, "TAXANAME")
            _taxaPayabl = _dbEngine.GetFieldPointer(_taxLocate, "TAXAPAYABL")
            _taxaPhone = _dbEngine.GetFieldPointer(_taxLocate, "TAXAPHONE")
            _taxasrChst = _dbEngine.GetFieldPointer(_taxLocate, "TAXASRCHST")
            _taxaState = _dbEngine.GetFieldPointer(_taxLocate, "TAXASTATE")
            _taxaStret1 = _dbEngine.GetFieldPointer(_taxLocate, "TAXASTRET1")
            _taxaStret2 = _dbEngine.GetFieldPointer(_taxLocate, "TAXASTRET2")
            _taxaZip = _dbEngine.GetFieldPointer(_taxLocate, "TAXAZIP")
            _taxMilDate = _dbEngine.GetFieldPointer(_taxLocate, "TAXMILDATE")
            _taxMilExmp = _dbEngine.GetFieldPointer(_taxLocate, "TAXMILEXMP")
            _taxMilRate = _dbEngine.GetFieldPointer(_taxLocate, "TAXMILRATE")
            _taxSrchcd = _dbEngine.GetFieldPointer(_taxLocate, "TAXSRCHCD")
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Copies the entity into the current record. The caller must already have started an add or
    ''' locked a found record. TAXAMISC is written as a memo field.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As TaxLocate)
        Try
            With entItem
                _dbEngine.SetFieldValue(_taxaCity, .TAXACITY)
                _dbEngine.SetFieldValue(_taxaContct, .TAXACONTCT)
                _dbEngine.SetFieldValue(_taxaCounty, .TAXACOUNTY)
                _dbEngine.SetFieldValue(_taxaIdNo, .TAXAIDNO)
                _dbEngine.SetFieldValue(_taxaMisc, .TAXAMISC, FieldType.Memo)
                _dbEngine.SetFieldValue(_taxaName, .TAXANAME)
                _dbEngine.SetFieldValue(_taxaPayabl, .TAXAPAYABL)
                _dbEngine.SetFieldValue(_taxaPhone, .TAXAPHONE)
                _dbEngine.SetFieldValue(_taxasrChst, .TAXASRCHST)
                _dbEngine.SetFieldValue(_taxaState, .TAXASTATE)
                _dbEngine.SetFieldValue(_taxaStret1, .TAXASTRET1)
                _dbEngine.SetFieldValue(_taxaStret2, .TAXASTRET2)
                _dbEngine.SetFieldValue(_taxaZip, .TAXAZIP)
                ' A missing or MinValue date is skipped rather than written, so an add leaves the
                ' date column as the engine starts it and an update keeps the stored date.
                If .TAXMILDATE.HasValue AndAlso .TAXMILDATE <> DateTime.MinValue Then _dbEngine.SetFieldValue(_taxMilDate, .TAXMILDATE, FieldType.Dates)
                _dbEngine.SetFieldValue(_taxMilExmp, .TAXMILEXMP)
                _dbEngine.SetFieldValue(_taxMilRate, .TAXMILRATE)
                _dbEngine.SetFieldValue(_taxSrchcd, .TAXSRCHCD)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Function Get_Field_Values() As TaxLocate
        Dim rtnVal As TaxLocate = Initialize_Field_Values()
        Try
            With rtnVal
                .TAXANAME = _dbEngine.GetFieldValue_String(_taxaName)
                .TAXASRCHST = _dbEngine.GetFieldValue_String(_taxasrChst)
                .TAXAPAYABL = _dbEngine.GetFieldValue_String(_taxaPayabl)
                .TAXASTRET1 = _dbEngine.GetFieldValue_String(_taxaStret1)
                .TAXASTRET2 = _dbEngine.GetFieldValue_String(_taxaStret2)
                .TAXACITY = _dbEngine.GetFieldValue_String(_taxaCity)
                .TAXASTATE = _dbEngine.GetFieldValue_String(_taxaState)
                .TAXAZIP = _dbEngine.GetFieldValue_String(_taxaZip)
                .TAXACOUNTY = _dbEngine.GetFieldValue_String(_taxaCounty)
                .TAXAPHONE = _dbEngine.GetFieldValue_String(_taxaPhone)
                .TAXACONTCT = _dbEngine.GetFieldValue_String(_taxaContct)
                .TAXAMISC = _dbEngine.GetFieldValue_Memo(_taxaMisc)
                ' Numeric columns are read as text and converted with CInt and CDec. These throw
                ' on text that is not a number, and the exception reaches the caller through the
                ' rethrow.
                .TAXAIDNO = CInt(_dbEngine.GetFieldValue_String(_taxaIdNo))
                .TAXMILRATE = CDec(_dbEngine.GetFieldValue_String(_taxMilRate))
                ' The date is parsed leniently: blank or unparseable text leaves TAXMILDATE at
                ' DateTime.MinValue from Initialize_Field_Values.
                Dim value = _dbEngine.GetFieldValue_Date(_taxMilDate)
                Dim tempDate As DateTime
                If Not String.IsNullOrEmpty(value.Trim()) AndAlso DateTime.TryParse(value, tempDate) Then .TAXMILDATE = tempDate
                .TAXMILEXMP = CDec(_dbEngine.GetFieldValue_String(_taxMilExmp))
                .TAXSRCHCD = _dbEngine.GetFieldValue_String(_taxSrchcd)
            End With
        Catch ex As Exception
            Throw
        End Try
        Return rtnVal
    End Function
    ''' <summary>
    ''' Reads two columns of the current record as raw strings into the caller's variables; the
    ''' dictionary lookup uses it for the ID and search-string columns.
    ''' </summary>
    Private Sub Get_Field_Values(ByVal KeyFieldPointer As Int32, ByVal ValuefieldPointer As Int32, ByRef key As String, ByRef value As String)
        Try
            key = _dbEngine.GetFieldValue_String(KeyFieldPointer)
            value = _dbEngine.GetFieldValue_String(ValuefieldPointer)
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Walks the whole table in TAXANAME tag order, starting at the top record and skipping one
    ''' record at a time. It stops at the first return code other than Success.
    ''' </summary>
    Private Function Get_Field_Values_All() As List(Of TaxLocate)
        Dim rtnVal As List(Of TaxLocate) = New List(Of TaxLocate)
        Try
            _dbEngine.SelectTag(_taxLocate, "TAXANAME")
            _retCode = _dbEngine.TopDatabase(_taxLocate)
            Do While _retCode = DbRoutines.RetCode.Success
                Dim item = Get_Field_Values()
                If item IsNot Nothing Then rtnVal.Add(item)
                _retCode = _dbEngine.SkipDatabase(_taxLocate, 1)
            Loop
        Catch ex As Exception
            Throw
        End Try
        Return rtnVal
    End Function
#End Region

#Region "Get"

    Public Function GetRecord() As List(Of TaxLocate)
        Dim rtnItem As New List(Of TaxLocate)
        Try
            If OpenDatabase() Then
                rtnItem = Get_Field_Values_All()
            End If
        Catch ex As Exception
            Throw
        Finally
            If _taxLocate <> 0 Then CloseDatabase()
        End Try
        Return rtnItem
    End Function
    ''' <summary>
    ''' Collects every record matching the padded name key. FindDatabase positions on the first
    ''' match, and FindDatabaseNext advances while the same key still matches.
    ''' </summary>
    Public Function GetRecord(ByVal TAXANAME As String) As List(Of TaxLocate)
        Dim rtnItems As New List(Of TaxLocate)
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_taxLocate, "TAXANAME")
                Dim key As String = _dbEngine.PadSearch(_taxaName, TAXANAME)
                _retCode = _dbEngine.FindDatabase(_taxLocate, key)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim item = Get_Field_Values()
                    If item IsNot Nothing Then rtnItems.Add(item)
                    _retCode = _dbEngine.FindDatabaseNext(_taxLocate, key)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _taxLocate <> 0 Then CloseDatabase()
        End Try
        Return rtnItems
    End Function

    ''' <summary>
    ''' Returns the record with this ID. When none is found or the table won't open, the result is a
    ''' fresh TaxLocate without the defaults from Initialize_Field_Values.
    ''' </summary>
    Public Function GetRecord(ByVal TAXAIDNO As Int32) As TaxLocate
        Dim rtnVal As New TaxLocate
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_taxLocate, "TAXAIDNO")
                Dim key As String = _dbEngine.PadSearch(_taxaIdNo, TAXAIDNO)
                _retCode = _dbEngine.FindDatabase(_taxLocate, key)
                If _retCode = DbRoutines.RetCode.Success Then rtnVal = Get_Field_Values()
            End If
        Catch ex As Exception
            Throw
        Finally
            If _taxLocate <> 0 Then CloseDatabase()
        End Try
        Return rtnVal
    End Function

    ''' <summary>
    ''' Builds a map from TAXAIDNO text to TAXASRCHST for records found by the padded name under the
    ''' TAXASEARCH tag. The dictionary flag only selects this overload. Dictionary.Add throws
    ''' ArgumentException if two matches yield the same ID text.
    ''' </summary>
    Public Function GetRecord(ByVal TAXANAME As String, ByVal dictionary As Boolean) As Dictionary(Of String, String)
        Dim rtnVal As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Try
            If OpenDatabase() Then
                Dim key As String = String.Empty
                Dim value As String = String.Empty
                _dbEngine.SelectTag(_taxLocate, "TAXASEARCH")
                Dim name As String = _dbEngine.PadSearch(_taxaName, TAXANAME)
                _retCode = _dbEngine.FindDatabase(_taxLocate, name)
                Do While _retCode = DbRoutines.RetCode.Success
                    Get_Field_Values(_taxaIdNo, _taxasrChst, key, value)
                    rtnVal.Add(key, value)
                    _retCode = _dbEngine.FindDatabaseNext(_taxLocate, name)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _taxLocate <> 0 Then CloseDatabase()
        End Try
        Return rtnVal
    End Function

#End Region

#Region "Add"

    Public Function AddRecord(ByVal entItem As TaxLocate) As Boolean
        Dim success As Boolean = False
        Try
            If OpenDatabase() Then
                ' The new ID is the last value under the TAXAIDNO tag plus one: a last value of
                ' "41" gives 42. Val returns 0 for text with no leading digits, which gives 1. The
                ' ID is set on entItem before Set_Field_Values, so it is the value stored.
                entItem.TAXAIDNO = CType(Val(_dbEngine.GetLastTagValue(_taxLocate, "TAXAIDNO")) + 1, Int32)
                _retCode = _dbEngine.AddRecordStart(_taxLocate)
                ' If AddRecordStart fails, nothing is written and False is returned. Otherwise the
                ' add counts only when AddRecordFinish also succeeds.
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(_taxLocate)
                    success = (_retCode = DbRoutines.RetCode.Success)
                End If
            End If
        Catch ex As Exception
            success = False
            Throw
        Finally
            If _taxLocate <> 0 Then CloseDatabase()
        End Try
        Return success
    End Function

#End Region

#Region "Delete"

    ''' <summary>
    ''' Deletes every record with this ID. Because success starts as True, an ID with no match, or a
    ''' table that cannot be opened, returns True; only a delete that fails returns False.
    ''' </summary>
    Public Function DeleteRecord(ByVal TaxAidNo As Int32) As Boolean
        Dim success As Boolean = True
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_taxLocate, "TAXAIDNO")
                Dim key As String = _dbEngine.PadSearch(_taxaIdNo, TaxAidNo)
                _retCode = _dbEngine.FindDatabase(_taxLocate, key)
                Do While _retCode = DbRoutines.RetCode.Success
                    success = _dbEngine.DeleteRecord(_taxLocate)
                    If Not success Then Exit Do
                    ' The search restarts from the key after each delete, so the loop ends
                    ' when no matching record is left or a delete fails.
                    _retCode = _dbEngine.FindDatabase(_taxLocate, key)
                Loop
            End If
        Catch ex As Exception
            success = False
            Throw
        Finally
            If _taxLocate <> 0 Then CloseDatabase()
        End Try
        Return success
    End Function

#End Region

#Region "Update"

    ''' <summary>
    ''' Finds the record by the entity's ID, locks it, writes all fields and then unlocks it. The
    ''' result is True only when the unlock succeeds. A missing ID or a refused lock returns False
    ''' without writing anything.
    ''' </summary>
    Public Function UpdateRecord(ByVal entitem As TaxLocate) As Boolean
        Dim success As Boolean = False
        Try
            If OpenDatabase() Then
                _dbEngine.SelectTag(_taxLocate, "TAXAIDNO")
                Dim key As String = _dbEngine.PadSearch(_taxaIdNo, Convert.ToInt32(entitem.TAXAIDNO))
                _retCode = _dbEngine.FindDatabase(_taxLocate, key)
                If _retCode = DbRoutines.RetCode.Success Then
                    If _dbEngine.LockTheRecord(_taxLocate) Then
                        Set_Field_Values(entitem)
                        _retCode = _dbEngine.UnlockTheRecord(_taxLocate)
                        If _retCode = DbRoutines.RetCode.Success Then success = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _taxLocate <> 0 Then CloseDatabase()
        End Try
        Return success
    End Function

#End Region

#Region "Open/Close Database.."
    ''' <summary>
    ''' The file name is appended directly to _dataPath, so the path must end with a separator:
    ''' "data\" gives "data\TAXLOCATE.DBF". Field pointers are resolved again on every open because
    ''' GetFieldPointer is given the handle just opened.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _taxLocate = _dbEngine.OpenDatabase(_dataPath + "TAXLOCATE.DBF")
        If _taxLocate = 0 Then
            Return False
        End If
        Set_Field_Pointers()
        Return True
    End Function
    ''' <summary>
    ''' Resets the handle to 0 so the Finally checks in the public methods see the table as closed.
    ''' </summary>
    Private Sub CloseDatabase()
        If _taxLocate <> 0 Then
            _dbEngine.CloseDatabase(_taxLocate)
        End If
        _taxLocate = 0
    End Sub
#End Region

End Class
