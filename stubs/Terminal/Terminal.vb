' Plain stand-in for the fingerprint/attendance terminal (a device, not rebuilt): it listens on
' 127.0.0.1 port 4370 and serves one client after another. Each request is a line with a value's
' name; the answer is the value given at start, or an empty line for a value it was not given.
' Start: mono Terminal.exe SerialNumber=ABC123 MAC=00:17:61:01:02:03 SensorSN=5
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class Terminal
    Private ReadOnly values As New Dictionary(Of String, String)
    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 4370)
    Private client As TcpClient

    Public Sub New(ByVal ParamArray args As String())
        For Each arg As String In args
            Dim i As Integer = arg.IndexOf("="c)
            values(arg.Substring(0, i)) = arg.Substring(i + 1)
        Next
    End Sub

    Public Shared Sub Main(ByVal args As String())
        Dim t As New Terminal(args)
        t.Start()
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Sub Start()
        listener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        listener.Start()
        Dim serving As New Thread(AddressOf Serve) With {.IsBackground = True}
        serving.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
        If client IsNot Nothing Then client.Close()
    End Sub

    Private Sub Serve()
        Try
            Do
                client = listener.AcceptTcpClient()
                Try
                    Dim reader As New StreamReader(client.GetStream())
                    Dim writer As New StreamWriter(client.GetStream()) With {.AutoFlush = True}
                    Dim name As String = reader.ReadLine()
                    While name IsNot Nothing
                        Dim value As String = Nothing
                        values.TryGetValue(name, value)
                        writer.WriteLine(value)
                        name = reader.ReadLine()
                    End While
                Catch ex As IOException
                End Try
                client.Close()
            Loop
        Catch ex As Exception
            ' Stop ends the listener.
        End Try
    End Sub
End Class
