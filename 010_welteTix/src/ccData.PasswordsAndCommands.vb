Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports welteTix.Models.Credentials

''' <summary>
''' The members of ccData that its callers use and no piece held: the password cipher of the
''' branch settings, the per-file sync that the program commands and the update worker run, and
''' the Patriot Search and Shipping Labels commands (40 and 42) of StartProgram.
''' </summary>
Partial Public Class ccData

#Region "Stored passwords"

    ' Fixed salt of the branch-settings cipher; the key also takes the text passed with the value
    ' (the Closers' Link user name, or String.Empty for company-wide passwords).
    Private Shared ReadOnly PasswordSalt As Byte() = Encoding.ASCII.GetBytes("welteTix.ccData")

    ''' <summary>
    ''' The password as it is stored in the settings (base64 of AES); Decrypt with the same key
    ''' gives it back. An empty password stays empty.
    ''' </summary>
    Public Function Encrypt(plainText As String, key As String) As String
        If String.IsNullOrEmpty(plainText) Then Return String.Empty
        Using aes As Aes = PasswordCipher(key)
            Dim data As Byte() = Encoding.UTF8.GetBytes(plainText)
            Return Convert.ToBase64String(aes.CreateEncryptor().TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    Public Function Decrypt(cipherText As String, Optional key As String = "") As String
        If String.IsNullOrEmpty(cipherText) Then Return String.Empty
        Using aes As Aes = PasswordCipher(key)
            Dim data As Byte() = Convert.FromBase64String(cipherText)
            Return Encoding.UTF8.GetString(aes.CreateDecryptor().TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    Private Shared Function PasswordCipher(key As String) As Aes
        Dim aes As Aes = Aes.Create()
        Using derive As New Rfc2898DeriveBytes("ccData" & key, PasswordSalt, 1000)
            aes.Key = derive.GetBytes(32)
            aes.IV = derive.GetBytes(16)
        End Using
        Return aes
    End Function

#End Region

#Region "File sync"

    ''' <summary>
    ''' Pushes the file's local records to the service (frmEscrowOffReport.SaveCCMaster), then runs
    ''' the escrow checks and order-entry steps that read the agency and bank code of the program's
    ''' arguments, and logs the result under the user's friendly name in LOGS\fileNo.xml.
    ''' </summary>
    Private Function SaveCCMaster(threadParams As ThreadParameters, dbEngine As DbRoutines) As String
        Dim result As String = frmEscrowOffReport.SaveCCMaster(threadParams.clientId, threadParams.clientNo, threadParams.fileNo.Trim, threadParams.dataPath, dbEngine)
        DoChecksExist(threadParams, dbEngine)
        IsOEFile(threadParams, dbEngine)
        UpdateLog("Sync", result, threadParams)
        Return result
    End Function

#End Region

#Region "Services gateway sections"

    Private Function StartPatriotSearch(args As String(), clientId As Integer, ccMasterId As Long) As String
        Return StartGatewaySection(args, clientId, ccMasterId, "Patriot Search", "Patriot")
    End Function

    Private Function StartShippingLabels(args As String(), clientId As Integer, ccMasterId As Long) As String
        Return StartGatewaySection(args, clientId, ccMasterId, "Shipping Labels", "Shipping")
    End Function

    ' As StartLienSearch: records the use, opens the services gateway on the section and returns
    ' its ErrorDesc.
    Private Function StartGatewaySection(args As String(), clientId As Integer, ccMasterId As Long, usage As String, section As String) As String
        Dim result As String = "**ERROR**"
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        Dim dbEngine As DbRoutines = Nothing
        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(args(2))

            Using cc As New ccLink.TelteNexClient()
                cc.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, usage, creds.userName)
            End Using

            Using fr As New MainForm()
                fr.Args = args
                fr.SelectedSection = section
                fr.DbEngine = dbEngine
                fr.ClientId = clientId
                fr.Creds = creds
                fr.CcMasterId = ccMasterId
                fr.ShowDialog()
                result = fr.ErrorDesc
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If

        Return result
    End Function

#End Region

End Class
