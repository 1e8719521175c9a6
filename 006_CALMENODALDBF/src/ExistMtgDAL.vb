' Reads, writes and deletes records of the EXISTMTG.DBF table in the data folder through a
' DbRoutines engine, mapping each record to and from an EXISTMTG entity. Every public method opens
' the table, selects an index tag, searches with a key and closes the table in a Finally block.
' Opening the table also resolves each column name to a field pointer held in the instance fields.
' Reads copy the record the engine is positioned on through Get_Field_Values. Writes either lock
' and overwrite a found record or start, fill and finish a new one through Set_Field_Values.
' Because the pointers belong to the open handle, the field helpers only work between OpenDatabase
' and CloseDatabase.
Imports CALMENO.DAL.EDMX

Public Class ExistMtgDAL

#Region "Private Variables"

    ''' <summary>
    ''' Engine passed in by the caller; every table operation in this class goes through it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from the engine's OpenDatabase; 0 means not open, and the Finally blocks test
    ''' it before closing.
    ''' </summary>
    Private _existMtg As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last return code from engine search and add calls; loops and branches compare it with
    ''' DbRoutines.RetCode.Success.
    ''' </summary>
    Private _retCode As Int16 = 0
    ''' <summary>
    ''' Column pointers filled by Set_Field_Pointers on each open and passed to the engine's get and
    ''' set calls; they refer to the handle that was open when they were set.
    ''' </summary>
    Private _emtgFileNo As Integer = 0
    Private _emtgCritN As Integer = 0
    Private _emtgIdent As Integer = 0
    Private _emtgPropId As Integer = 0
    Private _mtgAcctNo As Integer = 0
    Private _mtgAmount As Integer = 0
    Private _mtgAssign As Integer = 0
    Private _mtgBookNo As Integer = 0
    Private _mtgDate As Integer = 0
    Private _mtgeCity As Integer = 0
    Private _mtgeName As Integer = 0
    Private _mtgeState As Integer = 0
    Private _mtgeStreet As Integer = 0
    Private _mtgeZip As Integer = 0
    Private _mtgOpenEnd As Integer = 0
    Private _mtgOther As Integer = 0
    Private _mtgPageNo As Integer = 0
    Private _mtgrCity As Integer = 0
    Private _mtgRecDate As Integer = 0
    Private _mtgrName As Integer = 0
    Private _mtgrState As Integer = 0
    Private _mtgrStreet As Integer = 0
    Private _mtgrZip As Integer = 0
    Private _mtgSat As Integer = 0

#End Region

