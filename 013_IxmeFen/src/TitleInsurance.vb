''' <summary>
''' Turns a title policy type code into its display name and gives the path of the title-insurance
''' rebates list file. Codes 1 to 13 each have a fixed name; for example, 3 gives "Owners Policy"
''' and 12 gives "Refinance Loan Policy". Any other code, including 0 or a negative one, gives an
''' empty string. The rebates file sits in the configured databases folder under a fixed name.
''' </summary>
Public Class TitleInsurance

    Public Sub New()
    End Sub

    Public Shared Function PolicyTypeCodeDescription(typeCode As Integer) As String
        Select Case typeCode
            Case 1
                Return "Mortgage Policy"

            Case 2
                Return "Mortgage Timeshare"

            Case 3
                Return "Owners Policy"

            Case 4
                Return "Owners Timeshare"

            Case 5
                Return "Simultaneous - Owners & Leasehold"

            Case 6
                Return "Simultaneous - 2 Owners"

            Case 7
                Return "Simultaneous Issue"

            Case 8
                Return "Substitution"

            Case 9
                Return "Construction"

            Case 10
                Return "Mortgage Policy at Owners Rates"

            Case 11
                Return "2nd Mortgage at 2nd Rates"

            Case 12
                Return "Refinance Loan Policy"

            Case 13
                Return "2nd Mtg Policy with Owners and 1st Mtg"

            Case Else
                Return String.Empty

        End Select
    End Function

    Public Shared Function TitleInsuranceRebatesListsFileName() As String
        Return TelteNex_Public_Variables.dataPath.DatabasesPath & "Lists - TitleInsuranceRebates.dat"
    End Function

End Class
