' Reads and writes the CUSTSCLASS.DBF table of customer-class codes through the DbRoutines engine
' passed to the constructor. Every public method opens the table, does its work and closes it
' again in its Finally block, so no handle stays open between calls. OpenDatabase stores the
' handle in _custClasses and then looks up the CUSTCLASS field pointer. Get_Field_Values and
' Set_Field_Values use that pointer to move the single text field between the current record and a
' CUSTSCLASS item. Lookups, deletes and updates select the CUSTSCLASS index tag and search it with
' a key built by PadSearch; add, delete and update rethrow engine exceptions, while both GetRecord
' overloads show them in a message box and return what they have.
Imports CALMENO.DAL.EDMX

Public Class CustsClassDAL

#Region "Global Variables, Constants and Properties"

    ''' <summary>
    ''' Engine supplied by the caller; every open, search, read and write goes through it, keyed by
    ''' table handle and field pointer.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle from OpenDatabase; 0 means no table is open, which the Finally blocks and
    ''' CloseDatabase test before closing.
    ''' </summary>
    Private _custClasses As Integer = 0
    ''' <summary>
    ''' Prefix joined directly to the file name, so it must already end with a path separator, e.g.
    ''' "data\" gives "data\CUSTSCLASS.DBF".
    ''' </summary>
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code, compared with DbRoutines.RetCode.Success after each step.
    ''' </summary>
    Private _retCode As Short = 0

    ''' <summary>
    ''' Field pointer for CUSTCLASS, fetched with the current handle and fetched again on each
    ''' OpenDatabase.
    ''' </summary>
    Private _custClass As Integer = 0

#End Region

#Region "Construstor"

    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

#End Region

#Region "Private general Proc"

    ''' <summary>
    ''' Blank item that Get_Field_Values fills, so a field not read stays an empty string rather
    ''' than Nothing.
    ''' </summary>
    Private Function Initialize_Field_Values() As CUSTSCLASS

        Dim custClassItem = New CUSTSCLASS

        custClassItem.CUSTCLASS = String.Empty

        Return custClassItem

    End Function

    Private Sub Set_Field_Pointers()

        Try
            _custClass = _dbEngine.GetFieldPointer(_custClasses, "CUSTCLASS")
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Reads the record the engine is positioned on, so callers must first position it with
    ''' TopDatabase, SkipDatabase or FindDatabase.
    ''' </summary>
    Private Function Get_Field_Values() As CUSTSCLASS
        Dim custClassItem = Initialize_Field_Values()
        Try
            custClassItem.CUSTCLASS = _dbEngine.GetFieldValue_String(_custClass)
        Catch ex As Exception
            Throw
        End Try
        Return custClassItem
    End Function

    ''' <summary>
    ''' Writes into the record being added or the locked record; it is only called between
    ''' AddRecordStart and AddRecordFinish or between LockTheRecord and UnlockTheRecord.
    ''' </summary>
    Private Sub Set_Field_Values(entItem As CUSTSCLASS)

        Try
            _dbEngine.SetFieldValue(_custClass, entItem.CUSTCLASS, FieldType.Character)
        Catch ex As Exception
            Throw
        End Try

    End Sub

#End Region

