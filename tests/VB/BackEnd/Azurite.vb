Imports Microsoft.WindowsAzure.Storage

''' <summary>
''' Azurite's blob service as the README's "Azure storage for runs" starts it (installed at ~/.azurite,
''' the suite's account), on the test's own port and folder, with the containers the README makes; a
''' GatewayRun given its port answers it from GetAzureAccountInfo. Upload puts a file in as the README's
''' templates step does.
''' </summary>
Public NotInheritable Class Azurite
    Implements IDisposable

    Public ReadOnly Port As Integer
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "azurite-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly server As Process
    Private ReadOnly blobs As Blob.CloudBlobClient

    Public Sub New(port As Integer)
        Me.Port = port
        Dim main = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".azurite/node_modules/azurite/dist/src/blob/main.js")
        Dim start As New ProcessStartInfo("node", $"""{main}"" --blobHost 127.0.0.1 --blobPort {port} --location ""{folder}"" --silent") With {.UseShellExecute = False}
        start.EnvironmentVariables("AZURITE_ACCOUNTS") = "enterprise:ZW50ZXJwcmlzZS1sb2NhbC1rZXk="
        server = Process.Start(start)
        blobs = CloudStorageAccount.Parse($"DefaultEndpointsProtocol=https;AccountName=enterprise;BlobEndpoint=http://127.0.0.1:{port}/enterprise;AccountKey=ZW50ZXJwcmlzZS1sb2NhbC1rZXk=").CreateCloudBlobClient()
        Dim limit = Date.Now.AddSeconds(30)
        For Each name In {"docs", "backup"}
            Do
                Try
                    blobs.GetContainerReference(name).CreateIfNotExists()
                    Exit Do
                Catch ex As StorageException When Date.Now < limit AndAlso Not server.HasExited
                    Threading.Thread.Sleep(200) ' still starting
                End Try
            Loop
        Next
    End Sub

    ''' <summary>Puts a file in the container (docs unless given) under the name given (e.g. Templates/BuyerInformationSheet.docx).</summary>
    Public Sub Upload(name As String, file As String, Optional container As String = "docs")
        Dim target = blobs.GetContainerReference(container)
        target.CreateIfNotExists()
        target.GetBlockBlobReference(name).UploadFromFile(file)
    End Sub

    ''' <summary>
    ''' The back end's stand-in (bin/BackEnd.exe) on the store and address given; with blobPort, a copy in the store
    ''' (its libraries found in bin) whose config, which its GetAzureAccountInfo answers from, names the Azurite on that port.
    ''' </summary>
    Public Shared Function BackEnd(bin As String, store As String, address As String, blobPort As Integer) As ProcessStartInfo
        Dim exe = Path.Combine(bin, "BackEnd.exe")
        If blobPort <> 0 Then
            Directory.CreateDirectory(store)
            exe = Path.Combine(store, "BackEnd.exe")
            IO.File.Copy(Path.Combine(bin, "BackEnd.exe"), exe)
            IO.File.WriteAllText(exe & ".config", IO.File.ReadAllText(Path.Combine(bin, "BackEnd.exe.config")).Replace("127.0.0.1:10000", "127.0.0.1:" & blobPort))
        End If
        Dim start As New ProcessStartInfo("mono", $"""{exe}"" ""{store}"" {address}") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("MONO_PATH") = bin
        Return start
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
        Directory.Delete(folder, True)
    End Sub

End Class
