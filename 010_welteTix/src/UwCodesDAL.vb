''' <summary>
''' Looks up underwriter records in the UWCODES.DBF table through a DbRoutines engine, returning an
''' underwriter's name or agent code for a given code. Each public lookup opens the table, selects
''' the MUWCODE index tag, builds a padded search key, seeks it, reads one field, and closes the
''' table in its Finally block, so no table handle stays open between calls. The engine comes from
''' the caller when one is passed; otherwise the constructor creates one and records that it owns
''' it, which decides how much a failed open closes. Errors are shown in a message box and the
''' lookup returns an empty string instead of throwing. UWCODE is a plain record holding one row's
''' fields.
''' </summary>
Public Class UwCodesDAL

#Region "Private Properties"

    ''' <summary>
    ''' Shared with the caller when one was passed to the constructor, otherwise created by this
    ''' class.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase; it is nonzero only between OpenDatabase and CloseDatabase,
    ''' and 0 otherwise.
    ''' </summary>
    Private _uwCodes As Integer = 0
    ''' <summary>
    ''' Joined directly to "UWCODES.DBF" with no separator added, so it must end with one; for
    ''' example "C:\data\" gives "C:\data\UWCODES.DBF".
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last result of FindDatabase, compared against DbRoutines.RetCode.Success by the lookups.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' True only when the constructor created the engine itself.
    ''' </summary>
    Private _ownsEngine As Boolean = False

#End Region

#Region "Field Collections"

    ''' <summary>
    ''' Field pointers stay 0 until Set_Field_Pointers runs. The public lookups fetch their pointers
    ''' by name on each call, and only Get_Field_Values reads these fields.
    ''' </summary>
    Private _muwCode As Integer = 0
    Private _uwName As Integer = 0
    Private _uwStret1 As Integer = 0
    Private _uwStret2 As Integer = 0
    Private _uxCity As Integer = 0
    Private _uxState As Integer = 0
    Private _uwZip As Integer = 0
    Private _uwPhone As Integer = 0
    Private _uwPhone2 As Integer = 0
    Private _uwFax As Integer = 0
    Private _uwAgntCode As Integer = 0
    Private _uwDocsPath As Integer = 0
    Private _uwAutoCNum As Integer = 0
    Private _uwCNumSeed As Integer = 0
    Private _chkLPolNos As Integer = 0
    Private _lPolNosF1 As Integer = 0
    Private _lPolNosT1 As Integer = 0
    Private _lPolNosF2 As Integer = 0
    Private _lPolNosT2 As Integer = 0
    Private _lPolNosF3 As Integer = 0
    Private _lPolNosT3 As Integer = 0
    Private _chkOPolNos As Integer = 0
    Private _oPolNosF1 As Integer = 0
    Private _oPolNosT1 As Integer = 0
    Private _oPolNosF2 As Integer = 0
    Private _oPolNosT2 As Integer = 0
    Private _oPolNosF3 As Integer = 0
    Private _oPolNosT3 As Integer = 0
    Private _batchIds As Integer = 0
    Private _uwStUse As Integer = 0
    Private _uwArea As Integer = 0
    Private _polRemit As Integer = 0
    Private _endRemit As Integer = 0
    Private _remitPayee As Integer = 0
    Private _emailAddr As Integer = 0
    Private _remitOpt As Integer = 0
    Private _simoChrg As Integer = 0
    Private _splitRates As Integer = 0


    ''' <summary>
    ''' Resolves each column name to a pointer using the handle in _uwCodes, so it depends on the
    ''' table having been opened first. splitRates gets a pointer here even though UWCODE has no
    ''' matching property.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _muwCode = _dbEngine.GetFieldPointer(_uwCodes, "muwCode")
            _uwName = _dbEngine.GetFieldPointer(_uwCodes, "uwName")
            _uwStret1 = _dbEngine.GetFieldPointer(_uwCodes, "uwStret1")
            _uwStret2 = _dbEngine.GetFieldPointer(_uwCodes, "uwStret2")
            _uxCity = _dbEngine.GetFieldPointer(_uwCodes, "uxCity")
            _uxState = _dbEngine.GetFieldPointer(_uwCodes, "uxState")
            _uwZip = _dbEngine.GetFieldPointer(_uwCodes, "uwZip")
            _uwPhone = _dbEngine.GetFieldPointer(_uwCodes, "uwPhone")
            _uwPhone2 = _dbEngine.GetFieldPointer(_uwCodes, "uwPhone2")
            _uwFax = _dbEngine.GetFieldPointer(_uwCodes, "uwFax")
            _uwAgntCode = _dbEngine.GetFieldPointer(_uwCodes, "uwAgntCode")
            _uwDocsPath = _dbEngine.GetFieldPointer(_uwCodes, "uwDocsPath")
            _uwAutoCNum = _dbEngine.GetFieldPointer(_uwCodes, "uwAutoCNum")
            _uwCNumSeed = _dbEngine.GetFieldPointer(_uwCodes, "uwCNumSeed")
            _chkLPolNos = _dbEngine.GetFieldPointer(_uwCodes, "chkLPolNos")
            _lPolNosF1 = _dbEngine.GetFieldPointer(_uwCodes, "lPolNosF1")
            _lPolNosT1 = _dbEngine.GetFieldPointer(_uwCodes, "lPolNosT1")
            _lPolNosF2 = _dbEngine.GetFieldPointer(_uwCodes, "lPolNosF2")
            _lPolNosT2 = _dbEngine.GetFieldPointer(_uwCodes, "lPolNosT2")
            _lPolNosF3 = _dbEngine.GetFieldPointer(_uwCodes, "lPolNosF3")
            _lPolNosT3 = _dbEngine.GetFieldPointer(_uwCodes, "lPolNosT3")
            _chkOPolNos = _dbEngine.GetFieldPointer(_uwCodes, "chkOPolNos")
            _oPolNosF1 = _dbEngine.GetFieldPointer(_uwCodes, "oPolNosF1")
            _oPolNosT1 = _dbEngine.GetFieldPointer(_uwCodes, "oPolNosT1")
            _oPolNosF2 = _dbEngine.GetFieldPointer(_uwCodes, "oPolNosF2")
            _oPolNosT2 = _dbEngine.GetFieldPointer(_uwCodes, "oPolNosT2")
            _oPolNosF3 = _dbEngine.GetFieldPointer(_uwCodes, "oPolNosF3")
            _oPolNosT3 = _dbEngine.GetFieldPointer(_uwCodes, "oPolNosT3")
            _batchIds = _dbEngine.GetFieldPointer(_uwCodes, "batchIds")
            _uwStUse = _dbEngine.GetFieldPointer(_uwCodes, "uwStUse")
            _uwArea = _dbEngine.GetFieldPointer(_uwCodes, "uwArea")
            _polRemit = _dbEngine.GetFieldPointer(_uwCodes, "polRemit")
            _endRemit = _dbEngine.GetFieldPointer(_uwCodes, "endRemit")
            _remitPayee = _dbEngine.GetFieldPointer(_uwCodes, "remitPayee")
            _emailAddr = _dbEngine.GetFieldPointer(_uwCodes, "emailAddr")
            _remitOpt = _dbEngine.GetFieldPointer(_uwCodes, "remitOpt")
            _simoChrg = _dbEngine.GetFieldPointer(_uwCodes, "simoChrg")
            _splitRates = _dbEngine.GetFieldPointer(_uwCodes, "splitRates")

        Catch ex As Exception
            ' A bare Throw passes the original exception up with its stack trace intact.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Every string field starts as String.Empty and every numeric field, including the nullable
    ''' ones, starts as 0. A record built here therefore holds no Nothing values.
    ''' </summary>
    Private Function Initialize_Field_Values() As UWCODE
        Dim uw As New UWCODE

        uw.UWCODESID = 0
        uw.MUWCODE = String.Empty
        uw.UWNAME = String.Empty
        uw.UWSTRET1 = String.Empty
        uw.UWSTRET2 = String.Empty
        uw.UWCITY = String.Empty
        uw.UWSTATE = String.Empty
        uw.UWZIP = String.Empty
        uw.UWPHONE = String.Empty
        uw.UWPHONE2 = String.Empty
        uw.UWFAX = String.Empty
        uw.UWAGNTCODE = String.Empty
        uw.UWDOCSPATH = String.Empty
        uw.UWAUTOCNUM = String.Empty
        uw.UWCNUMSEED = String.Empty
        uw.CHKLPOLNOS = String.Empty
        uw.LPOLNOSF1 = String.Empty
        uw.LPOLNOST1 = String.Empty
        uw.LPOLNOSF2 = String.Empty
        uw.LPOLNOST2 = String.Empty
        uw.LPOLNOSF3 = String.Empty
        uw.LPOLNOST3 = String.Empty
        uw.CHKOPOLNOS = String.Empty
        uw.OPOLNOSF1 = String.Empty
        uw.OPOLNOST1 = String.Empty
        uw.OPOLNOSF2 = String.Empty
        uw.OPOLNOST2 = String.Empty
        uw.OPOLNOSF3 = String.Empty
        uw.OPOLNOST3 = String.Empty
        uw.BATCHIDS = String.Empty
        uw.UWSTUSE = String.Empty
        uw.UWAREA = String.Empty
        uw.POLREMIT = 0
        uw.ENDREMIT = 0
        uw.REMITPAYEE = String.Empty
        uw.EMAILADDR = String.Empty
        uw.REMITOPT = 0
        uw.SIMOCHRG = 0

        Return uw

    End Function

    ''' <summary>
    ''' Reads MUWCODE, UWNAME, UWSTRET1 and UWSTRET2 from the engine's current record through the
    ''' stored pointers. Every other field is set back to the same defaults Initialize_Field_Values
    ''' gives. The record must already be positioned, and the pointers must already be set.
    ''' </summary>
    Private Function Get_Field_Values() As UWCODE
        Dim uw As UWCODE = Initialize_Field_Values()

        Try
            uw.MUWCODE = Me._dbEngine.GetFieldValue_String(Me._muwCode)
            uw.UWNAME = Me._dbEngine.GetFieldValue_String(Me._uwName)
            uw.UWSTRET1 = Me._dbEngine.GetFieldValue_String(Me._uwStret1)
            uw.UWSTRET2 = Me._dbEngine.GetFieldValue_String(Me._uwStret2)
            uw.UWCITY = String.Empty
            uw.UWSTATE = String.Empty
            uw.UWZIP = String.Empty
            uw.UWPHONE = String.Empty
            uw.UWPHONE2 = String.Empty
            uw.UWFAX = String.Empty
            uw.UWAGNTCODE = String.Empty
            uw.UWDOCSPATH = String.Empty
            uw.UWAUTOCNUM = String.Empty
            uw.UWCNUMSEED = String.Empty
            uw.CHKLPOLNOS = String.Empty
            uw.LPOLNOSF1 = String.Empty
            uw.LPOLNOST1 = String.Empty
            uw.LPOLNOSF2 = String.Empty
            uw.LPOLNOST2 = String.Empty
            uw.LPOLNOSF3 = String.Empty
            uw.LPOLNOST3 = String.Empty
            uw.CHKOPOLNOS = String.Empty
            uw.OPOLNOSF1 = String.Empty
            uw.OPOLNOST1 = String.Empty
            uw.OPOLNOSF2 = String.Empty
            uw.OPOLNOST2 = String.Empty
            uw.OPOLNOSF3 = String.Empty
            uw.OPOLNOST3 = String.Empty
            uw.BATCHIDS = String.Empty
            uw.UWSTUSE = String.Empty
            uw.UWAREA = String.Empty
            uw.POLREMIT = 0
            uw.ENDREMIT = 0
            uw.REMITPAYEE = String.Empty
            uw.EMAILADDR = String.Empty
            uw.REMITOPT = 0
            uw.SIMOCHRG = 0
        Catch ex As Exception
            ' Shows the inner exception's text when there is one, otherwise the exception's own
            ' text. It then returns whatever fields were filled before the failure, with defaults
            ' for the rest.
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.ToString))
        End Try

        Return uw

    End Function

