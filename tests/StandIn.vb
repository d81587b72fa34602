Imports System.Net.Sockets

''' <summary>
''' Starts the stand-in server (stubs/StandInServer) on a free port for a test, serving a folder
''' of its own, and points the clients' proxy at it as http_proxy does for the programs.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Public ReadOnly Folder As String = Ui.NewFolder()
    Private ReadOnly server As Process

    Public Sub New()
        Dim port As Integer = FreePort()
        Dim sExe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "StandInServer.exe")
        server = Process.Start(New ProcessStartInfo("mono", """" & sExe & """ " & port & " """ & Folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
    End Sub

    ''' <summary>
    ''' Points the clients at a port where nothing answers.
    ''' </summary>
    Public Shared Sub Unreachable()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & FreePort())
    End Sub

    Private Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub
End Class
