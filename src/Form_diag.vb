Imports System.Globalization

Public Class Form_diag
    Dim passed As Integer
    Dim failed As Integer

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        passed = 0
        failed = 0
        TextBox1.Clear()

        ' The main window has just disconnected, so the port it used is free for the tests.
        Try
            SerialPort1.Close()
            SerialPort1.PortName = Form1.ComPortName
            SerialPort1.Open()
        Catch ex As Exception
            TextBox1.AppendText("FAIL  Cannot open port " & Form1.ComPortName & Environment.NewLine)
            Exit Sub
        End Try

        Try
            Dim probe As String = Ask("P#")
            Report("Communication", probe.Contains("PPB_OK") Or probe.Contains("PPBA_OK") Or probe.Contains("PPBM_OK"), probe)

            Dim version As String = Ask("PV")
            Dim number As Double
            Report("Firmware", Double.TryParse(version, NumberStyles.Float, CultureInfo.InvariantCulture, number), version)

            ' The same range the poll loop accepts before it switches everything off.
            Dim pa_fields As String() = Ask("PA").Split(":"c)
            Dim volts As Double
            Dim inRange As Boolean = pa_fields.Length > 1 AndAlso Double.TryParse(pa_fields(1), NumberStyles.Float, CultureInfo.InvariantCulture, volts) AndAlso volts >= 11 And volts <= 14.3
            Report("Input voltage", inRange, If(pa_fields.Length > 1, pa_fields(1) & "V", ""))
            Report("Environment sensor", pa_fields.Length > 3 AndAlso pa_fields(3) <> "nan", If(pa_fields.Length > 3, pa_fields(3), ""))
        Catch ex As Exception
            Report("Communication", False, ex.Message)
        End Try

        SerialPort1.Close()
        TextBox1.AppendText(passed & " passed, " & failed & " failed" & Environment.NewLine)
    End Sub

    Private Function Ask(Command As String) As String
        SerialPort1.DiscardInBuffer()
        SerialPort1.WriteLine(Command)
        Return SerialPort1.ReadLine().Replace(vbCr, "")
    End Function

    Private Sub Report(Test As String, Ok As Boolean, Value As String)
        If Ok Then passed += 1 Else failed += 1
        TextBox1.AppendText(If(Ok, "PASS  ", "FAIL  ") & Test & ": " & Value & Environment.NewLine)
    End Sub
End Class