#End Region

#Region "Retrieval Functions"

    ''' <summary>
    ''' Returns UWNAME for the record whose MUWCODE key matches uwCode. It returns an empty string
    ''' when the seek does not report Success or when any step throws.
    ''' </summary>
    Public Function GetUwName(ByVal uwCode As String) As String
        Dim rtnStr As String = String.Empty

        Try
            OpenDatabase()
            Me._dbEngine.SelectTag(_uwCodes, "MUWCODE")
            ' PadSearch is given the MUWCODE field pointer so the search key is shaped to that
            ' field before the seek.
            Dim sKey As String = Me._dbEngine.PadSearch(Me._dbEngine.GetFieldPointer(Me._uwCodes, "MUWCODE"), uwCode)
            _retCode = Me._dbEngine.FindDatabase(Me._uwCodes, sKey)
            If _retCode = DbRoutines.RetCode.Success Then
                rtnStr = Me._dbEngine.GetFieldValue_String(Me._dbEngine.GetFieldPointer(Me._uwCodes, "UWNAME"))
            End If
        Catch ex As Exception
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.ToString))
        Finally
            ' Runs on success, on a failed seek and after an exception, so the handle never stays
            ' open after the call.
            CloseDatabase()
        End Try

        Return rtnStr
    End Function

    ''' <summary>
    ''' Finds an agent code by trying successively shorter keys under the MUWCODE tag: code plus
    ''' state plus area, then code plus state, then code alone. It stops at the first matched record
    ''' with a nonblank UWAGNTCODE. For example, with "A1", "TX" and "05", a matching record with a
    ''' blank agent code leads to a seek on "A1"+"TX". If that record is also blank, it seeks on
    ''' "A1" alone.
    ''' </summary>
    Public Function GetUwAgentCode(ByVal uwCode As String, ByVal uwState As String, ByVal uwArea As String) As String
        Dim rtnStr As String = String.Empty

        Try
            OpenDatabase()
            Me._dbEngine.SelectTag(_uwCodes, "MUWCODE")
            Dim sKey As String
            ' Each part is padded against its own field pointer before joining, so each part fills
            ' its own field's width and the parts line up with those fields.
            sKey = Me._dbEngine.PadSearch(Me._dbEngine.GetFieldPointer(Me._uwCodes, "MUWCODE"), uwCode) & Me._dbEngine.PadSearch(Me._dbEngine.GetFieldPointer(Me._uwCodes, "UWSTUSE"), uwState) & Me._dbEngine.PadSearch(Me._dbEngine.GetFieldPointer(Me._uwCodes, "UWAREA"), uwArea)
            _retCode = Me._dbEngine.FindDatabase(Me._uwCodes, sKey)
            If _retCode = DbRoutines.RetCode.Success Then
                rtnStr = Me._dbEngine.GetFieldValue_String(Me._dbEngine.GetFieldPointer(Me._uwCodes, "UWAGNTCODE"))

                ' A shorter key is tried only when the seek succeeded but the agent code was
                ' blank. If the full-key seek fails, no fallback happens and an empty string is
                ' returned.
                If rtnStr = String.Empty Then
                    sKey = Me._dbEngine.PadSearch(Me._dbEngine.GetFieldPointer(Me._uwCodes, "MUWCODE"), uwCode) & Me._dbEngine.PadSearch(Me._dbEngine.GetFieldPointer(Me._uwCodes, "UWSTUSE"), uwState)
                    _retCode = Me._dbEngine.FindDatabase(Me._uwCodes, sKey)
                    If _retCode = DbRoutines.RetCode.Success Then
                        rtnStr = Me._dbEngine.GetFieldValue_String(Me._dbEngine.GetFieldPointer(Me._uwCodes, "UWAGNTCODE"))

                        If rtnStr = String.Empty Then
                            ' This is the last fallback. If this record's agent code is also
                            ' blank, the empty string is returned.
                            sKey = Me._dbEngine.PadSearch(Me._dbEngine.GetFieldPointer(Me._uwCodes, "MUWCODE"), uwCode)
                            _retCode = Me._dbEngine.FindDatabase(Me._uwCodes, sKey)
                            If _retCode = DbRoutines.RetCode.Success Then
                                rtnStr = Me._dbEngine.GetFieldValue_String(Me._dbEngine.GetFieldPointer(Me._uwCodes, "UWAGNTCODE"))
                            End If
                        End If
                    End If
                End If


            End If
        Catch ex As Exception
            MsgBox(If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ex.ToString))
        Finally
            CloseDatabase()
        End Try

        Return rtnStr
    End Function

#End Region

#Region "Database Routines"

    ''' <summary>
    ''' Returns True when the engine gave back a nonzero handle, which is stored in _uwCodes for the
    ''' rest of the call.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        Dim rtn As Boolean

        _uwCodes = Me._dbEngine.OpenDatabase(_dataPath & "UWCODES.DBF")

        ' A handle of 0 means the open failed. In that case every open database of an engine this
        ' class made is closed, not just this table.
        If _uwCodes = 0 Then
            If _ownsEngine Then Me._dbEngine.CloseDatabasesAll()
            rtn = False
        Else
            rtn = True
        End If

        Return rtn

    End Function

    ''' <summary>
    ''' Closes the table only when a handle is held, then resets it to 0. A second call, or a call
    ''' after a failed open, therefore closes nothing.
    ''' </summary>
    Private Sub CloseDatabase()

        If _uwCodes <> 0 Then
            Me._dbEngine.CloseDatabase(_uwCodes)
        End If

        _uwCodes = 0

    End Sub

