' Loads property type names, one per line, from PropertyTypes.dat in the databases folder,
' returning an empty list when that file does not exist.
Imports System.IO

Public Class Property_Info

    ''' <summary>
    ''' Reads the Property Type file and creates a list
    ''' </summary>
    Shared Function LoadPropertyTypes() As List(Of String)
        '
        Dim iList As New List(Of String)
        '
        If File.Exists(dataPath.DatabasesPath & "PropertyTypes.dat") Then
            '
            Using sr As StreamReader = New StreamReader(dataPath.DatabasesPath & "PropertyTypes.dat")
                Do While sr.EndOfStream = False
                    ' Lines are trimmed, and blank lines stay in the list as empty entries.
                    iList.Add(sr.ReadLine.Trim)
                Loop
            End Using
            '
        End If
        '
        Return iList
        '
    End Function
    '
End Class
