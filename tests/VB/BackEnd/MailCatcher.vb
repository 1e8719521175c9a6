''' <summary>A mail server on 127.0.0.1 that takes one message and keeps its text.</summary>
Public NotInheritable Class MailCatcher
    ''' <summary>
    ''' The port the listener was opened on.
    ''' </summary>
    Public ReadOnly Port As Integer
    ''' <summary>
    ''' Completes with the lines of each DATA block, in order, once the client sends QUIT or closes
    ''' the connection.
    ''' </summary>
    Public ReadOnly Received As Task(Of String)

    Public Sub New(port As Integer)
        Me.Port = port
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, port)
        ' Listening starts inside the constructor, so a client that connects right after New finds
        ' the port open.
        listener.Start()
        Received = Task.Run(Function()
                                Try
                                    ' Only one connection is accepted. Replies end in CRLF, as
                                    ' SMTP expects, and AutoFlush sends each reply at once.
                                    Using client = listener.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                        writer.WriteLine("220 catcher")
                                        Dim text As New Text.StringBuilder()
                                        Do
                                            Dim line = reader.ReadLine()
                                            If line Is Nothing Then Return text.ToString()
                                            ' The command is the line's first word in upper case,
                                            ' so "ehlo host" counts as EHLO and gets 250 like any
                                            ' command besides DATA and QUIT.
                                            Select Case line.Split(" "c)(0).ToUpperInvariant()
                                                Case "DATA"
                                                    writer.WriteLine("354 go on")
                                                    line = reader.ReadLine()
                                                    ' A null line also ends the data loop, so a
                                                    ' connection dropped mid-message still leaves the
                                                    ' text read so far.
                                                    While line IsNot Nothing AndAlso line <> "."
                                                        text.AppendLine(line)
                                                        line = reader.ReadLine()
                                                    End While
                                                    writer.WriteLine("250 kept")
                                                Case "QUIT"
                                                    writer.WriteLine("221 bye")
                                                    Return text.ToString()
                                                Case Else
                                                    writer.WriteLine("250 ok")
                                            End Select
                                        Loop
                                    End Using
                                Finally
                                    ' The listener stops however the task ends, including on an
                                    ' exception, so the port is freed.
                                    listener.Stop()
                                End Try
                            End Function)
    End Sub
End Class