#End Region

    ''' <summary>
    ''' Stores the path prefix and picks the engine; no table is opened here. Passing Nothing makes
    ''' this class create and own an engine. A shared engine's other databases are never closed from
    ''' here.
    ''' </summary>
    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)

        _dataPath = dataPath

        If dbEngine Is Nothing Then
            _dbEngine = New DbRoutines()
            _ownsEngine = True
        Else
            _dbEngine = dbEngine
        End If


    End Sub


End Class

''' <summary>
''' Holds one UWCODES row as typed properties. The numeric columns are nullable, but this class
''' fills them with 0.
''' </summary>
Public Class UWCODE

    Public Property UWCODESID As Long
    Public Property MUWCODE As String
    Public Property UWNAME As String
    Public Property UWSTRET1 As String
    Public Property UWSTRET2 As String
    Public Property UWCITY As String
    Public Property UWSTATE As String
    Public Property UWZIP As String
    Public Property UWPHONE As String
    Public Property UWPHONE2 As String
    Public Property UWFAX As String
    Public Property UWAGNTCODE As String
    Public Property UWDOCSPATH As String
    Public Property UWAUTOCNUM As String
    Public Property UWCNUMSEED As String
    Public Property CHKLPOLNOS As String
    Public Property LPOLNOSF1 As String
    Public Property LPOLNOST1 As String
    Public Property LPOLNOSF2 As String
    Public Property LPOLNOST2 As String
    Public Property LPOLNOSF3 As String
    Public Property LPOLNOST3 As String
    Public Property CHKOPOLNOS As String
    Public Property OPOLNOSF1 As String
    Public Property OPOLNOST1 As String
    Public Property OPOLNOSF2 As String
    Public Property OPOLNOST2 As String
    Public Property OPOLNOSF3 As String
    Public Property OPOLNOST3 As String
    Public Property BATCHIDS As String
    Public Property UWSTUSE As String
    Public Property UWAREA As String
    ''' <summary>
    ''' Nullable, yet both Initialize_Field_Values and Get_Field_Values set it to 0, so records
    ''' built here never carry Nothing.
    ''' </summary>
    Public Property POLREMIT As Decimal?
    Public Property ENDREMIT As Decimal?
    Public Property REMITPAYEE As String
    Public Property EMAILADDR As String
    Public Property REMITOPT As Short?
    Public Property SIMOCHRG As Decimal?

End Class
