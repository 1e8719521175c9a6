''' <summary>
''' Converts a key-press character code to its upper-case character code.
''' </summary>
Module Form_Control_Routines

    Public Function UpperCaseAscii(ByVal iKeyPressAscii As Int16) As Int16
        Return Asc(UCase(Chr(iKeyPressAscii)))
    End Function

End Module
