' Reads rows of VARIABLES.DBF through a DbRoutines engine and maps each one into an EDMX VARIABLE
' entity. Every public lookup first opens the file, which stores the table handle in _variables
' and refreshes the six field pointers. It then selects an index tag and walks the matching
' records while the engine returns RetCode.Success. Its Finally block closes the handle. The
' handle, the pointers and the last return code are instance fields, so they only mean something
' between OpenDatabase and CloseDatabase inside one public call. Errors are shown in a message box
' rather than raised, and the caller receives whatever was gathered up to that point.
Imports CALMENO.DAL.EDMX

Public Class VariablesDAL
    ''' <summary>
    ''' Engine passed in by the constructor; every open, search, read and close goes through it.
    ''' </summary>
    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle returned by OpenDatabase; zero means no file is open, which is why each Finally
    ''' block checks it before closing.
    ''' </summary>
    Private _variables As Integer = 0
    Private _dataPath As String = String.Empty
    ''' <summary>
    ''' Last engine return code; every loop keeps going only while it equals RetCode.Success.
    ''' </summary>
    Private _retCode As Short = 0
    ''' <summary>
    ''' Field pointers resolved from the open handle, used by GetFieldValue_String and PadSearch;
    ''' they belong to the handle that produced them and are looked up again on every open.
    ''' </summary>
    Private _shortName As Integer = 0
    Private _subFldName As Integer = 0
    Private _longName As Integer = 0
    Private _groupName As Integer = 0
    Private _dataName As Integer = 0
    Private _dataType As Integer = 0


    ''' <summary>
    ''' The file name is appended straight onto dataPath, so dataPath must already end with a path
    ''' separator.
    ''' </summary>
    Public Sub New(dataPath As String, dbEngine As DbRoutines)
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

#Region "Initialize_Field_Values"
    ''' <summary>
    ''' Starts every text property at String.Empty so the entity never carries Nothing in a field
    ''' the read does not reach.
    ''' </summary>
    Private Function Initialize_Field_Values() As VARIABLE

        Return New VARIABLE With {
                .DATANAME = String.Empty,
                .DATATYPE = String.Empty,
                .GROUPNAME = String.Empty,
                .LONGNAME = String.Empty,
                .SHORTNAME = String.Empty,
                .SUBFLDNAME = String.Empty
        }
    End Function
#End Region

#Region "Change_Variables_Field_Pointers"
    ''' <summary>
    ''' Must run after the handle is opened and before any read or PadSearch, because pointers are
    ''' looked up per handle; exceptions reach the caller unchanged.
    ''' </summary>
    Private Sub Set_Field_Pointers()

        Try
            ' Store variables field pointers 
            _shortName = _dbEngine.GetFieldPointer(_variables, "SHORTNAME")
            _subFldName = _dbEngine.GetFieldPointer(_variables, "SUBFLDNAME")
            _longName = _dbEngine.GetFieldPointer(_variables, "LONGNAME")
            _groupName = _dbEngine.GetFieldPointer(_variables, "GROUPNAME")
            _dataName = _dbEngine.GetFieldPointer(_variables, "DATANAME")
            _dataType = _dbEngine.GetFieldPointer(_variables, "DATATYPE")
        Catch ex As Exception

            Throw

        End Try

    End Sub
#End Region

#Region "Get_Field_Values"
    ''' <summary>
    ''' Copies the record the engine is positioned on, so it is only meaningful right after
    ''' TopDatabase, SkipDatabase, FindDatabase or FindDatabaseNext has returned Success.
    ''' </summary>
    Private Function Get_Field_Values() As VARIABLE

        Dim entItemReturn As VARIABLE = Initialize_Field_Values()
        Try
            ' Get the values from the record read 
            entItemReturn.DATANAME = _dbEngine.GetFieldValue_String(_dataName)
            entItemReturn.DATATYPE = _dbEngine.GetFieldValue_String(_dataType)
            entItemReturn.GROUPNAME = _dbEngine.GetFieldValue_String(_groupName)
            entItemReturn.LONGNAME = _dbEngine.GetFieldValue_String(_longName)
            entItemReturn.SHORTNAME = _dbEngine.GetFieldValue_String(_shortName)
            entItemReturn.SUBFLDNAME = _dbEngine.GetFieldValue_String(_subFldName)

        Catch ex As Exception
            Throw
        End Try
        Return entItemReturn

    End Function
#End Region

