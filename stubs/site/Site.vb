' Stand-in for the game's web site, which can't be had here. It answers the version check with
' the version it was started with, and keeps the scores it receives, answering each with its
' rank among them. Usage: mono Site.exe <port> <version>
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Public Module Site
    Public ReadOnly Scores As New List(Of Integer)

    Sub Main(ByVal args As String())
        Start("http://127.0.0.1:" & args(0) & "/", args(1))
        Console.WriteLine("Site stand-in on port " & args(0) & ", version " & args(1))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ' Serves at the prefix on a thread of its own until the listener is stopped.
    Public Function Start(ByVal prefix As String, ByVal version As String) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim worker As New Thread(Sub() Serve(listener, version))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener, ByVal version As String)
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException
                Return
            End Try
            Dim answer As String = "Not found"
            Dim score As Integer
            context.Response.StatusCode = 404
            If context.Request.Url.AbsolutePath = "/version.txt" Then
                answer = version
                context.Response.StatusCode = 200
            ElseIf context.Request.Url.AbsolutePath = "/score" AndAlso Integer.TryParse(New StreamReader(context.Request.InputStream).ReadToEnd(), score) Then
                SyncLock Scores
                    Scores.Add(score)
                    answer = "Your score of " & score & " ranks " & (Scores.Where(Function(other) other > score).Count() + 1) & " of " & Scores.Count & "."
                End SyncLock
                context.Response.StatusCode = 200
            End If
            Dim body As Byte() = Encoding.UTF8.GetBytes(answer)
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        End While
    End Sub
End Module
