Imports System.Net
Imports System.Net.Sockets
Imports System.Text

' The update server, on 127.0.0.1: it answers the version file with the version it is given,
' and any other path with 404. The Updater is pointed at it through UPDATEVB_SERVER.
Friend Class UpdateServer
    Implements IDisposable

    Private ReadOnly listener As New HttpListener()
    Private ReadOnly version As String

    Public Sub New(ByVal version As String)
        Me.version = version
        ' Port 0 makes the system pick a free port; the TcpListener is stopped at once so that
        ' HttpListener can bind that port.
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim address As String = "http://127.0.0.1:" & CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        listener.Prefixes.Add(address & "/")
        listener.Start()
        ' One request is awaited at a time; Answer re-arms the wait itself.
        listener.BeginGetContext(AddressOf Answer, Nothing)
        ' The address is published only after the listener has started, so the Updater never gets
        ' a port that is not yet listening.
        Environment.SetEnvironmentVariable("UPDATEVB_SERVER", address)
    End Sub

    Private Sub Answer(ByVal result As IAsyncResult)
        Dim context As HttpListenerContext
        Try
            context = listener.EndGetContext(result)
        Catch ex As ObjectDisposedException
            Return
        End Try
        ' The next wait starts before this request is answered, so a following request is not left
        ' unaccepted.
        listener.BeginGetContext(AddressOf Answer, Nothing)
        ' RawUrl keeps percent-encoding, with spaces as %20, so it is unescaped before being
        ' compared with the path.
        If Uri.UnescapeDataString(context.Request.RawUrl) = "/HTML Editor+ update/version.txt" Then
            Dim body As Byte() = Encoding.ASCII.GetBytes(version)
            context.Response.OutputStream.Write(body, 0, body.Length)
        Else
            context.Response.StatusCode = 404
        End If
        context.Response.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The variable is cleared before closing, so code run after the test falls back to its own
        ' URLs.
        Environment.SetEnvironmentVariable("UPDATEVB_SERVER", Nothing)
        listener.Close()
    End Sub
End Class
