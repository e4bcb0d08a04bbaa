' Stand-in for the terminal maker's SDK (zkemkeeper.CZKEM, a Windows COM library that can't be had
' here): only the members Form1 calls. It talks to a terminal over TCP with a line protocol of its
' own (see stubs/Terminal/Terminal.vb): it sends a value's name, the terminal answers the value or
' an empty line when it has none.
Imports System.IO
Imports System.Net.Sockets

Namespace zkemkeeper

    Public Class CZKEM
        Private client As TcpClient
        Private reader As StreamReader
        Private writer As StreamWriter

        Public Function Connect_Net(ByVal ip As String, ByVal port As Integer) As Boolean
            If client IsNot Nothing Then client.Close()
            client = New TcpClient()
            Try
                client.Connect(ip, port)
                reader = New StreamReader(client.GetStream())
                writer = New StreamWriter(client.GetStream()) With {.AutoFlush = True}
                Return True
            Catch ex As SocketException
                client = Nothing
                Return False
            End Try
        End Function

        Public Function GetSerialNumber(ByVal machineNumber As Integer, ByRef serialNumber As String) As Boolean
            Return Ask("SerialNumber", serialNumber)
        End Function

        Public Function GetDeviceMAC(ByVal machineNumber As Integer, ByRef mac As String) As Boolean
            Return Ask("MAC", mac)
        End Function

        Public Function GetSensorSN(ByVal machineNumber As Integer, ByRef sensorSN As Integer) As Boolean
            Dim answer As String = Nothing
            If Not Ask("SensorSN", answer) Then Return False
            sensorSN = Integer.Parse(answer)
            Return True
        End Function

        ' Asks the terminal for a value: sets it and answers True only when the terminal has one.
        Private Function Ask(ByVal name As String, ByRef value As String) As Boolean
            If client Is Nothing Then Return False
            Try
                writer.WriteLine(name)
                Dim answer As String = reader.ReadLine()
                If answer = "" Then Return False
                value = answer
                Return True
            Catch ex As IOException
                Return False
            End Try
        End Function
    End Class

End Namespace
