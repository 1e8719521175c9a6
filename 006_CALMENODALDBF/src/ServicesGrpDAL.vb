Imports System.IO
Imports CALMENO.DAL.EDMX
''' <summary>
''' Each public method opens SERVICEGRP.DBF, does its work and closes it in Finally. Errors are
''' shown in a message box and the method returns an empty list or False.
''' </summary>
Public Class ServicesGrpDAL


    Private _dbEngine As DbRoutines = Nothing
    Private _servicesGrp As Integer = 0

    Dim _dataPath As String = String.Empty
    Private _retCode As Short = 0
    Dim _code As Integer = 0
    Dim _grpNumber As Integer = 0
    Dim _useInComm As Integer = 0


    Public Sub New(ByVal dataPath As String, ByVal dbEngine As DbRoutines)
        'Iniialize Data Path And Database Engine
        _dataPath = dataPath
        _dbEngine = dbEngine
    End Sub

    'Create An Instance Of An Entity Object*******************************************************
    Private Function Initialize_Field_Values() As SERVICEGRP

        Return New SERVICEGRP With {.CODE = String.Empty,
                                 .grpnumber = 0,
                                 .USEINCOMM = False
                                 }
    End Function


    'Set The Field Pointers To Speed Up The Get & Put Calls***************************************
    Private Sub Set_Field_Pointers()

        Try
            _code = _dbEngine.GetFieldPointer(_servicesGrp, "CODE")
            _grpNumber = _dbEngine.GetFieldPointer(_servicesGrp, "GRPNUMBER")
            _useInComm = _dbEngine.GetFieldPointer(_servicesGrp, "USEINCOMM")

        Catch ex As Exception
            Throw
        End Try

    End Sub

    'Moving Data From The Physical Fields To The Dataset*******************************************
    Private Function Get_Field_Values() As SERVICEGRP

        Dim entItem As SERVICEGRP = Initialize_Field_Values()

        Try

            entItem.CODE = _dbEngine.GetFieldValue_String(_code)
            ' GRPNUMBER is read as a string and converted with CInt. A blank or non-numeric value
            ' throws, which ends GetRecord with only the groups read before it.
            entItem.grpnumber = CInt(_dbEngine.GetFieldValue_String(_grpNumber))
            entItem.USEINCOMM = _dbEngine.GetFieldValue_Boolean(_useInComm)

        Catch ex As Exception
            Throw
        End Try

        Return entItem

    End Function

    'Moving Data From THe Dataset To The Physical Fields******************************************
    Private Sub Set_Field_Values(ByVal entItem As SERVICEGRP)

        Try
            With entItem

                _dbEngine.SetFieldValue(_code, .CODE)
                ' grpnumber and USEINCOMM are passed as their own types, not converted to strings
                ' first.
                _dbEngine.SetFieldValue(_grpNumber, .grpnumber)
                _dbEngine.SetFieldValue(_useInComm, .USEINCOMM)

            End With
        Catch ex As Exception
            Throw
        End Try

    End Sub

    'Get The Record******************************************************************************
    Public Function GetRecord() As List(Of SERVICEGRP)

        Dim records As List(Of SERVICEGRP) = New List(Of SERVICEGRP)


        'Setting local variables
        Dim entItem As SERVICEGRP

        Try

            'Open Database
            If OpenDatabase() = True Then

                'Select The Indexed Tag "CODE".
                _dbEngine.SelectTag(_servicesGrp, "CODE")

                'Find The First Record
                _retCode = _dbEngine.TopDatabase(_servicesGrp)

                'Loop Until Return Code Is Not Zero
                Do While _retCode = DbRoutines.RetCode.Success

                    entItem = Get_Field_Values()
                    If entItem IsNot Nothing Then
                        records.Add(entItem)
                    End If

                    'Get Next Record
                    _retCode = _dbEngine.SkipDatabase(_servicesGrp, 1)

                Loop

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            'Close Database
            If _servicesGrp <> 0 Then CloseDatabase()
        End Try

        Return records

    End Function

    'Add The Record******************************************************************************
    Public Function AddRecord(ByVal entItem As SERVICEGRP) As Boolean

        AddRecord = False

        Try

            'Open Database
            If OpenDatabase() Then

                'Start The Add Record Process
                _retCode = _dbEngine.AddRecordStart(_servicesGrp)

                'Check The Return Code
                If _retCode = DbRoutines.RetCode.Success Then

                    'Fill The Dataset Areas With Data
                    Call Set_Field_Values(entItem)

                    'Finish The Add Record Process
                    _retCode = _dbEngine.AddRecordFinish(_servicesGrp)

                    'Check The Return Code
                    If _retCode = DbRoutines.RetCode.Success Then
                        ' Any nonzero finish code, a duplicate included, just leaves the result
                        ' False.
                        AddRecord = True
                    End If

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            'Close Database
            If _servicesGrp <> 0 Then CloseDatabase()
        End Try

    End Function


    'Open The Database***************************************************************************
    Private Function OpenDatabase() As Boolean

        ' _dataPath must end with a path separator, because the file name is appended directly.
        _servicesGrp = _dbEngine.OpenDatabase(_dataPath & "SERVICEGRP.DBF")

        If _servicesGrp = 0 Then
            OpenDatabase = False
        Else
            ' The handle is stored before the field pointers are read, so Finally still closes the
            ' table if a lookup throws.
            Set_Field_Pointers()
            OpenDatabase = True
        End If

    End Function

    'Close The Database**************************************************************************
    Private Sub CloseDatabase()

        'Close The Database
        If _servicesGrp <> 0 Then _dbEngine.CloseDatabase(_servicesGrp)
        ' Reset to zero so later handle checks find no open table.
        _servicesGrp = 0

    End Sub


    ''' <summary>
    ''' "T" in either case gives True, and any other text gives False. A Nothing value throws on
    ''' ToUpper.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As String) As Boolean
        If value.ToUpper = "T" Then
            Return True
        Else
            Return False

        End If
    End Function
    ''' <summary>
    ''' Zero gives False, and any other value, negative ones included, gives True.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal value As Integer) As Boolean
        If value = 0 Then
            Return False
        Else
            Return True

        End If
    End Function

End Class
