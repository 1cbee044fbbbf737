' Stand-in for the web servers the program talks to (the cover database and the release list):
' serves the files of one folder over HTTP on 127.0.0.1, 404 for anything missing.
' Usage: mono FileServer.exe <port> <folder>
Imports System.IO
Imports System.Net

Public Class FileServer
    Private listener As New HttpListener()
    Private folder As String

    Public Sub New(ByVal port As Integer, ByVal folder As String)
        Me.folder = Path.GetFullPath(folder)
        listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", port))
        listener.Start()
    End Sub

    ''' <summary>
    ''' Answers requests until Stop is called.
    ''' </summary>
    Public Sub Serve()
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As HttpListenerException
                Return
            Catch ex As ObjectDisposedException
                Return
            End Try
            Dim file As String = Path.GetFullPath(Path.Combine(folder, Uri.UnescapeDataString(context.Request.Url.AbsolutePath.TrimStart("/"c))))
            If file.StartsWith(folder) AndAlso IO.File.Exists(file) Then
                Dim bytes() As Byte = IO.File.ReadAllBytes(file)
                context.Response.ContentLength64 = bytes.Length
                context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        End While
    End Sub

    Public Sub [Stop]()
        listener.Close()
    End Sub

    Public Shared Sub Main(ByVal args() As String)
        Dim server As New FileServer(Integer.Parse(args(0)), args(1))
        Console.WriteLine("Serving {0} on http://127.0.0.1:{1}/", args(1), args(0))
        server.Serve()
    End Sub
End Class