#Region "Object Construction"

    ''' <summary>
    ''' Only stores its arguments and does not open the table. dataPath is joined directly to
    ''' "EXISTMTG.DBF", so it must already end with a path separator.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)

        Me._dataPath = dataPath
        Me._dbEngine = dbEngine
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Gives a read a known starting state: -1 for integer keys, empty strings, 0 amount and a
    ''' False flag. The two dates are not set here, so they stay unset when their columns come back
    ''' empty.
    ''' </summary>
    Private Function Initialize_Field_Values() As EXISTMTG

        Return New EXISTMTG() With {
            .EMTGCRITN = -1,
            .EMTGIDENT = -1,
            .EMTGPROPID = -1,
            .MTGACCTNO = String.Empty,
            .MTGAMOUNT = 0,
            .MTGASSIGN = String.Empty,
            .MTGBOOKNO = String.Empty,
            .MTGECITY = String.Empty,
            .MTGENAME = String.Empty,
            .MTGESTATE = String.Empty,
            .MTGESTREET = String.Empty,
            .MTGEZIP = String.Empty,
            .MTGOPENEND = False,
            .MTGOTHER = String.Empty,
            .MTGPAGENO = String.Empty,
            .MTGRCITY = String.Empty,
            .MTGRNAME = String.Empty,
            .MTGRSTATE = String.Empty,
            .MTGRSTREET = String.Empty,
            .MTGRZIP = String.Empty,
            .MTGSAT = String.Empty
            }
    End Function

    ''' <summary>
    ''' Runs on every open because pointers are tied to the current handle. A column name the table
    ''' lacks raises out of here and through OpenDatabase. EMTGFILENO is resolved for writing and
    ''' for building search keys, but it is never read into the entity.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            Me._emtgFileNo = Me._dbEngine.GetFieldPointer(Me._existMtg, "EMTGFILENO")
            Me._emtgCritN = Me._dbEngine.GetFieldPointer(Me._existMtg, "EMTGCRITN")
            Me._emtgIdent = Me._dbEngine.GetFieldPointer(Me._existMtg, "EMTGIDENT")
            Me._emtgPropId = Me._dbEngine.GetFieldPointer(Me._existMtg, "EMTGPROPID")
            Me._mtgAcctNo = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGACCTNO")
            Me._mtgAmount = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGAMOUNT")
            Me._mtgAssign = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGASSIGN")
            Me._mtgBookNo = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGBOOKNO")
            Me._mtgDate = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGDATE")
            Me._mtgeCity = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGECITY")
            Me._mtgeName = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGENAME")
            Me._mtgeState = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGESTATE")
            Me._mtgeStreet = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGESTREET")
            Me._mtgeZip = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGEZIP")
            Me._mtgOpenEnd = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGOPENEND")
            Me._mtgOther = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGOTHER")
            Me._mtgPageNo = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGPAGENO")
            Me._mtgrCity = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGRCITY")
            Me._mtgrName = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGRNAME")
            Me._mtgRecDate = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGRECDATE")
            Me._mtgrState = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGRSTATE")
            Me._mtgrStreet = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGRSTREET")
            Me._mtgrZip = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGRZIP")
            Me._mtgSat = Me._dbEngine.GetFieldPointer(Me._existMtg, "MTGSAT")
        Catch ex As Exception
            ' A bare Throw rethrows the original exception with its stack trace intact.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the record the engine is positioned on. On an error it shows a message box and
    ''' rethrows the error.
    ''' </summary>
    Private Function Get_Field_Values() As EXISTMTG
        ' Starting from the defaults means any column whose read is skipped, such as an empty
        ' date, still holds a defined value.
        Dim entItem As EXISTMTG = Me.Initialize_Field_Values()
        Dim tempDate As String
        Try
            With entItem
                .EMTGCRITN = Me._dbEngine.GetFieldValue_Integer(Me._emtgCritN)
                .EMTGIDENT = Me._dbEngine.GetFieldValue_Integer(Me._emtgIdent)
                .EMTGPROPID = Me._dbEngine.GetFieldValue_Integer(Me._emtgPropId)
                .MTGACCTNO = Me._dbEngine.GetFieldValue_String(Me._mtgAcctNo)
                ' Numeric amount comes back as a Double and goes into MTGAMOUNT, which
                ' Set_Field_Values later converts back from Decimal.
                .MTGAMOUNT = Me._dbEngine.GetFieldValue_Double(Me._mtgAmount)
                ' Name, assign and other columns are memo fields and use the memo getter; the rest
                ' of the text columns use the character getter.
                .MTGASSIGN = Me._dbEngine.GetFieldValue_Memo(Me._mtgAssign)
                .MTGBOOKNO = Me._dbEngine.GetFieldValue_String(Me._mtgBookNo)
                ' Dates arrive as strings. An empty string leaves the entity date unset; any other
                ' value is parsed with the invariant culture, which reads month first and so
                ' matches the MM/dd/yyyy form Set_Field_Values writes.
                tempDate = Me._dbEngine.GetFieldValue_Date(Me._mtgDate)
                If tempDate <> String.Empty Then : .MTGDATE = Date.Parse(tempDate, Globalization.CultureInfo.InvariantCulture) : End If
                .MTGECITY = Me._dbEngine.GetFieldValue_String(Me._mtgeCity)
                .MTGENAME = Me._dbEngine.GetFieldValue_Memo(Me._mtgeName)
                .MTGESTATE = Me._dbEngine.GetFieldValue_String(Me._mtgeState)
                .MTGESTREET = Me._dbEngine.GetFieldValue_String(Me._mtgeStreet)
                .MTGEZIP = Me._dbEngine.GetFieldValue_String(Me._mtgeZip)
                ' The flag is stored as a character. Only "T" or "t" becomes True; "F", an empty
                ' string or anything else becomes False.
                .MTGOPENEND = ConvertToBoolean(Me._dbEngine.GetFieldValue_String(Me._mtgOpenEnd))
                .MTGOTHER = Me._dbEngine.GetFieldValue_Memo(Me._mtgOther)
                .MTGPAGENO = Me._dbEngine.GetFieldValue_String(Me._mtgPageNo)
                .MTGRCITY = Me._dbEngine.GetFieldValue_String(Me._mtgrCity)
                tempDate = Me._dbEngine.GetFieldValue_Date(Me._mtgRecDate)
                If tempDate <> String.Empty Then : .MTGRECDATE = Date.Parse(tempDate, Globalization.CultureInfo.InvariantCulture) : End If
                .MTGRNAME = Me._dbEngine.GetFieldValue_Memo(Me._mtgrName)
                .MTGRSTATE = Me._dbEngine.GetFieldValue_String(Me._mtgrState)
                .MTGRSTREET = Me._dbEngine.GetFieldValue_String(Me._mtgrStreet)
                .MTGRZIP = Me._dbEngine.GetFieldValue_String(Me._mtgrZip)
                .MTGSAT = Me._dbEngine.GetFieldValue_String(Me._mtgSat)
            End With
        Catch ex As Exception
            ' Shows the inner exception when there is one, otherwise the exception itself, before
            ' the rethrow.
            MsgBox(If(ex.InnerException, ex).ToString)
            Throw
        End Try
        Return entItem
    End Function

    ''' <summary>
    ''' Writes entity values into the engine's current record. The caller must have the table open
    ''' and either a record locked or an add started, as UpdateRecord does. The file number is
    ''' trimmed and upper-cased so it matches the upper-cased keys that GetRecord and DeleteRecord
    ''' search with.
    ''' </summary>
    Public Sub Set_Field_Values(entItem As EXISTMTG, fileNo As String)
        Me._dbEngine.SetFieldValue(Me._emtgIdent, CType(entItem.EMTGIDENT, Integer))
        Me._dbEngine.SetFieldValue(Me._emtgFileNo, fileNo.Trim.ToUpper, FieldType.Character)
        Me._dbEngine.SetFieldValue(Me._emtgPropId, CType(entItem.EMTGPROPID, Integer))
        Me._dbEngine.SetFieldValue(Me._mtgeName, entItem.MTGENAME, FieldType.Memo)
        Me._dbEngine.SetFieldValue(Me._mtgeStreet, entItem.MTGESTREET, FieldType.Character)
        Me._dbEngine.SetFieldValue(Me._mtgeCity, entItem.MTGECITY, FieldType.Character)
        Me._dbEngine.SetFieldValue(Me._mtgeState, entItem.MTGESTATE, FieldType.Character)
        Me._dbEngine.SetFieldValue(Me._mtgeZip, entItem.MTGEZIP, FieldType.Character)
        Me._dbEngine.SetFieldValue(Me._mtgrName, entItem.MTGRNAME, FieldType.Memo)
        Me._dbEngine.SetFieldValue(Me._mtgrStreet, entItem.MTGRSTREET, FieldType.Character)
        Me._dbEngine.SetFieldValue(Me._mtgrCity, entItem.MTGRCITY, FieldType.Character)
        Me._dbEngine.SetFieldValue(Me._mtgrState, entItem.MTGRSTATE, FieldType.Character)
        Me._dbEngine.SetFieldValue(Me._mtgrZip, entItem.MTGRZIP, FieldType.Character)

        ' Nullable dates, amount, flag and criterion are skipped when Nothing, so an update leaves
        ' those stored columns unchanged. Dates are written in MM/dd/yyyy form.
        If entItem.MTGDATE IsNot Nothing Then Me._dbEngine.SetFieldValue(Me._mtgDate, CType(entItem.MTGDATE, Date).ToString("MM/dd/yyyy"), FieldType.Dates)
        If entItem.MTGRECDATE IsNot Nothing Then Me._dbEngine.SetFieldValue(Me._mtgRecDate, CType(entItem.MTGRECDATE, Date).ToString("MM/dd/yyyy"), FieldType.Dates)
        ' The Decimal amount is converted to Double for the numeric column, mirroring the Double
        ' read in Get_Field_Values.
        If entItem.MTGAMOUNT IsNot Nothing Then Me._dbEngine.SetFieldValue(Me._mtgAmount, Convert.ToDouble(CType(entItem.MTGAMOUNT, Decimal)))

        Me._dbEngine.SetFieldValue(Me._mtgBookNo, entItem.MTGBOOKNO, FieldType.Character)
        Me._dbEngine.SetFieldValue(Me._mtgPageNo, entItem.MTGPAGENO, FieldType.Character)
        Me._dbEngine.SetFieldValue(Me._mtgAcctNo, entItem.MTGACCTNO, FieldType.Character)
        ' Writes "T" or "F", the two forms ConvertToBoolean(String) reads back.
        If entItem.MTGOPENEND IsNot Nothing Then
            If entItem.MTGOPENEND = True Then
                Me._dbEngine.SetFieldValue(Me._mtgOpenEnd, "T", FieldType.Character)
            Else
                Me._dbEngine.SetFieldValue(Me._mtgOpenEnd, "F", FieldType.Character)
            End If
        End If
        Me._dbEngine.SetFieldValue(Me._mtgAssign, entItem.MTGASSIGN, FieldType.Memo)
        Me._dbEngine.SetFieldValue(Me._mtgOther, entItem.MTGOTHER, FieldType.Memo)
        Me._dbEngine.SetFieldValue(Me._mtgSat, entItem.MTGSAT, FieldType.Character)
        If entItem.EMTGCRITN IsNot Nothing Then
            Me._dbEngine.SetFieldValue(Me._emtgCritN, CType(entItem.EMTGCRITN, Integer))
        End If
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Returns every record matching the file number under the EMTGPROPDT tag, in the order
    ''' FindDatabaseNext returns them. The list is empty when nothing matches or the table cannot be
    ''' opened.
    ''' </summary>
    Public Function GetRecord(fileNo As String) As List(Of EXISTMTG)
        Dim entItems As New List(Of EXISTMTG)
        Dim entItem As EXISTMTG
        Dim searchKey As String

        Try
            If OpenDatabase() Then
                ' Upper-cased because Set_Field_Values stores the file number upper-cased.
                fileNo = fileNo.ToUpper
                Me._dbEngine.SelectTag(Me._existMtg, "EMTGPROPDT")
                ' PadSearch builds the key for the file-number field. The same key goes to
                ' FindDatabaseNext, so the loop runs only while that call returns Success.
                searchKey = Me._dbEngine.PadSearch(Me._emtgFileNo, fileNo)
                Me._retCode = Me._dbEngine.FindDatabase(Me._existMtg, searchKey)
                While Me._retCode = DbRoutines.RetCode.Success
                    entItem = Get_Field_Values()
                    If entItem IsNot Nothing Then : entItems.Add(entItem) : End If
                    Me._retCode = Me._dbEngine.FindDatabaseNext(Me._existMtg, searchKey)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Closes on success and on error; the handle check skips closing when the open failed.
            If Me._existMtg <> 0 Then : Me.CloseDatabase() : End If
        End Try
        Return entItems
    End Function

    ''' <summary>
    ''' Same as the file-number lookup, but the padded property id is appended after the file key,
    ''' so only that property's records match.
    ''' </summary>
    Public Function GetRecord(fileNo As String, propertyId As Integer) As List(Of EXISTMTG)
        Dim entItems As New List(Of EXISTMTG)
        Dim entItem As EXISTMTG
        Dim searchKey As String

        Try
            If OpenDatabase() Then
                fileNo = fileNo.ToUpper()
                Me._dbEngine.SelectTag(Me._existMtg, "EMTGPROPDT")
                searchKey = Me._dbEngine.PadSearch(Me._emtgFileNo, fileNo) &
                             Me._dbEngine.PadSearch(Me._emtgPropId, propertyId)

                Me._retCode = Me._dbEngine.FindDatabase(Me._existMtg, searchKey)
                While Me._retCode = DbRoutines.RetCode.Success
                    entItem = Get_Field_Values()
                    If entItem IsNot Nothing Then : entItems.Add(entItem) : End If
                    Me._retCode = Me._dbEngine.FindDatabaseNext(Me._existMtg, searchKey)
                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If Me._existMtg <> 0 Then : Me.CloseDatabase() : End If
        End Try
        Return entItems
    End Function

    ''' <summary>
    ''' Looks up one record by identifier through the EMTGIDENT tag. It returns Nothing when the
    ''' record is not found or the table cannot be opened.
    ''' </summary>
    Public Function GetRecord(id As Integer) As EXISTMTG
        Dim entItem As EXISTMTG = Nothing
        Try
            If OpenDatabase() Then
                Me._dbEngine.SelectTag(Me._existMtg, "EMTGIDENT")
                Me._retCode = Me._dbEngine.FindDatabase(Me._existMtg, id)
                If Me._retCode = DbRoutines.RetCode.Success Then
                    entItem = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If Me._existMtg <> 0 Then : Me.CloseDatabase() : End If
        End Try
        Return entItem
    End Function

    ''' <summary>
    ''' Deletes every record for the file number. Any exception is swallowed, so the caller gets no
    ''' signal of failure or of how many records were removed.
    ''' </summary>
    Public Sub DeleteRecord(fileNo As String)
        Dim searchKey As String

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                Me._dbEngine.SelectTag(Me._existMtg, "FILEPROPDT")
                searchKey = Me._dbEngine.PadSearch(Me._emtgFileNo, fileNo)

                Me._retCode = Me._dbEngine.FindDatabase(Me._existMtg, searchKey)
                While Me._retCode = DbRoutines.RetCode.Success
                    If Not Me._dbEngine.DeleteRecord(Me._existMtg) Then Exit While
                    ' Searches again from the start after each delete instead of moving to the
                    ' next record. The loop ends when no matching record is found or a delete fails.
                    Me._retCode = Me._dbEngine.FindDatabase(Me._existMtg, searchKey)
                End While
            End If
        Catch ex As Exception
            ' ignore if record doesn't exist.
        Finally
            If Me._existMtg <> 0 Then : Me.CloseDatabase() : End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the identifiers of the records it removed. An empty list means nothing matched or
    ''' the table could not be opened.
    ''' </summary>
    Public Function DeleteRecord(fileNo As String, propId As Integer) As List(Of Integer)
        Dim recordsDeleted As New List(Of Integer)
        Dim entItem As EXISTMTG
        Dim searchKey As String
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() Then
                Me._dbEngine.SelectTag(Me._existMtg, "FILEPROPDT")
                searchKey = Me._dbEngine.PadSearch(Me._emtgFileNo, fileNo) &
                            Me._dbEngine.PadSearch(Me._emtgPropId, propId)

                Me._retCode = Me._dbEngine.FindDatabase(Me._existMtg, searchKey)
                While Me._retCode = DbRoutines.RetCode.Success
                    ' The record is read before it is deleted so its identifier can still be
                    ' collected.
                    entItem = Me.Get_Field_Values()
                    If Me._dbEngine.DeleteRecord(Me._existMtg) Then
                        recordsDeleted.Add(CType(entItem.EMTGIDENT, Integer))
                    Else
                        Exit While
                    End If
                    ' As in the single-key delete, the search restarts from the key rather than
                    ' moving to the next record.
                    Me._retCode = Me._dbEngine.FindDatabase(Me._existMtg, searchKey)
                End While
            End If
        Catch ex As Exception
            ' Any error is replaced by a new exception naming the file and property. The original
            ' exception is not attached as its inner exception.
            Throw New Exception("Error deleting ExistingMortgage Record for File -" & fileNo & ", Property Identifier-" & propId)
        Finally
            If Me._existMtg <> 0 Then : Me.CloseDatabase() : End If
        End Try
        Return recordsDeleted
    End Function

    ''' <summary>
    ''' Deletes the single record with this identifier. The engine's result is ignored and
    ''' exceptions are swallowed.
    ''' </summary>
    Public Sub DeleteRecord(id As Integer)
        Try
            If OpenDatabase() Then
                Me._dbEngine.SelectTag(Me._existMtg, "EMTGIDENT")
                Me._retCode = Me._dbEngine.FindDatabase(Me._existMtg, id)
                If Me._retCode = DbRoutines.RetCode.Success Then
                    Me._dbEngine.DeleteRecord(Me._existMtg)
                End If
            End If
        Catch ex As Exception
            ' ignore if record doesn't exist.
        Finally
            If Me._existMtg <> 0 Then : Me.CloseDatabase() : End If
        End Try
    End Sub

    ''' <summary>
    ''' Inserts or updates each entity. An identifier of 0 or less is replaced by the last EMTGIDENT
    ''' tag value plus one, so a last value of 41 gives 42. That identifier is written back into the
    ''' entity so the caller sees it. The method always returns True; errors surface only as
    ''' exceptions.
    ''' </summary>
    Public Function UpdateRecord(entItems As List(Of EXISTMTG), fileNo As String) As Boolean
        Dim id As Integer
        Try
            If OpenDatabase() Then
                Me._dbEngine.SelectTag(Me._existMtg, "EMTGIDENT")
                fileNo = fileNo.ToUpper()
                For Each entItem In entItems
                    If entItem.EMTGIDENT <= 0 Then
                        ' Val turns the tag string into a number and gives 0 for an empty string,
                        ' so the first record in an empty table gets identifier 1.
                        id = Val(Me._dbEngine.GetLastTagValue(Me._existMtg, "EMTGIDENT")) + 1
                        entItem.EMTGIDENT = id
                    End If

                    ' For a newly assigned identifier this search normally fails, and control
                    ' falls through to the add branch.
                    Me._retCode = Me._dbEngine.FindDatabase(Me._existMtg, CType(entItem.EMTGIDENT, Integer))
                    If Me._retCode = DbRoutines.RetCode.Success Then
                        ' If the lock fails, this entity is skipped without raising an error, and
                        ' the loop goes on.
                        If Me._dbEngine.LockTheRecord(Me._existMtg) Then
                            Me.Set_Field_Values(entItem, fileNo)
                            Me._retCode = Me._dbEngine.UnlockTheRecord(Me._existMtg)
                        End If
                    Else
                        ' AddRecordStart and AddRecordFinish bracket Set_Field_Values; the fields
                        ' are filled only when the start succeeds.
                        Me._retCode = Me._dbEngine.AddRecordStart(Me._existMtg)
                        If Me._retCode = DbRoutines.RetCode.Success Then
                            Me.Set_Field_Values(entItem, fileNo)
                            Me._retCode = Me._dbEngine.AddRecordFinish(Me._existMtg)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If Me._existMtg <> 0 Then : Me.CloseDatabase() : End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Single-entity form of the list update, with the same identifier assignment, lock-or-add
    ''' choice and always-True result.
    ''' </summary>
    Public Function UpdateRecord(entItem As EXISTMTG, fileNo As String) As Boolean
        Dim id As Integer
        Try
            If OpenDatabase() Then
                Me._dbEngine.SelectTag(Me._existMtg, "EMTGIDENT")
                fileNo = fileNo.ToUpper()
                If entItem.EMTGIDENT <= 0 Then
                    id = Val(Me._dbEngine.GetLastTagValue(Me._existMtg, "EMTGIDENT")) + 1
                    entItem.EMTGIDENT = id
                End If
                Me._retCode = Me._dbEngine.FindDatabase(Me._existMtg, CType(entItem.EMTGIDENT, Integer))
                If Me._retCode = DbRoutines.RetCode.Success Then
                    If Me._dbEngine.LockTheRecord(Me._existMtg) Then
                        Me.Set_Field_Values(entItem, fileNo)
                        Me._retCode = Me._dbEngine.UnlockTheRecord(Me._existMtg)
                    End If
                Else
                    Me._retCode = Me._dbEngine.AddRecordStart(Me._existMtg)
                    If Me._retCode = DbRoutines.RetCode.Success Then
                        Me.Set_Field_Values(entItem, fileNo)
                        Me._retCode = Me._dbEngine.AddRecordFinish(Me._existMtg)
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If Me._existMtg <> 0 Then : Me.CloseDatabase() : End If
        End Try
        Return True
    End Function

#End Region

#Region "Database Methods"

    ''' <summary>
    ''' Opens the table fresh on each call and returns False when the engine gives handle 0. Field
    ''' pointers are set only after a successful open, so they match the new handle.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        'open extant db
        Me._existMtg = Me._dbEngine.OpenDatabase(Me._dataPath & "EXISTMTG.DBF")
        If Me._existMtg = 0 Then : Return False : End If

        Me.Set_Field_Pointers()
        Return True

    End Function

    ''' <summary>
    ''' Resetting the handle to 0 makes the public methods' Finally checks and the next open see the
    ''' table as closed.
    ''' </summary>
    Private Sub CloseDatabase()
        If Me._existMtg <> 0 Then : Me._dbEngine.CloseDatabase(Me._existMtg) : End If
        Me._existMtg = 0
    End Sub

#End Region

#Region "Helper Methods"

    ''' <summary>
    ''' Case-insensitive test for "T"; any other string maps to False.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper = "T" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Any nonzero value maps to True and only 0 maps to False.
    ''' </summary>
    Private Function ConvertToBoolean(value As Integer) As Boolean
        If value = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region

End Class
