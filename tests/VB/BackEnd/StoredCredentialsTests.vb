Imports welteTix
Imports welteTix.Models.Credentials

''' <summary>
''' 010's stored partner credentials: APIFunctions.GetStoredCredentials and SaveStoredCredentials
''' through the back end stand-in (bin/BackEnd.exe on a temp store and its own port). The job runs in
''' an application domain whose config file points BrariZaAPI there, as a program's App.config does.
''' </summary>
Public Class StoredCredentialsTests

    ''' <summary>Runs in that domain: before saving, the save, after saving.</summary>
    Public Class CredentialsJob
        Inherits MarshalByRefObject

        Public Function Run() As String()
            Dim ann As New LinkCredentials With {.userName = "ann@example.com", .userPassword = "pw"}
            Dim before = APIFunctions.GetStoredCredentials(7, ann, "PropLogix")
            Dim entered As New StoredCredentialResponse With {
                .Credential = New ccLink.tblCollaborationUserCredential With {.CollabUserName = "annPL", .CollabPassword = "secret", .APIKey = "key-1"}}
            Dim saved = APIFunctions.SaveStoredCredentials(7, ann, entered, "PropLogix")
            Dim back = APIFunctions.GetStoredCredentials(7, ann, "PropLogix")
            Return {CType(before.Result, AgentConnectionsResult).ToString(), before.Credential.CollabUserName, saved.ToString(),
                    CType(back.Result, AgentConnectionsResult).ToString(), back.Credential.CollabUserName, back.Credential.CollabPassword, back.Credential.APIKey}
        End Function

        ''' <summary>Whether the back end knows the Closers' Link user, as the login screen asks it.</summary>
        Public Function UserExists(email As String) As Boolean
            Return Classes.Credentials.DoesActiveUserExist(email)
        End Function
    End Class

    <Fact>
    Public Sub SavedPartnerCredentialsComeBack()
        Dim bin = Path.GetDirectoryName(GetType(StoredCredentialsTests).Assembly.Location)
        Dim store = Path.Combine(Path.GetTempPath(), "backend-" & Guid.NewGuid().ToString("N"))
        Dim address = "http://127.0.0.1:5180/"
        Dim server = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(bin, "BackEnd.exe")}"" ""{store}"" {address}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim domain As AppDomain = Nothing
        Try
            ' Its first line says it listens; without it the job would stop at a message box.
            Assert.NotNull(server.StandardOutput.ReadLine())
            Dim config = Path.Combine(store, "job.config")
            File.WriteAllText(config, $"<configuration><appSettings><add key=""BrariZaAPI"" value=""{address}api/"" /></appSettings></configuration>")
            domain = AppDomain.CreateDomain("BackEndJob", Nothing, New AppDomainSetup With {.ApplicationBase = bin, .ConfigurationFile = config})
            Dim job = CType(domain.CreateInstanceAndUnwrap(GetType(CredentialsJob).Assembly.FullName, GetType(CredentialsJob).FullName), CredentialsJob)

            Assert.Equal({"ErrorEncounter", "", "True", "Connected", "annPL", "secret", "key-1"}, job.Run())
            ' A user whose e-mail holds a plus sign is found, as any other.
            Directory.CreateDirectory(Path.Combine(store, "users"))
            File.WriteAllText(Path.Combine(store, "users", "1.json"), "{ ""Email"": ""ann+title@example.com"", ""Active"": true }")
            Assert.True(job.UserExists("ann+title@example.com"))
        Finally
            If domain IsNot Nothing Then AppDomain.Unload(domain)
            server.Kill()
            server.WaitForExit()
            Directory.Delete(store, True)
        End Try
    End Sub

End Class
