' Translates a close-type code string into a property transaction label through one shared
' function that keeps no state.
Imports welteTix.ccMaster

Public Class TheFundOldRepublicModels

    'CPL start
    Public Shared Function getCPLPropertyTransaction(closeType As String) As String
        ' Codes match as exact text, so "01" or " 1" falls to Case Else and yields an empty
        ' string.
        Select Case closeType
            Case "0"
                Return "FHA"
            Case "1"
                Return "VA"
            Case "2"
                Return "Conventional"
            Case "3"
                Return "Cash"
            ' Code 4 gives an empty label, the same result as an unknown code.
            Case "4"
                Return ""
            Case "5"
                Return "Other"
            Case "6"
                Return "Local Agency"
            Case "7"
                Return "Public and Indian Housing"
            Case "8"
                Return "State Agency"
            Case "9"
                Return "USDA Rural Development"
            Case Else
                Return String.Empty
        End Select
    End Function

End Class
