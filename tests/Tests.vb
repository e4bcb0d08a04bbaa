' Runs Com's jobs as the program joins them: Com.exe started with mono, and a Form1 shown and
' clicked, with the terminal stand-in on loopback. Prints "N passed, N failed" last.
Imports System.Windows.Forms

Module Tests
    Private passed As Integer
    Private failed As Integer
    Private ReadOnly Sample As String() = {"SerialNumber=ABC123", "MAC=00:17:61:01:02:03", "SensorSN=5"}

    Function Main() As Integer
        Run("start", AddressOf StartKeepsRunning)
        Run("read the terminal", AddressOf ReadTheTerminal)
        Run("terminal unreachable", AddressOf TerminalUnreachable)
        Run("terminal without serial number", AddressOf TerminalWithoutSerialNumber)
        Console.WriteLine(passed & " passed, " & failed & " failed")
        ' The exit code is 0 only when every test passed, so a script can tell the outcome without
        ' reading the printed counts.
        Return If(failed = 0, 0, 1)
    End Function

    Sub StartKeepsRunning()
        ' The assembly path is wrapped in quotes so that a path with spaces reaches mono as one
        ' argument.
        Dim com As Process = Process.Start("mono", """" & GetType(Com.Form1).Assembly.Location & """")
        Try
            ' The test passes only if the process is still running after five seconds; Finally
            ' kills it either way so no copy is left running.
            Threading.Thread.Sleep(5000)
            Check(Not com.HasExited, "Com.exe ended at start")
        Finally
            If Not com.HasExited Then com.Kill()
        End Try
    End Sub

    Sub ReadTheTerminal()
        Using form As Com.Form1 = ShownForm()
            ClickWith(form, Sample)
            ExpectSample(form)
        End Using
    End Sub

    Sub TerminalUnreachable()
        Using form As Com.Form1 = ShownForm()
            ClickWith(form, Sample)
            ' This click comes after ClickWith has stopped the terminal, so the connection fails;
            ' the labels must still show the values from the first read.
            Click(form)
            Expect(form, "AgregarLog", "No se pudo conectar al dispositivo...")
            ExpectSample(form)
        End Using
    End Sub

    Sub TerminalWithoutSerialNumber()
        Using form As Com.Form1 = ShownForm()
            ClickWith(form, "SerialNumber=ABC123")
            ' This second terminal has no SerialNumber, so Label2 is expected to lose the ABC123
            ' shown after the first click.
            ClickWith(form, "SensorSN=5")
            Expect(form, "Label2", "Número serial del equipo: ")
        End Using
    End Sub

    ' Labels 1 to 5 after a read of the terminal with the sample values.
    Sub ExpectSample(ByVal form As Form)
        Expect(form, "Label1", "Conección exitosa")
        Expect(form, "Label2", "Número serial del equipo: ABC123")
        Expect(form, "Label3", "MAC ADDRESS: 00:17:61:01:02:03")
        Expect(form, "Label4", "0")
        Expect(form, "Label5", "5")
    End Sub

    ' Clicks Button1 while the terminal stand-in runs with the given values.
    Sub ClickWith(ByVal form As Form, ByVal ParamArray values As String())
        Dim device As New Terminal(values)
        device.Start()
        Try
            Click(form)
        Finally
            device.Stop()
        End Try
    End Sub

    Sub Click(ByVal form As Form)
        CType(form.Controls("Button1"), Button).PerformClick()
    End Sub

    Function ShownForm() As Com.Form1
        Dim form As New Com.Form1()
        form.Show()
        Return form
    End Function

    Sub Expect(ByVal form As Form, ByVal label As String, ByVal text As String)
        Dim shown As String = form.Controls(label).Text
        Check(shown = text, label & " shows """ & shown & """, not """ & text & """")
    End Sub

    Sub Check(ByVal ok As Boolean, ByVal failure As String)
        ' Check throws, so Run catches the failure and counts it with this message.
        If Not ok Then Throw New Exception(failure)
    End Sub

    ''' <summary>
    ''' Any exception from a test counts as a failure, and the remaining tests still run.
    ''' </summary>
    Sub Run(ByVal name As String, ByVal test As Action)
        Try
            test()
            passed += 1
            Console.WriteLine("PASS " & name)
        Catch ex As Exception
            failed += 1
            Console.WriteLine("FAIL " & name & ": " & ex.Message)
        End Try
    End Sub
End Module
