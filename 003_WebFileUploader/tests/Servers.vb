Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' Windows Forms windows under Mono are made and driven one test at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the local servers that the upload tests send to, and waits until they listen.
''' </summary>
Module Servers

    Public Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Public Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    ''' <summary>A file of the checkout, found by climbing up from the test's folder.</summary>
    Public Function RepoFile(ByVal relative As String) As String
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(folder, relative))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Path.Combine(folder, relative)
    End Function

    Public Function Start(ByVal program As String, ByVal arguments As String, ByVal port As Integer) As Process
        Dim server As Process = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False})
        Dim waited As Integer = 0
        Do
            Try
                Using client As New TcpClient("127.0.0.1", port)
                End Using
                Return server
            Catch ex As SocketException
                If server.HasExited OrElse waited > 15000 Then
                    If Not server.HasExited Then server.Kill()
                    Throw New InvalidOperationException(program & " " & arguments & " did not listen on port " & port)
                End If
                Thread.Sleep(100)
                waited += 100
            End Try
        Loop
    End Function

End Module
