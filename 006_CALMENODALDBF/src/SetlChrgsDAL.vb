' Maps rows of the SETLCHRGS.DBF table to and from SetlChrgs entities through a DbRoutines engine.
' Every public method opens the table, resolves the column pointers for the new handle, does its
' work, and closes the table again in its Finally block, so no state carries over between calls
' except the handle and pointer fields. Reads walk an index tag with FindDatabase and then
' FindDatabaseNext on the same key, filling entities through Get_Field_Values. Writes either
' append a record with AddRecordStart and AddRecordFinish, or find a record and wrap
' Set_Field_Values between LockTheRecord and UnlockTheRecord. Search keys are built by joining
' PadSearch results for the key columns.
Imports CALMENO.DAL.EDMX.Models


''' <summary>
''' Not safe for concurrent use on one instance, because the table handle, the column pointers and
''' the last return code are all instance fields that each call overwrites.
''' </summary>
Public Class SetlChrgsDAL
    ''' <summary>
    ''' Supplied by the caller, and used for every table operation; the class never creates or
    ''' disposes it.
    ''' </summary>
    ReadOnly _dbEngine As DbRoutines = Nothing

#Region "Class Level Data Declarations"

    ''' <summary>
    ''' Table handle from the engine; zero means the table is not open, and CloseDatabase resets it
    ''' to zero after each call.
    ''' </summary>
    Private _setlChrgs As Integer = 0

    Private ReadOnly _dataPath As String = String.Empty
    ''' <summary>
    ''' Holds the code from the last engine call. Each step compares it with
    ''' DbRoutines.RetCode.Success before going on.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Column pointers are filled by Set_Field_Pointers after each open and are only valid for the
    ''' handle they were resolved against.
    ''' </summary>
    Private _sitmFileNO As Integer = 0
    Private _sitmNo As Integer = 0
    Private _sitmSUb As Integer = 0
    Private _sitmDesc As Integer = 0
    Private _sitmPaycd As Integer = 0
    Private _sitmPayee As Integer = 0
    Private _sitmName As Integer = 0
    Private _sitmAddrx As Integer = 0
    Private _sitmPoc As Integer = 0
    Private _sitmPercnt As Integer = 0
    Private _sitmRegz As Integer = 0
    Private _sitmDocs As Integer = 0
    Private _sitmPages As Integer = 0
    Private _sitmMannual As Integer = 0
    Private _sitmMonths As Integer = 0
    Private _sitmMoAmt As Integer = 0
    Private _sitmMoDue As Integer = 0
    Private _sitmProCod As Integer = 0
    Private _sitmFrom As Integer = 0
    Private _sitmThru As Integer = 0
    Private _sitmTotal As Integer = 0
    Private _sitmBuyer As Integer = 0
    Private _sitmSeller As Integer = 0
    Private _sitmPocSrc As Integer = 0
    Private _sitmGFE As Integer = 0
    Private _sitmGfeCrg As Integer = 0
    Private _sitmFrsTin As Integer = 0
    Private _sitmTotCng As Integer = 0
    Private _sitmAppGfe As Integer = 0
    Private _sitmShowTs As Integer = 0
    Private _sitmPocAmt As Integer = 0
    Private _sitmPocPar As Integer = 0
    Private _sitmAction As Integer = 0

#End Region

    ''' <summary>
    ''' dataPath is joined directly to the table file name in OpenDatabase, so it must already end
    ''' with a path separator (or be empty for the current folder).
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    ''' <summary>
    ''' Builds a blank entity in which every nullable Boolean and Date has a value, so the unchecked
    ''' .Value reads in Set_Field_Values do not throw for it. Get_Field_Values also starts from this
    ''' object, so any date it cannot read stays Date.MinValue.
    ''' </summary>
    Public Function Initialize_Field_Values() As SetlChrgs

        Dim item As New SetlChrgs

        item.SITMFILENO = String.Empty
        item.SITMNO = 0
        item.SITMSUB = String.Empty
        item.SITMDESC = String.Empty
        item.SITMPAYCD = 0
        item.SITMPAYEE = String.Empty
        item.SITMNAME = String.Empty
        item.SITMADDRX = String.Empty
        item.SITMPOC = False
        item.SITMPERCNT = 0
        item.SITMREGZ = False
        item.SITMDOCS = 0
        item.SITMPAGES = 0
        item.SITMANNUAL = 0
        item.SITMMONTHS = 0
        item.SITMMOAMT = 0
        item.SITMMODUE = 0
        item.SITMPROCOD = String.Empty
        item.SITMFROM = Date.MinValue
        item.SITMTHRU = Date.MinValue
        item.SITMTOTAL = 0
        item.SITMBUYER = 0
        item.SITMSELLER = 0
        item.SITMPOCSRC = 0
        item.SITMGFE = False
        item.SITMGFECRG = 0
        item.SITMFRSTIN = False
        item.SITMTOTCNG = False
        item.SITMAPPGFE = False
        item.SITMSHOWTS = False
        item.SITMPOCAMT = 0
        item.SITMPOCPAR = False
        item.SITMACTION = String.Empty

        Return item

    End Function

    ''' <summary>
    ''' Looks up each column by name on the currently open handle. It must run after OpenDatabase
    ''' sets _setlChrgs and before any get or set call, which is why OpenDatabase calls it. Note
    ''' that SITMANNUAL is stored in _sitmMannual.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try

            Me._sitmFileNO = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMFILENO")
            Me._sitmNo = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMNO")
            Me._sitmSUb = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMSUB")
            Me._sitmDesc = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMDESC")
            Me._sitmPaycd = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMPAYCD")
            Me._sitmPayee = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMPAYEE")
            Me._sitmName = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMNAME")
            Me._sitmAddrx = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMADDRX")
            Me._sitmPoc = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMPOC")
            Me._sitmPercnt = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMPERCNT")
            Me._sitmRegz = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMREGZ")
            Me._sitmDocs = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMDOCS")
            Me._sitmPages = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMPAGES")
            Me._sitmMannual = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMANNUAL")
            Me._sitmMonths = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMMONTHS")
            Me._sitmMoAmt = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMMOAMT")
            Me._sitmMoDue = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMMODUE")
            Me._sitmProCod = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMPROCOD")
            Me._sitmFrom = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMFROM")
            Me._sitmThru = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMTHRU")
            Me._sitmTotal = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMTOTAL")
            Me._sitmBuyer = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMBUYER")
            Me._sitmSeller = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMSELLER")
            Me._sitmPocSrc = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMPOCSRC")
            Me._sitmGFE = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMGFE")
            Me._sitmGfeCrg = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMGFECRG")
            Me._sitmFrsTin = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMFRSTIN")
            Me._sitmTotCng = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMTOTCNG")
            Me._sitmAppGfe = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMAPPGFE")
            Me._sitmShowTs = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMSHOWTS")
            Me._sitmPocAmt = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMPOCAMT")
            Me._sitmPocPar = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMPOCPAR")
            Me._sitmAction = _dbEngine.GetFieldPointer(Me._setlChrgs, "SITMACTION")

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Reads the current record of the open table into a new entity, using the getter that matches
    ''' each column's type. It assumes a record is already positioned by FindDatabase or
    ''' FindDatabaseNext.
    ''' </summary>
    Private Function Get_Field_Values() As SetlChrgs

        Dim item As SetlChrgs = Initialize_Field_Values()

        Try

            With item

                .SITMFILENO = _dbEngine.GetFieldValue_String(Me._sitmFileNO)
                .SITMNO = _dbEngine.GetFieldValue_Integer(Me._sitmNo)
                .SITMSUB = _dbEngine.GetFieldValue_String(Me._sitmSUb)
                .SITMDESC = _dbEngine.GetFieldValue_String(Me._sitmDesc)
                .SITMPAYCD = _dbEngine.GetFieldValue_Integer(Me._sitmPaycd)
                .SITMPAYEE = _dbEngine.GetFieldValue_String(Me._sitmPayee)
                .SITMNAME = _dbEngine.GetFieldValue_String(Me._sitmName)
                .SITMADDRX = _dbEngine.GetFieldValue_String(Me._sitmAddrx)
                .SITMPOC = _dbEngine.GetFieldValue_Boolean(Me._sitmPoc)
                .SITMPERCNT = _dbEngine.GetFieldValue_Double(Me._sitmPercnt)
                .SITMREGZ = _dbEngine.GetFieldValue_Boolean(Me._sitmRegz)
                .SITMDOCS = _dbEngine.GetFieldValue_Integer(Me._sitmDocs)
                .SITMPAGES = _dbEngine.GetFieldValue_Integer(Me._sitmPages)
                .SITMANNUAL = _dbEngine.GetFieldValue_Double(Me._sitmMannual)
                .SITMMONTHS = _dbEngine.GetFieldValue_Integer(Me._sitmMonths)
                .SITMMOAMT = _dbEngine.GetFieldValue_Double(Me._sitmMoAmt)
                .SITMMODUE = _dbEngine.GetFieldValue_Integer(Me._sitmMoDue)
                .SITMPROCOD = _dbEngine.GetFieldValue_String(Me._sitmProCod)

                ' Dates come back from the engine as text. An empty string skips parsing and keeps
                ' the Date.MinValue default. Date.TryParse uses the current culture and also
                ' writes Date.MinValue back when parsing fails.
                Dim temp As String = _dbEngine.GetFieldValue_Date(Me._sitmFrom)
                If Not String.IsNullOrEmpty(temp) Then
                    Date.TryParse(temp, .SITMFROM)
                End If

                temp = _dbEngine.GetFieldValue_Date(Me._sitmThru)
                If Not String.IsNullOrEmpty(temp) Then
                    Date.TryParse(temp, .SITMTHRU)
                End If

                .SITMTOTAL = _dbEngine.GetFieldValue_Integer(Me._sitmTotal)
                .SITMBUYER = _dbEngine.GetFieldValue_Double(Me._sitmBuyer)
                .SITMSELLER = _dbEngine.GetFieldValue_Double(Me._sitmSeller)
                .SITMPOCSRC = _dbEngine.GetFieldValue_Integer(Me._sitmPocSrc)
                .SITMGFE = _dbEngine.GetFieldValue_Boolean(Me._sitmGFE)
                .SITMGFECRG = _dbEngine.GetFieldValue_Double(Me._sitmGfeCrg)
                .SITMFRSTIN = _dbEngine.GetFieldValue_Boolean(Me._sitmFrsTin)
                .SITMTOTCNG = _dbEngine.GetFieldValue_Boolean(Me._sitmTotCng)
                .SITMAPPGFE = _dbEngine.GetFieldValue_Boolean(Me._sitmAppGfe)
                .SITMSHOWTS = _dbEngine.GetFieldValue_Boolean(Me._sitmShowTs)
                .SITMPOCAMT = _dbEngine.GetFieldValue_Double(Me._sitmPocAmt)
                .SITMPOCPAR = _dbEngine.GetFieldValue_Boolean(Me._sitmPocPar)
                .SITMACTION = _dbEngine.GetFieldValue_String(Me._sitmAction)

            End With


        Catch ex As Exception
            Throw
        End Try

        Return item

    End Function

    ''' <summary>
    ''' Writes every entity property into the engine's current record buffer. The caller must
    ''' position or start a record first, and the caller decides whether it is committed, with
    ''' AddRecordFinish or UnlockTheRecord.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As SetlChrgs)

        Try

            With entItem

                _dbEngine.SetFieldValue(Me._sitmFileNO, .SITMFILENO)
                ' For nullable numbers, a missing value means the column is not written at all,
                ' rather than being cleared.
                If .SITMNO.HasValue Then _dbEngine.SetFieldValue(Me._sitmNo, .SITMNO.Value)
                _dbEngine.SetFieldValue(Me._sitmSUb, .SITMSUB)
                _dbEngine.SetFieldValue(Me._sitmDesc, .SITMDESC)
                If .SITMPAYCD.HasValue Then _dbEngine.SetFieldValue(Me._sitmPaycd, .SITMPAYCD.Value)
                _dbEngine.SetFieldValue(Me._sitmPayee, .SITMPAYEE)
                _dbEngine.SetFieldValue(Me._sitmName, .SITMNAME)
                _dbEngine.SetFieldValue(Me._sitmAddrx, .SITMADDRX)
                ' Boolean and Date properties are read with .Value and no HasValue check, so a
                ' Nothing here throws InvalidOperationException. CType turns a Boolean into the
                ' text "True" or "False".
                _dbEngine.SetFieldValue(Me._sitmPoc, CType(.SITMPOC.Value, String))
                If .SITMPERCNT.HasValue Then _dbEngine.SetFieldValue(Me._sitmPercnt, Convert.ToDouble(.SITMPERCNT.Value))
                _dbEngine.SetFieldValue(Me._sitmRegz, CType(.SITMREGZ.Value, String))
                If .SITMDOCS.HasValue Then _dbEngine.SetFieldValue(Me._sitmDocs, .SITMDOCS.Value)
                If .SITMPAGES.HasValue Then _dbEngine.SetFieldValue(Me._sitmPages, .SITMPAGES.Value)
                If .SITMANNUAL.HasValue Then _dbEngine.SetFieldValue(Me._sitmMannual, Convert.ToDouble(.SITMANNUAL.Value))
                If .SITMMONTHS.HasValue Then _dbEngine.SetFieldValue(Me._sitmMonths, .SITMMONTHS.Value)
                If .SITMMOAMT.HasValue Then _dbEngine.SetFieldValue(Me._sitmMoAmt, Convert.ToDouble(.SITMMOAMT.Value))
                If .SITMMODUE.HasValue Then _dbEngine.SetFieldValue(Me._sitmMoDue, .SITMMODUE.Value)
                _dbEngine.SetFieldValue(Me._sitmProCod, .SITMPROCOD)
                ' The date is written as text in the current culture's format, which is what
                ' Get_Field_Values parses back with Date.TryParse.
                _dbEngine.SetFieldValue(Me._sitmFrom, CType(.SITMFROM.Value, String))
                _dbEngine.SetFieldValue(Me._sitmThru, CType(.SITMTHRU.Value, String))
                ' These four columns are passed as strings, while the other numeric columns are
                ' passed as Integer or Double values.
                If .SITMTOTAL.HasValue Then _dbEngine.SetFieldValue(Me._sitmTotal, CType(.SITMTOTAL.Value, String))
                If .SITMBUYER.HasValue Then _dbEngine.SetFieldValue(Me._sitmBuyer, CType(.SITMBUYER.Value, String))
                If .SITMSELLER.HasValue Then _dbEngine.SetFieldValue(Me._sitmSeller, CType(.SITMSELLER.Value, String))
                If .SITMPOCSRC.HasValue Then _dbEngine.SetFieldValue(Me._sitmPocSrc, CType(.SITMPOCSRC.Value, String))
                _dbEngine.SetFieldValue(Me._sitmGFE, CType(.SITMGFE.Value, String))
                If .SITMGFECRG.HasValue Then _dbEngine.SetFieldValue(Me._sitmGfeCrg, Convert.ToDouble(.SITMGFECRG.Value))
                _dbEngine.SetFieldValue(Me._sitmFrsTin, CType(.SITMFRSTIN.Value, String))
                _dbEngine.SetFieldValue(Me._sitmTotCng, CType(.SITMTOTCNG.Value, String))
                _dbEngine.SetFieldValue(Me._sitmAppGfe, CType(.SITMAPPGFE.Value, String))
                _dbEngine.SetFieldValue(Me._sitmShowTs, CType(.SITMSHOWTS.Value, String))
                If .SITMPOCAMT.HasValue Then _dbEngine.SetFieldValue(Me._sitmPocAmt, Convert.ToDouble(.SITMPOCAMT.Value))
                _dbEngine.SetFieldValue(Me._sitmPocPar, CType(.SITMPOCPAR.Value, String))
                _dbEngine.SetFieldValue(Me._sitmAction, .SITMACTION)

            End With

        Catch ex As Exception
            ' Throw ex restarts the stack trace at this line, unlike the bare Throw used in the
            ' other handlers.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Appends one record and returns True only when both the start and the finish of the add
    ''' return Success. A table that fails to open returns False without throwing.
    ''' </summary>
    Public Function AddRecord(ByVal entItem As SetlChrgs) As Boolean

        AddRecord = False

        Try

            If Me.OpenDatabase Then

                ' AddRecordStart must come before Set_Field_Values so that the values land in the
                ' new record's buffer.
                _retCode = _dbEngine.AddRecordStart(Me._setlChrgs)

                If _retCode = DbRoutines.RetCode.Success Then

                    Set_Field_Values(entItem)
                    _retCode = _dbEngine.AddRecordFinish(Me._setlChrgs)

                    If _retCode = DbRoutines.RetCode.Success Then

                        AddRecord = True

                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' A nonzero handle converts to True, so the table is closed only when it was actually
            ' opened.
            If (Me._setlChrgs) Then Me.CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Appends every item in order on a single open of the table. An item whose start fails is
    ''' skipped, and the loop goes on with the next one.
    ''' </summary>
    Public Function AddRecord(ByVal entItems As List(Of SetlChrgs)) As Boolean

        AddRecord = False

        Try

            If Me.OpenDatabase Then

                For Each entItem As SetlChrgs In entItems

                    _retCode = _dbEngine.AddRecordStart(Me._setlChrgs)

                    If _retCode = DbRoutines.RetCode.Success Then

                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(Me._setlChrgs)

                        If _retCode = DbRoutines.RetCode.Success Then

                            ' The result is never reset to False, so one successful add among many
                            ' items returns True even if others failed. An empty list returns
                            ' False.
                            AddRecord = True

                        End If
                    End If
                Next

            End If
        Catch ex As Exception
            Throw
        Finally
            If (Me._setlChrgs) Then Me.CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Deletes the first record that matches the file number, flag and order under the CORPFILENO
    ''' tag. It returns the engine's delete result, or False when no record matches.
    ''' </summary>
    Public Function DeleteRecord(ByVal fileNo As String, ByVal flag As String, ByVal order As Integer) As Boolean

        DeleteRecord = False

        Try

            ' Keys are matched in upper case, so the file number is upper-cased before it is
            ' padded into the key.
            fileNo = fileNo.ToUpper

            If OpenDatabase Then

                Me._dbEngine.SelectTag(Me._setlChrgs, "CORPFILENO")

                ' The key is the PadSearch form of the file number, then the trimmed upper-case
                ' flag with no padding, then the PadSearch form of the order. For example, fileNo
                ' "ab1" with flag " x " puts "X" between the two padded parts.
                Dim searchKey As String = Me._dbEngine.PadSearch(Me._sitmFileNO, fileNo) & flag.ToUpper.Trim & Me._dbEngine.PadSearch(Me._sitmNo, order)

                _retCode = Me._dbEngine.FindDatabase(Me._setlChrgs, searchKey)

                If _retCode = DbRoutines.RetCode.Success Then
                    DeleteRecord = Me._dbEngine.DeleteRecord(Me._setlChrgs)
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            If (Me._setlChrgs) Then Me.CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Returns every record whose key starts with the given file number. The list is empty when the
    ''' table does not open or nothing matches.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String) As List(Of SetlChrgs)

        Dim items As New List(Of SetlChrgs)

        Try

            fileNo = fileNo.ToUpper

            If OpenDatabase Then

                ' SItmFillin is the tag used for reads, updates and adds. Only DeleteRecord uses a
                ' different tag.
                Me._dbEngine.SelectTag(Me._setlChrgs, "SItmFillin")

                Dim searchKey As String = Me._dbEngine.PadSearch(Me._sitmFileNO, fileNo)

                _retCode = Me._dbEngine.FindDatabase(Me._setlChrgs, searchKey)

                ' The loop keeps calling FindDatabaseNext with the same key until it stops
                ' returning Success, collecting one entity per matching record.
                While _retCode = DbRoutines.RetCode.Success

                    Dim item As SetlChrgs = Get_Field_Values()

                    If item IsNot Nothing Then items.Add(item)

                    _retCode = Me._dbEngine.FindDatabaseNext(Me._setlChrgs, searchKey)

                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If (Me._setlChrgs) Then Me.CloseDatabase()
        End Try

        Return items

    End Function

    ''' <summary>
    ''' Same as the one-argument GetRecord, but narrows the search key with itemNo.
    ''' </summary>
    Public Function GetRecord(ByVal fileNo As String, ByVal itemNo As String) As List(Of SetlChrgs)

        Dim items As New List(Of SetlChrgs)

        Try
            fileNo = fileNo.ToUpper


            If OpenDatabase Then

                Me._dbEngine.SelectTag(Me._setlChrgs, "SItmFillin")

                ' itemNo is appended exactly as given, without PadSearch, so it only matches when
                ' the caller passes it in the form the index stores.
                Dim searchKey As String = Me._dbEngine.PadSearch(Me._sitmFileNO, fileNo) & itemNo
                _retCode = Me._dbEngine.FindDatabase(Me._setlChrgs, searchKey)


                While _retCode = DbRoutines.RetCode.Success

                    Dim Item As SetlChrgs = Get_Field_Values()
                    If Item IsNot Nothing Then items.Add(Item)
                    _retCode = Me._dbEngine.FindDatabaseNext(Me._setlChrgs, searchKey)

                End While
            End If
        Catch ex As Exception
            Throw
        Finally
            If (Me._setlChrgs) Then Me.CloseDatabase()
        End Try

        Return items

    End Function


    ''' <summary>
    ''' Overwrites the record that matches the file number and entItem.SITMNO. It returns True only
    ''' when the lock succeeds and the unlock returns Success, and False when no record is found.
    ''' </summary>
    Public Function UpdateRecord(ByVal fileNo As String,
                                 ByVal entItem As SetlChrgs) As Boolean

        UpdateRecord = False

        Try

            fileNo = fileNo.ToUpper

            If OpenDatabase Then

                Me._dbEngine.SelectTag(Me._setlChrgs, "SItmFillin")

                ' entItem.SITMNO must have a value; reading .Value on an empty Nullable throws
                ' InvalidOperationException before any search is made.
                Dim searchKey As String = Me._dbEngine.PadSearch(Me._sitmFileNO, fileNo) &
                                          Me._dbEngine.PadSearch(Me._sitmNo, entItem.SITMNO.Value)

                _retCode = Me._dbEngine.FindDatabase(Me._setlChrgs, searchKey)

                If _retCode = DbRoutines.RetCode.Success Then

                    ' Field values are written only while the record is locked. UnlockTheRecord is
                    ' the step whose return code decides the result.
                    If Me._dbEngine.LockTheRecord(Me._setlChrgs) = True Then

                        Set_Field_Values(entItem)
                        _retCode = Me._dbEngine.UnlockTheRecord(Me._setlChrgs)
                        If _retCode = DbRoutines.RetCode.Success Then UpdateRecord = True
                    End If
                Else
                    UpdateRecord = False
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            If (Me._setlChrgs) Then Me.CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Updates the record for the file number and SITMNO when one exists, and otherwise appends a
    ''' new record built from entItem.
    ''' </summary>
    Public Function AddUpdateRecord(ByVal fileNo As String,
                                    ByVal entItem As SetlChrgs) As Boolean

        AddUpdateRecord = False

        Try

            fileNo = fileNo.ToUpper
            If OpenDatabase Then

                Me._dbEngine.SelectTag(Me._setlChrgs, "SItmFillin")

                ' The key uses the file number and item number only, unlike the list overload,
                ' which also adds SITMSUB.
                Dim searchKey As String = Me._dbEngine.PadSearch(Me._sitmFileNO, fileNo) &
                                          Me._dbEngine.PadSearch(Me._sitmNo, entItem.SITMNO.Value)

                _retCode = Me._dbEngine.FindDatabase(Me._setlChrgs, searchKey)

                ' On the update path entItem.SITMFILENO is written as supplied. Only the add path
                ' below replaces it with the upper-cased file number.
                If _retCode = DbRoutines.RetCode.Success Then

                    If Me._dbEngine.LockTheRecord(Me._setlChrgs) = True Then

                        Set_Field_Values(entItem)
                        _retCode = Me._dbEngine.UnlockTheRecord(Me._setlChrgs)
                        If _retCode = DbRoutines.RetCode.Success Then AddUpdateRecord = True

                    End If

                Else

                    _retCode = Me._dbEngine.AddRecordStart(Me._setlChrgs)

                    If _retCode = DbRoutines.RetCode.Success Then

                        ' This changes the caller's entity, so after the call its SITMFILENO holds
                        ' the upper-cased fileNo.
                        entItem.SITMFILENO = fileNo
                        Set_Field_Values(entItem)

                        _retCode = Me._dbEngine.AddRecordFinish(Me._setlChrgs)

                        If _retCode = DbRoutines.RetCode.Success Then AddUpdateRecord = True

                    End If

                End If
            End If
        Catch ex As Exception
            ' A message box is shown before the exception is rethrown, so this path needs an
            ' interactive session.
            MsgBox(ex.Message)
            Throw
        Finally
            If (Me._setlChrgs) Then Me.CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Upserts each item on a single open of the table, matching on file number, item number and
    ''' sub. It returns True if at least one item was written, and False for an empty list.
    ''' </summary>
    Public Function AddUpdateRecord(ByVal fileNo As String,
                                    ByVal entItems As List(Of SetlChrgs)) As Boolean

        AddUpdateRecord = False

        Try
            fileNo = fileNo.ToUpper
            If OpenDatabase Then

                Me._dbEngine.SelectTag(Me._setlChrgs, "SItmFillin")


                For Each entItem As SetlChrgs In entItems

                    ' SITMSUB is part of the match here, so two items with the same SITMNO but
                    ' different SITMSUB values become separate records.
                    Dim searchKey As String = Me._dbEngine.PadSearch(Me._sitmFileNO, fileNo) &
                                          Me._dbEngine.PadSearch(Me._sitmNo, entItem.SITMNO.Value) &
                                          Me._dbEngine.PadSearch(Me._sitmSUb, entItem.SITMSUB)

                    _retCode = Me._dbEngine.FindDatabase(Me._setlChrgs, searchKey)

                    If _retCode = DbRoutines.RetCode.Success Then

                        If Me._dbEngine.LockTheRecord(Me._setlChrgs) = True Then

                            Set_Field_Values(entItem)
                            _retCode = Me._dbEngine.UnlockTheRecord(Me._setlChrgs)
                            ' As in the list AddRecord, success on any item sets True, and a later
                            ' failure does not clear it.
                            If _retCode = DbRoutines.RetCode.Success Then AddUpdateRecord = True

                        End If

                    Else

                        _retCode = Me._dbEngine.AddRecordStart(Me._setlChrgs)

                        If _retCode = DbRoutines.RetCode.Success Then

                            ' Each appended item in the list is changed in place to carry the
                            ' upper-cased file number.
                            entItem.SITMFILENO = fileNo
                            Set_Field_Values(entItem)

                            _retCode = Me._dbEngine.AddRecordFinish(Me._setlChrgs)

                            If _retCode = DbRoutines.RetCode.Success Then AddUpdateRecord = True

                        End If

                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Throw
        Finally
            If (Me._setlChrgs) Then Me.CloseDatabase()
        End Try

    End Function

    ''' <summary>
    ''' Opens the table and, on success, resolves the column pointers for the new handle. Each
    ''' public method calls it once per operation.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        Me._setlChrgs = Me._dbEngine.OpenDatabase(_dataPath & "SETLCHRGS.DBF")

        ' A zero handle is treated as an open failure. The pointers are left as they were, and the
        ' callers skip all table work.
        If (Me._setlChrgs = 0) Then
            OpenDatabase = False
        Else
            Set_Field_Pointers()
            OpenDatabase = True
        End If

    End Function

    Private Sub CloseDatabase()

        ' Only a nonzero handle is passed to the engine's close. Setting the Integer to Nothing
        ' stores zero, so a repeated close does nothing.
        If (Me._setlChrgs) Then Me._dbEngine.CloseDatabase(Me._setlChrgs)

        Me._setlChrgs = Nothing

    End Sub

End Class
