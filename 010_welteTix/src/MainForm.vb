' Sets up the main window. On load it hides the command bars' customize menus, gives the status
' labels the status strip's colors, builds a two-item partner context menu, starts a background
' check for cloud documents, shows the user name and loads partners. If partner loading leaves
' ErrorDesc other than "**SUCCESS**", the form hides itself after loading. When shown, the form
' moves up by half of any height it gained after load. Two helpers ask the web API about a client
' and turn the text reply into a Boolean.
Imports System.ComponentModel
Imports System.Net
Imports welteTix.FileUpload.Api
Imports welteTix.Models.WelteTix
Imports welteTix.Models.Credentials

Partial Public Class MainForm

#Region "Fields"

    Public SelectedSection As String = String.Empty
    Public Args As String()
    ''' <summary>
    ''' Load compares this to the literal "**SUCCESS**" after GetPartners, and any other value hides
    ''' the form.
    ''' </summary>
    Public ErrorDesc As String = "**SUCCESS**"
    ''' <summary>
    ''' Load reads userName from this, so it must be assigned before the form loads.
    ''' </summary>
    Public Creds As LinkCredentials = Nothing
    Public DbEngine As DbRoutines = Nothing
    Public ClientId As Integer = Nothing
    Public CcMasterId As Long = Nothing

    Private wfgCount As Integer = Nothing
    Private _credsCollab As StoredCredentialResponse = Nothing
    Private _docsInCloud As Boolean = Nothing
    Private _errMessageSync As String = "Your file is in the process of being synched up. Please try again in a few minutes."
    ''' <summary>
    ''' Load overwrites this with the final height, and Shown uses that value as its reference.
    ''' </summary>
    Private formHeight As Integer = Me.Size.Height

#End Region

    Private WithEvents c As New ContextMenu

    Private WithEvents _docsInCloudThread As New BackgroundWorker

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Form events"

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        AddHandler RadCommandBar1.CustomizeContextMenu.DropDownOpening, AddressOf CancelEventHandler_DropDownOpening
        AddHandler RadCommandBar2.CustomizeContextMenu.DropDownOpening, AddressOf CancelEventHandler_DropDownOpening

        Me.RadLabel1.BackColor = Me.RadStatusStrip1.BackColor
        Me.RadLabel1.ForeColor = Me.RadStatusStrip1.ForeColor
        Me.RadLabel2.BackColor = Me.RadStatusStrip1.BackColor
        Me.RadLabel2.ForeColor = Me.RadStatusStrip1.ForeColor

        Dim item As System.Windows.Forms.MenuItem = New MenuItem()
        item.Text = "Remove partner from preferred list"
        AddHandler item.Click, AddressOf itm_Click
        c.MenuItems.Add(item)

        ' A "-" caption adds a separator line between the two items.
        c.MenuItems.Add("-")

        item = New MenuItem
        item.Text = "Show all partners"
        AddHandler item.Click, AddressOf itm_Click
        c.MenuItems.Add(item)

        Using New WaitCursor

            '***************************
            ' check for any stored docsInCloud
            _docsInCloudThread.RunWorkerAsync()

            Me.uxUserNameStatusLabel.Text = "Closers' Link User:"
            Me.uxUserName.Text = Me.Creds.userName

            Me.GetPartners(False)

            If Not Me.ErrorDesc = "**SUCCESS**" Then
                ' BeginInvoke queues Hide to run after the Load handler returns, not inside it.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Hide))
            End If
        End Using

        formHeight = Me.Size.Height

    End Sub

    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            If Me.Size.Height > formHeight Then
                ' If the height grew from 400 to 500, the form moves up 50 pixels, so it stays
                ' centred on where it started.
                Me.Location = New Point(Me.Location.X, Me.Location.Y - Convert.ToInt32((Me.Size.Height - formHeight) / 2))
            End If
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "Methods"

    Private Function IsOmegaClient(clientIdToCheck As Integer) As Boolean
        Dim retVal = False
        Try
            Dim request = WebRequest.Create(APIFunctions.MakeRequestPath("client/isClientAnOmegaTitleAgency?clientId=" + clientIdToCheck.ToString))

            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Using streamReader As New IO.StreamReader(request.GetResponse.GetResponseStream)

                ' retVal is typed Boolean by inference, so the reply text is converted. Text such
                ' as "true" gives True. Text that is not a Boolean throws, a message box is shown
                ' and the method returns False.
                retVal = streamReader.ReadToEnd

            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + "at isOmegaTitle")
        End Try
        Return retVal
    End Function

    Private Function IsIntegrityOnly(clientIdToCheck As Integer) As Boolean
        Dim retVal = False
        Try
            Dim request = WebRequest.Create(APIFunctions.MakeRequestPath("client/doesClientUseOnlyIntegrityLienSearch?clientId=" + clientIdToCheck.ToString))

            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Using streamReader As New IO.StreamReader(request.GetResponse.GetResponseStream)

                ' This works like the conversion in IsOmegaClient: any failure shows a message and
                ' leaves False.
                retVal = streamReader.ReadToEnd

            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + "at isIntegrityOnly")
        End Try
        Return retVal
    End Function

#End Region

End Class