#Region "CRUD Proc"

    ''' <summary>
    ''' Appends each item in turn. Returns True if at least one append finished with Success, so
    ''' True does not mean every item was written; an empty list returns False.
    ''' </summary>
    Public Function AddRecord(entItems As List(Of CUSTSCLASS)) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Add Record 
                For Each entItem In entItems
                    _retCode = _dbEngine.AddRecordStart(_custClasses)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_custClasses)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            ret = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _custClasses = 0 Then CloseDatabase()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Returns True only when both AddRecordStart and AddRecordFinish report Success, and False
    ''' when the table cannot be opened.
    ''' </summary>
    Public Function AddRecord(entItem As CUSTSCLASS) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Add Record
                _retCode = _dbEngine.AddRecordStart(_custClasses)
                If (_retCode = DbRoutines.RetCode.Success) Then

                    Set_Field_Values(entItem)

                    _retCode = _dbEngine.AddRecordFinish(_custClasses)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        ret = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _custClasses = 0 Then CloseDatabase()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Returns False when the table cannot be opened or no match is found, and otherwise the
    ''' engine's DeleteRecord result.
    ''' </summary>
    Public Function DeleteRecord(name As String) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Delete Record
                _dbEngine.SelectTag(_custClasses, "CUSTSCLASS")
                ' The tag is selected first because FindDatabase searches the selected tag with
                ' this PadSearch key.
                Dim szCUSTCLASS As String = _dbEngine.PadSearch(_custClass, name)
                _retCode = _dbEngine.FindDatabase(_custClasses, szCUSTCLASS)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    ret = _dbEngine.DeleteRecord(_custClasses)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _custClasses = 0 Then CloseDatabase()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Walks the table in CUSTSCLASS tag order from TopDatabase until SkipDatabase stops returning
    ''' Success. An empty table yields an empty list, and an exception after some rows returns those
    ''' rows after the message box.
    ''' </summary>
    Public Function GetRecord() As List(Of CUSTSCLASS)

        Dim custClassList = New List(Of CUSTSCLASS)

        Try
            ' Open dbf
            If OpenDatabase() Then
                _dbEngine.SelectTag(_custClasses, "CUSTSCLASS")
                _retCode = _dbEngine.TopDatabase(_custClasses)
                While _retCode = DbRoutines.RetCode.Success
                    Dim custClassItem = Get_Field_Values()
                    If custClassItem IsNot Nothing Then custClassList.Add(custClassItem)
                    _retCode = _dbEngine.SkipDatabase(_custClasses)
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Close dbf
            If Not _custClasses = 0 Then CloseDatabase()
        End Try

        Return custClassList

    End Function

    ''' <summary>
    ''' Returns Nothing when the table cannot be opened, the name is not found, or an exception was
    ''' shown.
    ''' </summary>
    Public Function GetRecord(name As String) As CUSTSCLASS

        Dim _CUSTSCLASS As CUSTSCLASS = Nothing

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Get Record by Index
                _dbEngine.SelectTag(_custClasses, "CUSTSCLASS")
                Dim szCUSTSCLASS As String = _dbEngine.PadSearch(_custClass, name)
                _retCode = _dbEngine.FindDatabase(_custClasses, szCUSTSCLASS)
                If (_retCode = DbRoutines.RetCode.Success) Then
                    _CUSTSCLASS = Get_Field_Values()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' Close dbf
            If Not _custClasses = 0 Then CloseDatabase()
        End Try

        Return _CUSTSCLASS
    End Function

    ''' <summary>
    ''' Works as an upsert: a CUSTCLASS not found on the tag is appended, and a found one is locked,
    ''' rewritten and unlocked. A failed lock returns False without writing, and on the found path
    ''' the result follows the unlock return code.
    ''' </summary>
    Public Function UpdateRecord(entItem As CUSTSCLASS) As Boolean

        Dim ret As Boolean = False

        Try
            ' Open dbf
            If OpenDatabase() Then
                ' Update Record
                ' Get Record by Index
                _dbEngine.SelectTag(_custClasses, "CUSTSCLASS")
                Dim szCUSTSCLASS As String = _dbEngine.PadSearch(_custClass, entItem.CUSTCLASS)
                _retCode = _dbEngine.FindDatabase(_custClasses, szCUSTSCLASS)
                If (_retCode <> DbRoutines.RetCode.Success) Then
                    ' Add Record
                    _retCode = _dbEngine.AddRecordStart(_custClasses)
                    If (_retCode = DbRoutines.RetCode.Success) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.AddRecordFinish(_custClasses)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            ret = True
                        End If
                    End If
                Else
                    If _dbEngine.LockTheRecord(_custClasses) Then
                        Set_Field_Values(entItem)
                        _retCode = _dbEngine.UnlockTheRecord(_custClasses)
                        If (_retCode = DbRoutines.RetCode.Success) Then
                            ret = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close dbf
            If Not _custClasses = 0 Then CloseDatabase()
        End Try

        Return ret
    End Function

#End Region

#Region "Private Proc"

    ''' <summary>
    ''' Returns False and leaves _custClasses at 0 if the engine gives handle 0; field pointers are
    ''' fetched only after a successful open.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        _custClasses = _dbEngine.OpenDatabase(_dataPath & "CUSTSCLASS.DBF")

        If (_custClasses = 0) Then
            Return False
        End If

        Set_Field_Pointers()

        Return True

    End Function

    ''' <summary>
    ''' Resets the handle to 0, so a repeated close does nothing.
    ''' </summary>
    Private Sub CloseDatabase()
        If Not (_custClasses = 0) Then
            _dbEngine.CloseDatabase(_custClasses)
        End If
        _custClasses = 0
    End Sub

    ''' <summary>
    ''' "T" in either case gives True and any other text gives False; Nothing throws at ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(value As String) As Boolean
        If value.ToUpper = "T" Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Any nonzero value, negative included, gives True.
    ''' </summary>
    Private Function ConvertToBoolean(value As Integer) As Boolean
        If value = 0 Then
            Return False
        End If
        Return True
    End Function

#End Region

End Class
