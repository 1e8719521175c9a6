' Reads inactive bank codes from a file, and packs, advances and unpacks accounting periods stored
' as one integer, year*10000 + month*100 + day.
Imports System.IO

Public Class EscrowDatePeriods
    Public nInactiveBankCodes As Int16
    Public sInactiveBankIDCodes() As String
    Public InactiveBankIDCodes As List(Of String)

    Public Shared Function InactiveBankCodesFileName() As String
        'File path for the Inactive Bank 
        Return TelteNex_Public_Variables.dataPath.EscrowPath & "Inactive Banks.dat"
    End Function
    ''' <summary>
    ''' Each line of the file becomes one code, blank lines included. A missing file gives an empty
    ''' list, not an error.
    ''' </summary>
    Public Shared Function GetBankCodesInactive() As List(Of String)
        Dim inactiveBankCodes As New List(Of String)
        Dim fName As String = InactiveBankCodesFileName()
        If File.Exists(fName) Then
            inactiveBankCodes = File.ReadAllLines(fName).ToList
        End If

        Return inactiveBankCodes
    End Function
    Function CalcAccountingPeriod(ByRef nYR As Integer, ByRef nMO As Integer, ByRef nDA As Integer) As Integer
        Dim nReturn As Integer
        nReturn = (nYR * 10000) + (nMO * 100) + nDA
        Return nReturn

    End Function

    ''' <summary>
    ''' Example: year 5, month 12, day 3 rolls over to month 1 of year 6, giving 60103; the day is
    ''' carried over unchanged.
    ''' </summary>
    Function NextAccountingPeriod(ByRef nYR As Integer, ByRef nMO As Integer, ByRef nDA As Integer) As Integer
        Dim nReturn As Integer
        Dim nMONow As Integer
        Dim nYRNow As Integer
        nMONow = nMO + 1
        nYRNow = nYR
        If nMONow > 12 Then
            nMONow = 1
            nYRNow = nYRNow + 1
        End If
        nReturn = (nYRNow * 10000) + (nMONow * 100) + nDA
        Return nReturn

    End Function
    ''' <summary>
    ''' Reverses the packing by writing back through the ByRef arguments. For example, 51203 gives
    ''' year 5, month 12, day 3; this holds only while the month and the day are each below 100.
    ''' </summary>
    Sub MMDDYYfromAccountingPeriod(ByRef nMO As Integer, ByRef nDA As Integer, ByRef nYR As Integer, ByRef acctPeriod As Integer)
        nYR = acctPeriod \ 10000
        nMO = (acctPeriod - (nYR * 10000)) \ 100
        nDA = (acctPeriod - ((nYR * 10000) + (nMO * 100)))
    End Sub
End Class
