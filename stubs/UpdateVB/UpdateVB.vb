' Stand-in for the UpdateVB library, which no package registry serves: only the members that the
' Updater's Form1 calls, doing their work with System.Net.WebClient. When the environment variable
' UPDATEVB_SERVER is set (e.g. http://127.0.0.1:8000), the scheme and host of each URL are replaced
' by it and the path kept, so that a run asks the update server stand-in on this machine.
Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation

Public Class UpdateVB
    Public updateavailable As Boolean
    Public downloadsuccess As Boolean
    Private internet As Boolean
    Private updatefile As String

    Public Sub checkinternet()
        internet = False
        For Each adapter As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            ' Mono reads the loopback interface's state as Unknown: it counts unless it is down.
            If adapter.OperationalStatus = OperationalStatus.Up OrElse
               (adapter.NetworkInterfaceType = NetworkInterfaceType.Loopback AndAlso adapter.OperationalStatus <> OperationalStatus.Down) Then internet = True
        Next
    End Sub

    Public Sub checkversion(ByVal url As String, ByVal version As String)
        updateavailable = False
        If Not internet Then Return
        Try
            Using client As New WebClient()
                updateavailable = New Version(client.DownloadString(Locate(url)).Trim()) > New Version(version)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Public Sub downloadupdate(ByVal url As String)
        updatefile = Path.Combine(Path.GetTempPath(), Path.GetFileName(New Uri(url).LocalPath))
        Try
            Using client As New WebClient()
                client.DownloadFile(Locate(url), updatefile)
            End Using
            downloadsuccess = True
        Catch ex As Exception
            downloadsuccess = False
        End Try
    End Sub

    Public Sub runupdate()
        Process.Start(updatefile)
    End Sub

    Private Shared Function Locate(ByVal url As String) As String
        Dim server As String = Environment.GetEnvironmentVariable("UPDATEVB_SERVER")
        If String.IsNullOrEmpty(server) Then Return url
        Return server.TrimEnd("/"c) & New Uri(url).PathAndQuery
    End Function
End Class
