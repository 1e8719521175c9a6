' A message window that can't be closed until a countdown finishes, then makes its button pulse
' and tells the server the message was read. Timer1 counts ticks against Delay. When the count is
' reached it enables the button, sets allowClose and starts Timer2, which keeps flipping the
' button fill's opacity. The Closing handler cancels every close before that point; after it, the
' handler sends a GET carrying MsgId, ClientNo and UserLink.
Imports System.ComponentModel
Imports System.Net

Public Class MessagesForm

    ''' <summary>
    ''' Delay counts Timer1 ticks, not seconds; with Delay 5 the button unlocks on the fifth tick.
    ''' </summary>
    Public Delay As Integer = 0
    Public ClientNo As String = String.Empty
    Public MsgId As Integer = 0
    Public UserLink As String = String.Empty

    Private tickCount As Integer = 0
    Private direction As Integer = 0
    Private allowClose As Boolean = False

    Private Sub MessagesForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub MessagesForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Console.WriteLine(Me.Location.X & ", " & Me.Location.Y)

        ' With Delay 0 the interval drops to 1 ms, so the first tick (tickCount 1 >= 0) unlocks
        ' almost at once.
        If Delay = 0 Then
            Timer1.Interval = 1
            uxAcknowledgeButton.Text = "Click here to continue"
        Else
            uxAcknowledgeButton.Text = "Click here to continue"
        End If

        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        tickCount += 1

        If tickCount >= Delay Then
            Timer1.Stop()
            uxAcknowledgeButton.Text = "Click here to continue"
            uxAcknowledgeButton.Enabled = True

            allowClose = True

            'makes the button throb
            Timer2.Start()
        Else
            uxAcknowledgeButton.Text = "Click here to continue"
        End If
    End Sub

    Private Sub uxAcknowledgeButton_Click(sender As Object, e As EventArgs) Handles uxAcknowledgeButton.Click
        Me.Close()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        Dim currentVal As Double = uxAcknowledgeButton.ButtonElement.ButtonFillElement.Opacity

        ' Opacity is compared exactly with 0 and 1, so a new fade starts only once the last one
        ' has reached an end value; ticks in between do nothing.
        If currentVal = 0 Then
            Call New Telerik.WinControls.AnimatedPropertySetting(Telerik.WinControls.VisualElement.OpacityProperty _
                , 0.0R, 1.0R, 20, 20).ApplyValue(uxAcknowledgeButton.ButtonElement.ButtonFillElement)

            direction = 0
        ElseIf currentVal = 1 Then
            Call New Telerik.WinControls.AnimatedPropertySetting(Telerik.WinControls.VisualElement.OpacityProperty _
                , 1.0R, 0.0R, 20, 20).ApplyValue(uxAcknowledgeButton.ButtonElement.ButtonFillElement)
            direction = 0
        End If

    End Sub

    Private Sub MessagesForm_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try

            ' This blocks every close, including the button's own Me.Close, until Timer1 has set
            ' allowClose.
            If allowClose = False Then
                e.Cancel = True
            Else

                'set message as opened/closed
                Dim request = WebRequest.Create(APIFunctions.MakeRequestPath("client/MediaMessage/AddSplashMessageReadByMsgIDAndClientNo?msgID=" & MsgId.ToString & "&clientNo=" & ClientNo & "&readUser=" & Uri.EscapeDataString(UserLink)))

                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"

                ' GetResponse waits on the UI thread for up to 60 seconds, and any exception is
                ' caught and ignored, so the close still goes ahead.
                Using reader As New IO.StreamReader(request.GetResponse().GetResponseStream)
                    Dim responseContent = reader.ReadToEnd()
                    Console.WriteLine(responseContent)
                End Using

            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
