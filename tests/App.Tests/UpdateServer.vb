Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Runs the update server's stand-in from stubs/ on a free local port, serving version, and
''' points the program's WebClient at it as http_proxy does.
''' </summary>
Public Class UpdateServer
    Implements IDisposable

    Private ReadOnly process As Diagnostics.Process

    Public Sub New(version As String)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UpdateServer.exe")
        process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", exe & " " & port & " " & version) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        process.StandardOutput.ReadLine()
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        process.Kill()
        process.WaitForExit()
    End Sub
End Class
