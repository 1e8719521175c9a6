' Lists and adds instrument names in RECINSTRUM.DBF through the shared DbRoutines engine. Each
' public call opens the table, resolves the INSTRUMENT column pointer, walks or appends rows, and
' closes the table in a Finally block.
Imports System.Windows.Forms


Public Class RecInstrumDAL

    Private _dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Table handle, where 0 means closed; the Finally blocks close only a nonzero handle.
    ''' </summary>
    Private _recInstrum As Integer = 0
    Private _dataPath As String = String.Empty
    Private _retCode As Short = 0

    'Database Field Pointers...
    Private _recInstrumID As Integer = 0
    Private _instrument As Integer = 0
    Private _clientID As Integer = 0

    Public Sub New(dataPath As String, dbEngine As DbRoutines)

        _dataPath = dataPath
        _dbEngine = dbEngine

    End Sub
    Private Function Initialize_Field_Values() As EDMX.RECINSTRUM

        Return New EDMX.RECINSTRUM With {
            .INSTRUMENT = String.Empty
        }

    End Function
    ''' <summary>
    ''' Only the INSTRUMENT pointer is resolved here, and OpenDatabase calls this on every open.
    ''' </summary>
    Private Sub Set_Field_Pointers()
        Try
            _instrument = _dbEngine.GetFieldPointer(_recInstrum, "INSTRUMENT")
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Function Get_Field_Values() As EDMX.RECINSTRUM
        Dim results As EDMX.RECINSTRUM = Initialize_Field_Values()
        Try
            results.INSTRUMENT = _dbEngine.GetFieldValue_String(_instrument)
        Catch ex As Exception
            Throw
        End Try
        Return results
    End Function
    Private Function Set_Field_Values(entRecInstrum As EDMX.RECINSTRUM) As Integer
        Try
            _dbEngine.SetFieldValue(_instrument, entRecInstrum.INSTRUMENT)
        Catch ex As Exception
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Returns one entry per row. It starts at TopDatabase and steps one row at a time with
    ''' SkipDatabase until a non-success code. An empty list means either no rows or a failed open.
    ''' </summary>
    Public Function GetRecord() As List(Of EDMX.RECINSTRUM)

        Dim results As New List(Of EDMX.RECINSTRUM)
        Dim tmpResult As EDMX.RECINSTRUM

        Try

            If OpenDatabase() Then

                ' The tag is selected before TopDatabase, so the walk from the top and each skip
                ' run under it.
                _dbEngine.SelectTag(_recInstrum, "Instrument")

                _retCode = _dbEngine.TopDatabase(_recInstrum)

                While _retCode = DbRoutines.RetCode.Success

                    tmpResult = Get_Field_Values()

                    If tmpResult IsNot Nothing Then
                        results.Add(tmpResult)
                    End If

                    _retCode = _dbEngine.SkipDatabase(_recInstrum, 1)

                End While

            End If

        Catch ex As Exception
            Throw
        Finally
            If _recInstrum <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return results

    End Function
    ''' <summary>
    ''' Appends one row holding Instrument. Returns True only when AddRecordFinish reports success,
    ''' and False when the open or AddRecordStart fails.
    ''' </summary>
    Public Function AddRecord(Instrument As String) As Boolean

        AddRecord = False

        Try

            If OpenDatabase() Then

                _retCode = _dbEngine.AddRecordStart(_recInstrum)

                If _retCode = DbRoutines.RetCode.Success Then

                    Dim entRecInstrum As New EDMX.RECINSTRUM
                    entRecInstrum.INSTRUMENT = Instrument
                    Set_Field_Values(entRecInstrum)

                    _retCode = _dbEngine.AddRecordFinish(_recInstrum)

                    If _retCode = DbRoutines.RetCode.Success Then AddRecord = True

                End If

            End If

        Catch ex As Exception
            AddRecord = False
            Throw
        Finally
            If _recInstrum <> 0 Then
                CloseDatabase()
            End If
        End Try

        Return AddRecord

    End Function
    ''' <summary>
    ''' Opens the file on every call without checking for an existing handle, then resolves the
    ''' pointer. Returns False when the engine gives back 0.
    ''' </summary>
    Private Function OpenDatabase() As Boolean

        _recInstrum = _dbEngine.OpenDatabase(_dataPath & "RECINSTRUM.DBF")

        If _recInstrum = 0 Then

            Return False

        End If

        Set_Field_Pointers()

        Return True

    End Function
    Private Sub CloseDatabase()

        If _recInstrum <> 0 Then
            _dbEngine.CloseDatabase(_recInstrum)
        End If

        _recInstrum = 0

    End Sub
End Class
