''' <summary>
''' Small shared routines that forms import (TitleWaveDifferences numbers its levels with them).
''' </summary>
Public Module general_Misc_Functions

    ''' <summary>
    ''' Lowercase Roman numerals, as the copies in JalsaLorDifference and WFGDifferences give: 4 is
    ''' "iv", 1994 is "mcmxciv", 0 an empty string.
    ''' </summary>
    Public Function NumberToRoman(ByVal Number As Integer) As String
        Dim values() As Integer = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}
        Dim numerals() As String = {"m", "cm", "d", "cd", "c", "xc", "l", "xl", "x", "ix", "v", "iv", "i"}
        Dim roman As New System.Text.StringBuilder
        For i As Integer = 0 To values.Length - 1
            While Number >= values(i)
                roman.Append(numerals(i))
                Number -= values(i)
            End While
        Next
        Return roman.ToString
    End Function

End Module
