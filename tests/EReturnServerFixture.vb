Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Shared by the service tests: makes sure the e-return stand-in (stubs/EReturnServer) answers on
''' the program's fixed port 8724, starting it with mono when nothing answers there and stopping
''' what it started; sends the program's connection check (GotInternet) to it through the default
''' proxy; gives Reports a desktop folder; and puts a do-nothing xdg-open first on PATH so that no
''' PDF viewer opens during the tests.
''' </summary>
Public Class EReturnServerFixture
    Implements IDisposable

    Private ReadOnly Server As Process
    Private ReadOnly OldProxy As IWebProxy = WebRequest.DefaultWebProxy
    Private ReadOnly Opener As String = Path.Combine(Path.GetTempPath(), "ereturn-tests-bin")

    Public Sub New()
        If Not Answers() Then
            Dim Root As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            Do Until Directory.Exists(Path.Combine(Root.FullName, "stubs", "EReturnServer"))
                Root = Root.Parent
            Loop
            Dim Exe As String = Directory.GetFiles(Path.Combine(Root.FullName, "stubs", "EReturnServer", "bin"), "EReturnServer.exe", SearchOption.AllDirectories) _
                .OrderByDescending(Function(f) File.GetLastWriteTime(f)).First()
            Server = Process.Start(New ProcessStartInfo("mono", """" & Exe & """") With {.UseShellExecute = False})
            For i As Integer = 1 To 300
                If Answers() Then Exit For
                If Server.HasExited OrElse i = 300 Then Throw New InvalidOperationException("The e-return stand-in did not start: mono " & Exe)
                Threading.Thread.Sleep(100)
            Next
        End If
        WebRequest.DefaultWebProxy = New WebProxy("http://localhost:8724/", True)
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        Directory.CreateDirectory(Opener)
        File.WriteAllText(Path.Combine(Opener, "xdg-open"), "#!/bin/sh" & vbLf & "exit 0" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(Opener, "xdg-open") & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Opener & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Private Shared Function Answers() As Boolean
        Try
            Using Client As New TcpClient("127.0.0.1", 8724)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        WebRequest.DefaultWebProxy = OldProxy
        Directory.Delete(Opener, True)
        If Server IsNot Nothing AndAlso Not Server.HasExited Then
            Server.Kill()
            Server.WaitForExit()
        End If
    End Sub

End Class
