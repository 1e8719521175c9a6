''' <summary>
''' Resolves the folder for the XML settings files: the default is a folder under local application
''' data, overridden by the first line of ccAzure.dat beside the assembly plus the user name.
''' </summary>
Public Class Helper


    Public Shared Function GetSettingsFolder() As String
        Dim _SettingsFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\TelteNex\"
        Try
            Dim sUseAzure = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location) & "\ccAzure.dat"
            ' The override's first line is concatenated directly, so it must end with a path
            ' separator.
            If IO.File.Exists(sUseAzure) AndAlso IO.File.ReadLines(sUseAzure).First.Trim <> String.Empty Then
                _SettingsFolder = String.Format("{0}{1}\", IO.File.ReadLines(sUseAzure).First, Environment.UserName)
            End If
        Catch ex As Exception
            ' On failure it shows the message and still returns the default folder.
            MessageBox.Show("Error: " & ex.Message)
        End Try
        Return _SettingsFolder
    End Function
End Class
