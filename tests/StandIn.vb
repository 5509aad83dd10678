Imports System.Diagnostics
Imports System.IO
Imports System.Net.Sockets

''' <summary>
''' Starts the controller stand-in (stubs/ControllerStandIn) for a test and ends it afterwards.
''' Its output, one line a kept write, is collected in Log.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Private ReadOnly proc As Process
    Public ReadOnly Log As New List(Of String)

    Public Sub New(ByVal arguments As String, Optional ByVal waitPort As Integer = 502)
        Dim exe = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory,
                                                "../../../../stubs/ControllerStandIn/bin/Debug/net48/ControllerStandIn.exe"))
        proc = New Process()
        proc.StartInfo = New ProcessStartInfo("mono", """" & exe & """ " & arguments) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        ' Output lines arrive on another thread, so Log is locked while each line is added; a null
        ' Data marks the end of the stream and is skipped.
        AddHandler proc.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing Then SyncLock Log : Log.Add(e.Data) : End SyncLock
        proc.Start()
        proc.BeginOutputReadLine()
        proc.BeginErrorReadLine()
        Dim until = DateTime.Now.AddSeconds(20)
        Do
            Try
                ' The probe connection is opened and closed at once; only its success matters.
                Using c As New TcpClient("127.0.0.1", waitPort)
                End Using
                Exit Do
            Catch ex As SocketException
                If DateTime.Now > until Then Throw New TimeoutException("the stand-in did not listen on " & waitPort)
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The process is killed only if it is still running, then given up to 5 seconds to exit
        ' before its handle is released.
        If Not proc.HasExited Then proc.Kill()
        proc.WaitForExit(5000)
        proc.Dispose()
    End Sub
End Class
