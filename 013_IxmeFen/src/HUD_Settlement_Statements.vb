''' <summary>
''' Loads a branch name and address from "&lt;VariablesPath&gt;&lt;name&gt;.SSP" into the shared
''' TelteNex_Public_Variables.mybranch, creating that object if needed. Every field is blanked
''' first, so a blank name or a missing file leaves them all empty. Otherwise twelve file lines fill
''' the fields in a fixed order. Any exception, such as a file with fewer lines or a Nothing name,
''' goes to the catch, which may show a message and then calls SetBranchNameAddressEqualCompany.
''' </summary>
Public Class HUD_Settlement_Statements

    Public Shared Sub GetSettlementProviderBranchNameAddress(ByVal sSSPName As String, ByVal bDisplayError As Boolean)

        Dim sVariableFile As String = ""

        Try

            If TelteNex_Public_Variables.mybranch Is Nothing Then
                TelteNex_Public_Variables.mybranch = New Branch()
            End If
            With TelteNex_Public_Variables.mybranch
                .BranchName = String.Empty
                .BranchAgent = String.Empty
                .BranchStreet1 = String.Empty
                .BranchStreet2 = String.Empty
                .BranchCityStateZIP = String.Empty
                .BranchCity = String.Empty
                .BranchState = String.Empty
                .BranchZip = String.Empty
                .BranchCounty = String.Empty
                .BranchPhone1 = String.Empty
                .BranchPhone2 = String.Empty
                .BranchSerial = String.Empty


                If String.IsNullOrEmpty(sSSPName.Trim()) Then Exit Sub

                ' With the name "MAIN" this reads VariablesPath & "MAIN.SSP". The parts are joined
                ' directly, so VariablesPath needs its trailing separator.
                sVariableFile = TelteNex_Public_Variables.dataPath.VariablesPath & sSSPName & ".SSP"

                If IO.File.Exists(sVariableFile) Then
                    Using readFile As System.IO.StreamReader = New System.IO.StreamReader(sVariableFile)

                        ' The line order is fixed: name, agent, street 1, street 2,
                        ' city-state-ZIP, city, state, ZIP, county, phone 1, phone 2, serial. A
                        ' missing line makes ReadLine return Nothing, and Trim then throws.
                        .BranchName = readFile.ReadLine().Trim()
                        .BranchAgent = readFile.ReadLine().Trim()
                        .BranchStreet1 = readFile.ReadLine().Trim()
                        .BranchStreet2 = readFile.ReadLine().Trim()
                        .BranchCityStateZIP = readFile.ReadLine().Trim()
                        .BranchCity = readFile.ReadLine().Trim()
                        .BranchState = readFile.ReadLine().Trim()
                        .BranchZip = readFile.ReadLine().Trim()
                        .BranchCounty = readFile.ReadLine().Trim()
                        .BranchPhone1 = readFile.ReadLine().Trim()
                        .BranchPhone2 = readFile.ReadLine().Trim()
                        .BranchSerial = readFile.ReadLine().Trim()

                    End Using
                End If

            End With
        Catch ex As Exception
            If bDisplayError Then
                MessageBox.Show(sVariableFile + ": corrupt ")
            End If
            TelteNex_Public_Variables.mybranch.SetBranchNameAddressEqualCompany()
        End Try


    End Sub


End Class
