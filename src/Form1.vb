Public Class Form1
    Dim SerialN As String
    Dim SensorN As Long
    Dim SensorSN As String
    Dim SensorMAC
    Dim Conectado As Boolean
    Dim OK As Boolean
    Dim S As Integer 'sensor
    Dim IdSensor As Integer 'id sensor
    Private WithEvents F21 As New zkemkeeper.CZKEM
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SensorN = 1
        SerialN = ""
        Try
            AgregarLog.Text = "Conectando"
            ' Connect_Net's result is stored in Conectado and decides whether the device is
            ' queried; the address comes from My.Settings.IP.
            Conectado = F21.Connect_Net(My.Settings.IP, 4370)
            If Conectado = True Then
                Label1.Text = "Conección exitosa"
                ' SensorN, set to 1 above, is passed in, and SerialN is reset so each click shows
                ' only this call's serial.
                F21.GetSerialNumber(SensorN, SerialN)
                Label2.Text = "Número serial del equipo: " & SerialN
                ' SensorMAC is untyped, so whatever value this call fills in is concatenated as
                ' is.
                F21.GetDeviceMAC(30, SensorMAC)
                Label3.Text = "MAC ADDRESS: " & SensorMAC
                F21.GetSensorSN(S, IdSensor)
                Label4.Text = S
                Label5.Text = IdSensor
            Else
                AgregarLog.Text = "No se pudo conectar al dispositivo..."
            End If
        Catch ex As Exception
            ' An exception from the connection or any query stops the remaining steps, and labels
            ' already set keep their text.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
