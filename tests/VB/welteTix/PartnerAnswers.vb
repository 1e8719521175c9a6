Imports System.Net

''' <summary>
''' A partner's answers in a test, where the back end's stand-in has none: a listener standing in
''' for BrariZaAPI that answers the routes given with their JSON (any other route gets an empty
''' body, as the stand-in answers it) and keeps the body (and query) each route was last sent.
''' </summary>
Public NotInheritable Class PartnerAnswers
    Implements IDisposable

    Private ReadOnly listener As New HttpListener
    Private ReadOnly answers As Dictionary(Of String, String)
    Public ReadOnly Received As New Concurrent.ConcurrentDictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(port As Integer, answers As Dictionary(Of String, String))
        Me.answers = New Dictionary(Of String, String)(answers, StringComparer.OrdinalIgnoreCase)
        listener.Prefixes.Add($"http://127.0.0.1:{port}/api/")
        listener.Start()
        Task.Run(AddressOf Serve)
    End Sub

    Public ReadOnly Property Address As String
        Get
            Return listener.Prefixes.First()
        End Get
    End Property

    Private Sub Serve()
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim route = context.Request.Url.AbsolutePath.Substring("/api/".Length)
            Using reader As New StreamReader(context.Request.InputStream)
                Received(route) = reader.ReadToEnd() & context.Request.Url.Query
            End Using
            Dim answer As String = Nothing
            Dim bytes = Text.Encoding.UTF8.GetBytes(If(answers.TryGetValue(route, answer), answer, ""))
            context.Response.ContentType = "application/json"
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub

End Class
