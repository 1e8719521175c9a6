' Reads and writes the records of one dBase-style table, BSINFO.DBF, through a shared DbRoutines
' engine, and maps each record to and from a BSINFO object. Every public method opens the table,
' refreshes the column pointers, works through the index tag "BSFILFLGOR", and closes the table in
' its Finally block. Records are found with a key built from the file number, then the flag, then
' the order, so a shorter key reaches a wider set of records. Get_Field_Values and
' Set_Field_Values carry the data across, and the open handle and column pointers live in fields
' shared by every method.
Imports CALMENO.DAL.EDMX
Imports System.Windows.Forms

Public Class BsInfoDAL

#Region "Fields"
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Handle of the open table, where zero means closed or failed to open. Every public method
    ''' opens and closes it, so calls on one instance must not overlap.
    ''' </summary>
    Private _bsInfo As Integer = 0
    ''' <summary>
    ''' Prefix put directly in front of the table file name, so it needs its own trailing separator.
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last status code from the engine, compared with DbRoutines.RetCode.Success after each engine
    ''' call.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Column pointers, filled by Set_Field_Pointers each time the table opens and used by every
    ''' read and write of a column.
    ''' </summary>
    Private _bsFileNo As Integer = 0
    Private _bsFlag As Integer = 0
    Private _bsOrder As Integer = 0
    Private _bsType As Integer = 0
    Private _bsPrefix As Integer = 0
    Private _bsName As Integer = 0
    Private _bsAttach As Integer = 0
    Private _bsSsnTaxId As Integer = 0
    Private _bsVeteran As Integer = 0
    Private _bsJoining As Integer = 0
    Private _bsStreet As Integer = 0
    Private _bsCity As Integer = 0
    Private _bsState As Integer = 0
    Private _bsZip As Integer = 0
    Private _bsLastName As Integer = 0
    Private _bsSoundex As Integer = 0
    Private _informant As Integer = 0
    Private _infAccCode As Integer = 0
    Private _infPasswrd As Integer = 0
    Private _infNotice As Integer = 0
    Private _bsFirst As Integer = 0
    Private _bsMiddle As Integer = 0
    Private _bsSuffix As Integer = 0
    Private _bsEmail1 As Integer = 0
    Private _bsEmail2 As Integer = 0
    Private _bsEmail3 As Integer = 0
    Private _bsPhone1 As Integer = 0
    Private _bsPhone2 As Integer = 0
    Private _bsPhone3 As Integer = 0
    Private _bsPhone1Ex As Integer = 0
    Private _bsPhone2Ex As Integer = 0
    Private _bsPhone3Ex As Integer = 0
    Private _bsPhone1Ty As Integer = 0
    Private _bsPhone2Ty As Integer = 0
    Private _bsPhone3Ty As Integer = 0
    Private _bsForeign As Integer = 0
    Private _bsSignHud As Integer = 0
    Private _bsGuid As Integer = 0
#End Region

#Region "Construstors"
    ''' <summary>
    ''' Keeps only the path and the engine. Nothing is opened until a public method runs.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Looks up each column by name against the current handle, so it must run after the table
    ''' opens. OpenDatabase calls it on every open because the handle can differ from one open to
    ''' the next.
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
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads every mapped column of the record the engine is currently positioned on. It must only
    ''' be called after a successful FindDatabase or FindDatabaseNext.
    ''' </summary>
    Private Function Get_Field_Values() As BSINFO
        ' Starting from the defaults means fields with no column in this table (BSNOTES,
        ' BSPRONOUN, BSNAMESJOINED, PROCESS1099) come back as empty strings instead of
        ' Nothing. If a read fails part way, the error is shown and rethrown.
        Dim item As BSINFO = Initialize_Field_Values()
        Try
            With item
                .BSATTACH = _dbEngine.GetFieldValue_String(_bsAttach)
                .BSCITY = _dbEngine.GetFieldValue_String(_bsCity)
                .BSEMAIL1 = _dbEngine.GetFieldValue_String(_bsEmail1)
                .BSEMAIL2 = _dbEngine.GetFieldValue_String(_bsEmail2)
                .BSEMAIL3 = _dbEngine.GetFieldValue_String(_bsEmail3)
                .BSFIRST = _dbEngine.GetFieldValue_String(_bsFirst)
                .BSFLAG = _dbEngine.GetFieldValue_String(_bsFlag)
                ' The integer read from the table is widened to Decimal to fit the BSFOREIGN
                ' property.
                .BSFOREIGN = CType(_dbEngine.GetFieldValue_Integer(_bsForeign), Decimal)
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
                ' Read with the memo accessor to match the FieldType.Memo write in
                ' Set_Field_Values.
                .BSSIGNHUD = _dbEngine.GetFieldValue_Memo(_bsSignHud)
                .BSSOUNDEX = _dbEngine.GetFieldValue_String(_bsSoundex)
                .BSSSNTAXID = _dbEngine.GetFieldValue_String(_bsSsnTaxId)
                .BSSTATE = _dbEngine.GetFieldValue_String(_bsState)
                .BSSTREET = _dbEngine.GetFieldValue_String(_bsStreet)
                .BSSUFFIX = _dbEngine.GetFieldValue_String(_bsSuffix)
                .BSTYPE = _dbEngine.GetFieldValue_String(_bsType)
                ' The stored letter is turned into a Boolean. Only "T" or "t" gives True, and any
                ' other text, including blank, gives False.
                .BSVETERAN = ConvertToBoolean(_dbEngine.GetFieldValue_String(_bsVeteran))
                .BSZIP = _dbEngine.GetFieldValue_String(_bsZip)
                .INFACCCODE = _dbEngine.GetFieldValue_String(_infAccCode)
                .INFNOTICE = _dbEngine.GetFieldValue_Integer(_infNotice)
                .INFORMANT = ConvertToBoolean(_dbEngine.GetFieldValue_String(_informant))
                .INFPASSWRD = _dbEngine.GetFieldValue_String(_infPasswrd)
            End With
        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString)
            Throw
        End Try
        Return item
    End Function

    ''' <summary>
    ''' Writes every mapped column of the record the engine is positioned on, either a new record
    ''' between AddRecordStart and AddRecordFinish or a found record between LockTheRecord and
    ''' UnlockTheRecord. Properties read with .Value, and string properties run through ToUpper,
    ''' must not be Nothing.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As BSINFO, ByVal fileNo As String)
        Try
            With entItem
                fileNo = fileNo.ToUpper
                ' With an empty file number, BSFILENO is not written. An update then keeps the
                ' file number already in the record.
                If fileNo <> String.Empty Then _dbEngine.SetFieldValue(_bsFileNo, fileNo)
                _dbEngine.SetFieldValue(_bsAttach, .BSATTACH)
                _dbEngine.SetFieldValue(_bsCity, .BSCITY)
                _dbEngine.SetFieldValue(_bsEmail1, .BSEMAIL1)
                _dbEngine.SetFieldValue(_bsEmail2, .BSEMAIL2)
                _dbEngine.SetFieldValue(_bsEmail3, .BSEMAIL3)
                _dbEngine.SetFieldValue(_bsFirst, .BSFIRST)
                _dbEngine.SetFieldValue(_bsFlag, .BSFLAG)
                ' Convert.ToInt32 rounds a Decimal to the nearest whole number, sending a half to
                ' the even side, so 2.5 is stored as 2 and 3.5 as 4.
                If .BSFOREIGN IsNot Nothing Then _dbEngine.SetFieldValue(_bsForeign, Convert.ToInt32(.BSFOREIGN))

                ' The new GUID is also written back into the caller's object, so after an add the
                ' caller can read the GUID that was stored.
                If .BSGUID = String.Empty Then .BSGUID = Guid.NewGuid.ToString 'Create and set the GUID here
                _dbEngine.SetFieldValue(_bsGuid, .BSGUID)

                _dbEngine.SetFieldValue(_bsJoining, .BSJOINING)
                _dbEngine.SetFieldValue(_bsLastName, .BSLASTNAME)
                _dbEngine.SetFieldValue(_bsMiddle, .BSMIDDLE)
                _dbEngine.SetFieldValue(_bsName, .BSNAME)
                ' When BSORDER is Nothing, the order column is not written. Update paths build the
                ' search key from BSORDER.Value before reaching here, so this skip only matters
                ' when adding.
                If .BSORDER IsNot Nothing Then _dbEngine.SetFieldValue(_bsOrder, .BSORDER.Value)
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
                ' The memo column takes the explicit Memo field type on write, paired with
                ' GetFieldValue_Memo on read.
                _dbEngine.SetFieldValue(_bsSignHud, .BSSIGNHUD, FieldType.Memo)
                _dbEngine.SetFieldValue(_bsSoundex, .BSSOUNDEX)
                _dbEngine.SetFieldValue(_bsSsnTaxId, .BSSSNTAXID)
                _dbEngine.SetFieldValue(_bsState, .BSSTATE)
                _dbEngine.SetFieldValue(_bsStreet, .BSSTREET)
                _dbEngine.SetFieldValue(_bsSuffix, .BSSUFFIX)
                _dbEngine.SetFieldValue(_bsType, .BSTYPE)
                ' Nothing and False both store "F", so reading the record back through
                ' ConvertToBoolean gives False for either.
                If .BSVETERAN IsNot Nothing Then
                    If .BSVETERAN = True Then
                        _dbEngine.SetFieldValue(_bsVeteran, "T")
                    Else
                        _dbEngine.SetFieldValue(_bsVeteran, "F")
                    End If
                Else
                    _dbEngine.SetFieldValue(_bsVeteran, "F")
                End If
                _dbEngine.SetFieldValue(_bsZip, .BSZIP)
                _dbEngine.SetFieldValue(_infAccCode, .INFACCCODE)
                ' Like BSORDER, a Nothing INFNOTICE leaves the column unwritten rather than
                ' storing zero.
                If .INFNOTICE IsNot Nothing Then _dbEngine.SetFieldValue(_infNotice, .INFNOTICE.Value)
                ' Same "T"/"F" mapping as BSVETERAN, with Nothing stored as "F".
                If .INFORMANT IsNot Nothing Then
                    If .INFORMANT = True Then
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

    ''' <summary>
    ''' Returns False and leaves _bsInfo at zero when the engine gives no handle. On success it also
    ''' refreshes the column pointers before returning True.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        ' With a path of "data\", the engine opens "data\BSINFO.DBF". With "data" and no trailing
        ' separator, it would try "dataBSINFO.DBF".
        _bsInfo = _dbEngine.OpenDatabase(_dataPath & "BSINFO.DBF")
        If _bsInfo = 0 Then
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Sets the handle back to zero so later checks of _bsInfo &lt;&gt; 0 skip a second close.
    ''' Calling it twice is harmless.
    ''' </summary>
    Private Sub CloseDatabase()
        If _bsInfo <> 0 Then _dbEngine.CloseDatabase(_bsInfo)
        _bsInfo = 0
    End Sub

    ''' <summary>
    ''' Throws if value is Nothing, because ToUpper is called on it directly.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As String) As Boolean
        If value.ToUpper = "T" Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "AddRecord"
    ''' <summary>
    ''' Appends one record and returns True only when the start, the field writes and the finish all
    ''' succeed. It returns False when the table cannot be opened.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As BSINFO, ByVal fileNo As String) As Boolean
        Dim returnValue As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                ' A new record is bracketed by AddRecordStart and AddRecordFinish, and
                ' Set_Field_Values writes in between. An exception from the write skips the finish
                ' and goes to the Finally close.
                _retCode = _dbEngine.AddRecordStart(_bsInfo)
                If _retCode = DbRoutines.RetCode.Success Then
                    Set_Field_Values(entItem, fileNo)
                    _retCode = _dbEngine.AddRecordFinish(_bsInfo)
                    If _retCode = DbRoutines.RetCode.Success Then
                        'added ok
                        returnValue = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' The close runs on success, on a False result and on an exception, so no path leaves
            ' the handle open.
            If _bsInfo <> 0 Then CloseDatabase()
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Adds each item under the same file number in one open of the table. It returns True if at
    ''' least one item was added, so with three items where only the second fails, the result is
    ''' True. An empty list gives False.
    ''' </summary>
    Public Function AddRecord(ByVal entItems As List(Of BSINFO), ByVal fileNo As String) As Boolean
        Dim returnValue As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                ' A failed item does not stop the loop, and the later items are still tried.
                For Each ei As BSINFO In entItems
                    'add each record
                    _retCode = _dbEngine.AddRecordStart(_bsInfo)
                    If _retCode = DbRoutines.RetCode.Success Then
                        Set_Field_Values(ei, fileNo)
                        _retCode = _dbEngine.AddRecordFinish(_bsInfo)
                        If _retCode = DbRoutines.RetCode.Success Then
                            'added ok
                            returnValue = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsInfo <> 0 Then CloseDatabase()
        End Try
        Return returnValue
    End Function
#End Region

#Region "DeleteRecord"
    ''' <summary>
    ''' Deletes at most the first record whose file number, flag and order all match. It returns
    ''' False when the table cannot be opened, when nothing matches, or when the engine reports the
    ''' delete failed.
    ''' </summary>
    Public Function DeleteRecord(ByVal fileNo As String, ByVal flag As String, order As Integer) As Boolean
        Dim returnValue As Boolean = False
        Try
            If OpenDatabase() = True Then
                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
                ' The full key uses the same layout as the index: padded file number, trimmed
                ' upper-case flag, padded order.
                Dim searchKey As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & flag.ToUpper.Trim _
                                          & _dbEngine.PadSearch(_bsOrder, order)
                _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                If _retCode = DbRoutines.RetCode.Success Then
                    'Record Found then delete
                    returnValue = _dbEngine.DeleteRecord(_bsInfo)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsInfo <> 0 Then CloseDatabase()
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Deletes every record with this file number and flag, whatever its order. The result is the
    ''' outcome of the last delete tried, and False when nothing matched.
    ''' </summary>
    Public Function DeleteRecord(ByVal fileNo As String, ByVal flag As String) As Boolean
        Dim returnValue As Boolean = False
        Try
            If OpenDatabase() = True Then
                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
                Dim searchKey As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & flag.ToUpper.Trim
                _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                ' Each pass looks up the key again from the start. The loop ends when no
                ' remaining record matches or a delete fails, so it relies on a deleted record
                ' no longer being found.
                Do While _retCode = DbRoutines.RetCode.Success
                    'Record Found then delete
                    returnValue = _dbEngine.DeleteRecord(_bsInfo)
                    If returnValue = False Then Exit Do
                    _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsInfo <> 0 Then CloseDatabase()
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Deletes every record with this file number, across all flags and orders.
    ''' </summary>
    Public Function DeleteRecord(ByVal fileNo As String) As Boolean
        Dim returnValue As Boolean = False
        Try
            If OpenDatabase() = True Then
                fileNo = fileNo.ToUpper
                _dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
                ' The key holds only the padded file number, the shortest key any method here
                ' uses.
                Dim searchKey As String = _dbEngine.PadSearch(_bsFileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                Do While _retCode = DbRoutines.RetCode.Success
                    'Record Found then delete
                    returnValue = _dbEngine.DeleteRecord(_bsInfo)
                    If returnValue = False Then Exit Do
                    _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsInfo <> 0 Then CloseDatabase()
        End Try
        Return returnValue
    End Function
#End Region

#Region "GetRecord"
    ''' <summary>
    ''' Returns all records with this file number in index order. The list is empty when the table
    ''' cannot be opened or nothing matches.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String) As List(Of BSINFO)
        Dim returnList As New List(Of BSINFO)
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
                Dim searchKey As String = _dbEngine.PadSearch(_bsFileNo, fileNo)
                _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim resultItem As BSINFO = Get_Field_Values()
                    If resultItem IsNot Nothing Then returnList.Add(resultItem)
                    ' Steps forward with the same key, so the loop stops at the first record that
                    ' no longer matches.
                    _retCode = _dbEngine.FindDatabaseNext(_bsInfo, searchKey)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsInfo <> 0 Then CloseDatabase()
        End Try
        Return returnList
    End Function

    ''' <summary>
    ''' Returns all records with this file number and flag, across every order.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String, ByVal flag As String) As List(Of BSINFO)
        Dim returnList As New List(Of BSINFO)
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
                Dim searchKey As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & flag.ToUpper.Trim()
                _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                Do While _retCode = DbRoutines.RetCode.Success
                    Dim resultItem As BSINFO = Get_Field_Values()
                    If resultItem IsNot Nothing Then returnList.Add(resultItem)
                    _retCode = _dbEngine.FindDatabaseNext(_bsInfo, searchKey)
                Loop
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsInfo <> 0 Then CloseDatabase()
        End Try
        Return returnList
    End Function

    ''' <summary>
    ''' Returns the single record matching file number, flag and order, or Nothing when none is
    ''' found or the table cannot be opened.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String, ByVal flag As String, ByVal order As Integer) As BSINFO
        Dim returnItem As BSINFO = Nothing
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
                Dim searchKey As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & flag.ToUpper.Trim _
                                          & _dbEngine.PadSearch(_bsOrder, order)
                _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                If _retCode = DbRoutines.RetCode.Success Then
                    returnItem = Get_Field_Values()
                End If
                _retCode = _dbEngine.FindDatabaseNext(_bsInfo, searchKey)
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsInfo <> 0 Then CloseDatabase()
        End Try
        Return returnItem
    End Function
#End Region

#Region "UpdateRecord"
    ''' <summary>
    ''' Upserts each item under one file number. Items with a matching file number, flag and order
    ''' are overwritten in place, and the rest are added. It returns True if any item was written.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItems As List(Of BSINFO), ByVal fileNo As String) As Boolean
        Dim returnValue As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
                For Each ei As BSINFO In entItems
                    ' Each item's own BSFLAG and BSORDER form the key, so both must be set, and
                    ' BSORDER.Value throws when BSORDER is Nothing.
                    Dim searchKey As String = _dbEngine.PadSearch(_bsFileNo, fileNo) _
                    & ei.BSFLAG.ToUpper.Trim _
                    & _dbEngine.PadSearch(_bsOrder, ei.BSORDER.Value)
                    _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                    ' No match means the item is new, so it goes through the add bracket instead.
                    If _retCode <> DbRoutines.RetCode.Success Then
                        _retCode = _dbEngine.AddRecordStart(_bsInfo)
                        If _retCode = DbRoutines.RetCode.Success Then
                            Set_Field_Values(ei, fileNo)
                            _retCode = _dbEngine.AddRecordFinish(_bsInfo)
                            If _retCode = DbRoutines.RetCode.Success Then
                                'added ok
                                returnValue = True
                            End If
                        End If
                    Else
                        ' The found record is written only while locked. If the lock is refused,
                        ' the item is skipped and does not change the result.
                        If _dbEngine.LockTheRecord(_bsInfo) = True Then
                            Set_Field_Values(ei, fileNo)
                            _retCode = _dbEngine.UnlockTheRecord(_bsInfo)
                            If _retCode = DbRoutines.RetCode.Success Then
                                '.. update was successfull
                                returnValue = True
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            If _bsInfo <> 0 Then CloseDatabase()
        End Try

        Return returnValue
    End Function


    ''' <summary>
    ''' Makes the records under one file number and flag match the list by position: the first
    ''' stored record takes the first item, and so on. Existing records are taken in the order
    ''' GetRecord returns them, and bsFlag, not each item's BSFLAG, picks the records to replace.
    ''' </summary>
    Public Function UpdateRecord(ByVal entItems As List(Of BSINFO), ByVal fileNo As String, ByVal bsFlag As String) As Boolean
        Dim returnValue As Boolean = False
        Try
            fileNo = fileNo.ToUpper
            bsFlag = bsFlag.ToUpper.Trim
            ' The current records are read before this method opens its own handle. GetRecord
            ' opens and closes the shared _bsInfo, so calling it after OpenDatabase would leave
            ' this method working with a closed handle.
            Dim bsInfoList As List(Of BSINFO) = GetRecord(fileNo, bsFlag)
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_bsInfo, "BSFILFLGOR")
                Select Case True
                    ' Select Case True takes the first case that holds. An empty list deletes
                    ' every record for the file number and flag.
                    Case entItems.Count = 0
                        'Delete all records by fileNo and flag
                        Dim searchKey As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & bsFlag
                        _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                        Do While _retCode = DbRoutines.RetCode.Success
                            'Record Found then delete
                            returnValue = _dbEngine.DeleteRecord(_bsInfo)
                            If returnValue = False Then Exit Do 'some reason was not deleted
                            _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                        Loop
                        ' Returns True even when nothing was found or a delete failed.
                        returnValue = True
                    ' Fewer items than stored records: the leading records are overwritten, and
                    ' the extra ones are deleted.
                    Case entItems.Count < bsInfoList.Count
                        'Delete extra records not passed in
                        For i As Integer = 1 To bsInfoList.Count
                            ' With stored orders 1, 2, 3 and two items, passes 1 and 2 find orders
                            ' 1 and 2 and write items 1 and 2 over them, and pass 3 finds order 3
                            ' and deletes it.
                            Dim searchKey As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & bsFlag & _dbEngine.PadSearch(_bsOrder, bsInfoList(i - 1).BSORDER.Value)
                            _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                            If _retCode = DbRoutines.RetCode.Success Then
                                If i <= entItems.Count Then
                                    If _dbEngine.LockTheRecord(_bsInfo) = True Then
                                        'Update records that were passed in
                                        Set_Field_Values(entItems(i - 1), fileNo)
                                        _retCode = _dbEngine.UnlockTheRecord(_bsInfo)
                                    End If
                                Else
                                    'Delete extra records
                                    returnValue = _dbEngine.DeleteRecord(_bsInfo)
                                End If
                            End If
                        Next
                        Return True
                    ' At least as many items as stored records: each stored record is overwritten,
                    ' and any further items are added. With two stored records and three items,
                    ' the third item is added as a new record.
                    Case Else
                        'Update or add records
                        For j As Integer = 1 To entItems.Count
                            If j <= bsInfoList.Count Then
                                'Update record
                                Dim searchKey As String = _dbEngine.PadSearch(_bsFileNo, fileNo) & bsFlag & _dbEngine.PadSearch(_bsOrder, bsInfoList(j - 1).BSORDER.Value)
                                _retCode = _dbEngine.FindDatabase(_bsInfo, searchKey)
                                If _retCode = DbRoutines.RetCode.Success Then
                                    If _dbEngine.LockTheRecord(_bsInfo) = True Then
                                        Set_Field_Values(entItems(j - 1), fileNo)
                                        _retCode = _dbEngine.UnlockTheRecord(_bsInfo)
                                    End If
                                End If
                            Else
                                'Add record
                                _retCode = _dbEngine.AddRecordStart(_bsInfo)
                                If _retCode = DbRoutines.RetCode.Success Then
                                    Set_Field_Values(entItems(j - 1), fileNo)
                                    _retCode = _dbEngine.AddRecordFinish(_bsInfo)
                                End If
                            End If
                        Next
                        Return True
                End Select
            End If
        Catch ex As Exception
            ' An exception is not passed to the caller. Its message is shown, and the method falls
            ' through to return returnValue.
            MessageBox.Show(ex.Message.ToString)
        Finally
            If _bsInfo <> 0 Then CloseDatabase()
        End Try

        Return returnValue
    End Function
#End Region

#Region "Initialization"
    ''' <summary>
    ''' Builds a BSINFO with every property set to an empty string, zero or False, including the
    ''' properties that have no column in this table.
    ''' </summary>
    Public Function Initialize_Field_Values() As BSINFO
        Dim bsInfoItem As New BSINFO
        With bsInfoItem
            .BSATTACH = String.Empty
            .BSCITY = String.Empty
            .BSEMAIL1 = String.Empty
            .BSEMAIL2 = String.Empty
            .BSEMAIL3 = String.Empty
            .BSFIRST = String.Empty
            .BSFLAG = String.Empty
            .BSFOREIGN = Decimal.Zero
            .BSGUID = String.Empty
            .BSJOINING = String.Empty
            .BSLASTNAME = String.Empty
            .BSMIDDLE = String.Empty
            .BSNAME = String.Empty
            .BSNAMESJOINED = String.Empty
            .BSNOTES = String.Empty
            ' Because BSORDER and INFNOTICE start at 0 rather than Nothing, an item built here and
            ' written as is stores zero in those columns.
            .BSORDER = 0
            .BSPHONE1 = String.Empty
            .BSPHONE1EX = String.Empty
            .BSPHONE1TY = String.Empty
            .BSPHONE2 = String.Empty
            .BSPHONE2EX = String.Empty
            .BSPHONE2TY = String.Empty
            .BSPHONE3 = String.Empty
            .BSPHONE3EX = String.Empty
            .BSPHONE3TY = String.Empty
            .BSPREFIX = String.Empty
            .BSPRONOUN = String.Empty
            .BSSIGNHUD = String.Empty
            .BSSOUNDEX = String.Empty
            .BSSSNTAXID = String.Empty
            .BSSTATE = String.Empty
            .BSSTREET = String.Empty
            .BSSUFFIX = String.Empty
            .BSTYPE = String.Empty
            .BSVETERAN = False
            .BSZIP = String.Empty
            .INFACCCODE = String.Empty
            .INFNOTICE = 0
            .INFORMANT = False
            .INFPASSWRD = String.Empty
            .PROCESS1099 = String.Empty
        End With

        Return bsInfoItem
    End Function
#End Region

End Class