#Region "Get Record"
    ''' <summary>
    ''' Returns every record in GRPUNIQUE tag order: TopDatabase positions on the first entry and
    ''' SkipDatabase advances until a code other than Success ends the loop. If the file cannot be
    ''' opened, the list comes back empty.
    ''' </summary>
    Public Function GetRecord() As List(Of EDMX.VARIABLE)

        Dim returnData As New List(Of EDMX.VARIABLE)
        Try

            If OpenDatabase() = True Then


                'select the group unique 
                _dbEngine.SelectTag(_variables, "GRPUNIQUE")

                _retCode = _dbEngine.TopDatabase(_variables)


                While _retCode = DbRoutines.RetCode.Success 'dl_ok

                    If (Get_Field_Values() IsNot Nothing) Then

                        returnData.Add(Get_Field_Values())

                    End If

                    _retCode = _dbEngine.SkipDatabase(_variables)
                End While

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        Finally
            If _variables <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return returnData

    End Function

    ''' <summary>
    ''' Collects every record whose GROUPNAME key matches. The value is padded by PadSearch against
    ''' the GROUPNAME pointer, FindDatabase finds the first hit, and FindDatabaseNext repeats with
    ''' the same key until it stops returning Success. No match, or no file, gives an empty list.
    ''' </summary>
    Public Function GetRecord(GroupName As String) As List(Of EDMX.VARIABLE)

        Dim returnData As New List(Of EDMX.VARIABLE)

        Try

            If OpenDatabase() = True Then

                _dbEngine.SelectTag(_variables, "GROUPNAME")

                Dim searchField = _dbEngine.PadSearch(_groupName, GroupName)

                _retCode = _dbEngine.FindDatabase(_variables, searchField)

                If _retCode = DbRoutines.RetCode.Success Then
                    returnData = New List(Of EDMX.VARIABLE)
                End If

                Do While _retCode = DbRoutines.RetCode.Success 'dl_ok

                    Dim ent As VARIABLE = Get_Field_Values()

                    If (ent IsNot Nothing) Then
                        returnData.Add(ent)
                    End If

                    _retCode = _dbEngine.FindDatabaseNext(_variables, searchField)

                Loop

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        Finally
            If _variables <> 0 Then
                CloseDatabase()
            End If

        End Try

        Return returnData

    End Function

    ''' <summary>
    ''' Returns only the first record found under the LONGNAME tag. It returns Nothing when the file
    ''' cannot be opened, nothing matches, or an error is shown.
    ''' </summary>
    Public Function GetRecordbyLongName(LongName As String) As EDMX.VARIABLE

        Dim entity As VARIABLE = Nothing

        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_variables, "LONGNAME")

                Dim searchField = _dbEngine.PadSearch(_longName, LongName)
                _retCode = _dbEngine.FindDatabase(_variables, searchField)

                If _retCode = DbRoutines.RetCode.Success Then 'dl_ok
                    entity = Get_Field_Values()

                End If
                _retCode = _dbEngine.FindDatabaseNext(_variables, searchField)

            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        Finally
            If _variables <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return entity

    End Function

    ''' <summary>
    ''' Same lookup as GetRecordbyLongName, but it keeps every match in index order and returns an
    ''' empty list rather than Nothing when nothing is found.
    ''' </summary>
    Public Function GetRecordbyLongNameAll(LongName As String) As List(Of EDMX.VARIABLE)

        Dim returnData As New List(Of EDMX.VARIABLE)

        Try
            If OpenDatabase() = True Then
                _dbEngine.SelectTag(_variables, "LONGNAME")

                Dim searchField = _dbEngine.PadSearch(_longName, LongName)
                _retCode = _dbEngine.FindDatabase(_variables, searchField)

                Do While _retCode = DbRoutines.RetCode.Success
                    Dim ent As VARIABLE = Get_Field_Values()
                    If (ent IsNot Nothing) Then
                        returnData.Add(ent)
                    End If
                    _retCode = _dbEngine.FindDatabaseNext(_variables, searchField)

                Loop

            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)

        Finally
            If _variables <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return returnData

    End Function

#End Region

#Region "Open Database"
    ''' <summary>
    ''' A zero handle from the engine means the open failed; returning False makes each public
    ''' method skip its search and return its empty default.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        _variables = _dbEngine.OpenDatabase(_dataPath & "VARIABLES.DBF")

        If _variables = 0 Then
            Return False
        End If

        Set_Field_Pointers()

        Return True

    End Function
#End Region

#Region "Close Database"
    ''' <summary>
    ''' Zeroing the handle after closing keeps a second call, or the Finally check, from closing the
    ''' same handle again.
    ''' </summary>
    Private Sub CloseDatabase()

        If _variables <> 0 Then
            _dbEngine.CloseDatabase(_variables)
        End If

        _variables = 0

    End Sub
#End Region


End Class
