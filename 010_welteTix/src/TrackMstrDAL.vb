' Reads track master entries from TRACKMSTR.DBF, either one by its code or all of them in name
' order, through a DbRoutines engine that is passed in or created here. Each public method opens
' the table, which also resolves the field pointers. It then reads through Get_Field_Values and
' closes the table in a Finally block. Whether the engine was created here decides how much a
' failed open closes.
Imports welteTix.ccLink
Public Class TrackMstrDAL

    Private _dbEngine As DbRoutines = Nothing
    Private _trackMstr As Int32 = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Int16 = 0
    ''' <summary>
    ''' Set only when the constructor creates the engine; OpenDatabase reads it.
    ''' </summary>
    Private _ownsEngine As Boolean = False

    Private _trakCode As Int32 = 0
    Private _trakName As Int32 = 0
    Private _trakOrder As Int32 = 0
    Private _defManager As Int32 = 0
    Private _defDays As Int32 = 0
    Private _defHours As Int32 = 0
    Private _showInf As Int32 = 0

    ''' <summary>
    ''' With no engine given, the class creates its own. Otherwise the caller's engine is shared,
    ''' and a failed OpenDatabase leaves its other tables open.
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

    ''' <summary>
    ''' Starting values for a read; Get_Field_Values then overwrites every member.
    ''' </summary>
    Private Function Initialize_Field_Values() As TRACKMSTR
        Return New TRACKMSTR With {
            .TRAKCODE = String.Empty,
            .TRAKNAME = String.Empty,
            .TRAKORDER = 0,
            .DEFMANGER = 0,
            .DEFDAYS = 0,
            .DEFHOURS = 0,
            .SHOWINF = False
        }
    End Function

    Private Sub Set_Field_Pointers()
        Try
            _trakCode = _dbEngine.GetFieldPointer(_trackMstr, "TRAKCODE")
            _trakName = _dbEngine.GetFieldPointer(_trackMstr, "TRAKNAME")
            _trakOrder = _dbEngine.GetFieldPointer(_trackMstr, "TRAKORDER")
            _defManager = _dbEngine.GetFieldPointer(_trackMstr, "DEFMANGER")
            _defDays = _dbEngine.GetFieldPointer(_trackMstr, "DEFDAYS")
            _defHours = _dbEngine.GetFieldPointer(_trackMstr, "DEFHOURS")
            _showInf = _dbEngine.GetFieldPointer(_trackMstr, "SHOWINF")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the record the engine currently points at, so it must follow a successful find, top or
    ''' skip on an open table.
    ''' </summary>
    Private Function Get_Field_Values() As TRACKMSTR
        Dim entItem As TRACKMSTR = Initialize_Field_Values()
        Try
            With entItem
                .TRAKCODE = _dbEngine.GetFieldValue_String(_trakCode)
                .TRAKNAME = _dbEngine.GetFieldValue_String(_trakName)
                .TRAKORDER = _dbEngine.GetFieldValue_Integer(_trakOrder)
                .DEFMANGER = _dbEngine.GetFieldValue_Integer(_defManager)
                .DEFDAYS = _dbEngine.GetFieldValue_Integer(_defDays)
                .DEFHOURS = _dbEngine.GetFieldValue_Integer(_defHours)
                .SHOWINF = _dbEngine.GetFieldValue_Integer(_showInf)
            End With
        Catch ex As Exception
            Throw
        End Try

        Return entItem
    End Function

    ''' <summary>
    ''' Walks the whole table in TRAKNAME tag order, starting from TopDatabase and skipping one
    ''' record at a time until a call returns something other than Success. The caller must open the
    ''' table first, since nothing here opens or closes it.
    ''' </summary>
    Private Function Get_Field_Values_All() As List(Of TRACKMSTR)
        Dim items As New List(Of TRACKMSTR)
        Try
            _dbEngine.SelectTag(_trackMstr, "TRAKNAME")

            _retCode = _dbEngine.TopDatabase(_trackMstr)
            Do While (_retCode = DbRoutines.RetCode.Success)
                Dim entItem As TRACKMSTR = Get_Field_Values()
                If Not entItem Is Nothing Then
                    items.Add(entItem)
                End If
                _retCode = _dbEngine.SkipDatabase(_trackMstr, 1)
            Loop
        Catch ex As Exception
            Throw
        End Try

        Return items
    End Function

#Region "Search and Retrieval Routines"

    ''' <summary>
    ''' Looks up one code in the TRAKCODE tag. When the code is not found, a bare New TRACKMSTR is
    ''' returned instead of Nothing or the Initialize_Field_Values defaults. The table is closed in
    ''' Finally.
    ''' </summary>
    Public Function GetRecord(ByVal trackCode As String) As TRACKMSTR
        OpenDatabase()
        Dim items As TRACKMSTR = Nothing
        Try
            _dbEngine.SelectTag(_trackMstr, "TRAKCODE")
            Dim accessStr As String = _dbEngine.PadSearch(_trakCode, trackCode)
            _retCode = _dbEngine.FindDatabase(_trackMstr, accessStr)
            If _retCode = DbRoutines.RetCode.Success Then
                items = Get_Field_Values()
            Else
                items = New TRACKMSTR
            End If
        Catch ex As Exception
            Throw
        Finally
            CloseDatabase()
        End Try
        Return items
    End Function

    Public Function GetTrackMstr() As List(Of TRACKMSTR)

        ' The Finally closes the table even when the read throws, and the list comes back in
        ' TRAKNAME order.
        OpenDatabase()
        Try
            Return Get_Field_Values_All()
        Finally
            CloseDatabase()
        End Try

    End Function

#End Region


#Region "Private Functions"

    ''' <summary>
    ''' If the open fails, every table on an engine this class made is closed; a shared engine keeps
    ''' the tables that other classes opened through it.
    ''' </summary>
    Private Function OpenDatabase() As Boolean
        _trackMstr = _dbEngine.OpenDatabase(_dataPath + "TRACKMSTR.DBF")
        If (_trackMstr = Nothing) Then
            If _ownsEngine Then _dbEngine.CloseDatabasesAll()
            Return False
        Else
            Set_Field_Pointers()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Resetting the handle to zero keeps a repeated close from reaching the engine.
    ''' </summary>
    Private Sub CloseDatabase()
        If (_trackMstr <> Nothing) Then _dbEngine.CloseDatabase(_trackMstr)
        _trackMstr = Nothing
    End Sub

#End Region

End Class
