Public Class DiagnosticsTests

    <Fact>
    Public Sub DiagnosticsDisconnectsAndStartTestsPassesEveryTest()
        Using device As StandIn = Helpers.Device()
            Dim lines As String() = RunDiagnostics()
            Assert.Equal(5, lines.Length)
            Assert.All(lines.Take(4), Sub(l) Assert.StartsWith("PASS", l))
            Assert.Equal("4 passed, 0 failed", lines(4))
        End Using
    End Sub

    <Fact>
    Public Sub DiagnosticsFailsTheSensorWhenItReadsNan()
        Using device As StandIn = Helpers.Device("--no-sensor")
            Dim lines As String() = RunDiagnostics()
            Assert.Equal("FAIL  Environment sensor: nan", lines(3))
            Assert.Equal("3 passed, 1 failed", lines(4))
        End Using
    End Sub

    ''' <summary>
    ''' Connects, answers Yes to the Diagnostics menu item, presses Start Tests on the form that
    ''' t_diag shows on its own thread and returns the lines it wrote; then closes both windows.
    ''' </summary>
    Private Function RunDiagnostics() As String()
        Using answers As New Dialogs("Yes")
            Dim form As PPB.Form1 = OpenMain()
            Dim diag As PPB.Form_diag = Nothing
            Try
                Connect(form)
                Click(form, "DiagnosticsToolStripMenuItem_Click")
                Assert.StartsWith("Click yes to enter diagnostic tests.", answers.Texts(0))
                Assert.False(CBool(Field(form, "isConnected")))
                ' The driver server leaves its loop on its next request.
                Ask(CInt(Field(form, "udp_port")), "S#")

                Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of PPB.Form_diag)().Any(Function(f) f.Visible)), "no diagnostics form")
                diag = Application.OpenForms.OfType(Of PPB.Form_diag)().First()
                diag.Invoke(Sub() diag.Button1.PerformClick())
                Dim text As String = CStr(diag.Invoke(Function() diag.TextBox1.Text))
                Return text.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
            Finally
                If diag IsNot Nothing Then diag.Invoke(Sub() diag.Close())
                Close(form)
            End Try
        End Using
    End Function

End Class
