' Reads the records of DISCASSESS.DBF for one file number into EDMX.DISCASSESS entities through
' the DbRoutines engine. GetRecord opens the table with OpenDatabase, which caches the field
' pointers through Set_Field_Pointers, walks the FILENO tag with a partial key and closes the
' table in its Finally block. Errors in reading or writing fields are shown in a message box
' instead of being thrown, so a caller may get entities holding defaults or a shorter list.
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Linq

Public Class DiscAssessDAL

#Region "Private Class Members"
    Dim _dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Table handle; zero when the table is closed.
    ''' </summary>
    Dim _discAssess As Integer = 0
    Dim _dataPath As String = String.Empty


    Dim _retCode As Short = 0
    '---------------------------------------------------------------
    Dim _id As Integer = 0
    Dim _fileNo As Integer = 0
    Dim _assessName As Integer = 0
    Dim _assessKey As Integer = 0
    Dim _isEscrow As Integer = 0
    Dim _isSome As Integer = 0
#End Region


#Region "Public Class Methods"

    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)

        _dataPath = dataPath
        _dbEngine = dbEngine

    End Sub

#End Region

#Region "Private Class Methods"


    ''' <summary>
    ''' Defaults that remain when a read fails part way: ID -1, empty texts and both flags True.
    ''' </summary>
    Private Function Initialize_Field_Values() As EDMX.DISCASSESS

        Return New EDMX.DISCASSESS With {
            .ID = CLng(-1),
            .ASSESSNAME = String.Empty,
            .ASSESSKEY = String.Empty,
            .ISESCROW = True,
            .ISSOME = True
            }

    End Function

    Private Sub Set_Field_Pointers()

        Try
            _fileNo = _dbEngine.GetFieldPointer(_discAssess, "FILENO")
            '-----------------------------------------------------------
            _id = _dbEngine.GetFieldPointer(_discAssess, "ID")
            _assessName = _dbEngine.GetFieldPointer(_discAssess, "ASSESSNAME")
            _assessKey = _dbEngine.GetFieldPointer(_discAssess, "ASSESSKEY")
            _isEscrow = _dbEngine.GetFieldPointer(_discAssess, "ISESCROW")
            _isSome = _dbEngine.GetFieldPointer(_discAssess, "ISSOME")

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Flags are stored as integers, and CBool turns 0 into False and any other value into True. A
    ''' failed read is shown and the entity is still returned, e.g. if reading ASSESSKEY throws, ID
    ''' and ASSESSNAME hold the values read, ASSESSKEY stays empty and both flags stay True.
    ''' </summary>
    Private Function Get_Field_Values() As EDMX.DISCASSESS

        Dim entity As EDMX.DISCASSESS = Initialize_Field_Values()

        Try
            With entity
                .ID = _dbEngine.GetFieldValue_Integer(_id)
                .ASSESSNAME = _dbEngine.GetFieldValue_String(_assessName)
                .ASSESSKEY = _dbEngine.GetFieldValue_String(_assessKey)
                .ISESCROW = CBool(_dbEngine.GetFieldValue_Integer(_isEscrow))
                .ISSOME = CBool(_dbEngine.GetFieldValue_Integer(_isSome))

            End With

        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString(), MsgBoxStyle.OkOnly)
        End Try

        Return entity

    End Function

    ''' <summary>
    ''' Writes into the current record, and errors are shown, not passed on. ID is narrowed to
    ''' Integer, so a Long outside that range raises an overflow that ends in the message box. CInt
    ''' turns True into -1 and False into 0, which Get_Field_Values reads back as True and False.
    ''' </summary>
    Private Sub Set_Field_Values(ByVal entItem As EDMX.DISCASSESS, ByVal fileNo As String)

        Try

            fileNo = fileNo.ToUpper()

            With entItem

                'Set all of the fields with values from the given object...

                If (fileNo <> String.Empty) Then
                    _dbEngine.SetFieldValue(_fileNo, fileNo, FieldType.Character)
                End If

                If (.ID IsNot Nothing) Then
                    _dbEngine.SetFieldValue(_id, CInt(.ID.Value))
                End If

                _dbEngine.SetFieldValue(_assessName, .ASSESSNAME, FieldType.Character)
                _dbEngine.SetFieldValue(_assessKey, .ASSESSKEY, FieldType.Character)
                If entItem.ISESCROW.HasValue Then _dbEngine.SetFieldValue(_isEscrow, CInt(entItem.ISESCROW.Value))
                If entItem.ISSOME.HasValue Then _dbEngine.SetFieldValue(_isSome, CInt(entItem.ISSOME.Value))
            End With

        Catch ex As Exception
            MsgBox(If(ex.InnerException, ex).ToString(), MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Public Function GetRecord(ByVal fileNo As String) As List(Of EDMX.DISCASSESS)

        'Returns the records from the assessment database for the given file...

        Dim discAssess As New List(Of EDMX.DISCASSESS)
        Dim partialKey As String = String.Empty

        Try

            fileNo = fileNo.ToUpper()

            If OpenDatabase() Then

                ' The key is the upper-cased file number formatted by PadSearch for the FILENO
                ' field, and matches are read until FindDatabaseNext stops returning Success.
                _dbEngine.SelectTag(_discAssess, "FILENO")

                partialKey = _dbEngine.PadSearch(_fileNo, fileNo)

                _retCode = _dbEngine.FindDatabase(_discAssess, partialKey)


                Do While (_retCode = DbRoutines.RetCode.Success)

                    'Get the record data...

                    Dim record As EDMX.DISCASSESS = Get_Field_Values()

                    If record IsNot Nothing Then
                        discAssess.Add(record)
                    End If

                    'Get next record...

                    _retCode = _dbEngine.FindDatabaseNext(_discAssess, partialKey)

                Loop

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString(), MsgBoxStyle.OkOnly)

        Finally
            If ((_discAssess)) Then
                CloseDatabase()

            End If
        End Try

        Return discAssess

    End Function

    Private Function OpenDatabase() As Boolean

        ' The data path is joined directly to the file name, so it needs a trailing separator; a
        ' zero handle means the open failed.
        _discAssess = _dbEngine.OpenDatabase(_dataPath + "DISCASSESS.DBF")

        If (_discAssess = 0) Then
            Return False
        End If

        Set_Field_Pointers()

        Return True

    End Function

    Private Sub CloseDatabase()

        If _discAssess Then
            _dbEngine.CloseDatabase(_discAssess)
        End If

        ' Set back to zero so the Finally check in GetRecord sees the table as closed.
        _discAssess = 0

    End Sub

#End Region

End Class
