Imports System.IO

''' <summary>The mends of issue 10: debug export, driver server, battery bar, Global ON/OFF, presets.</summary>
Public Class MendTests

    <Fact>
    Public Sub DebugExportWritesTheLogIntoANewFolder()
        ' MyDocuments is $HOME under Mono; tests/run gives a home of its own.
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Pegasus Astro", "PPB")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Using answers As New Dialogs("OK")
            Dim form As PPB.Form1 = OpenMain()
            Try
                form.lbConnections.Items.Add("P1:1--> line of the log")
                Click(form, "LogInButton1_Click")
                Dim files() As String = Directory.GetFiles(folder, "debug-*.txt")
                Assert.Single(files)
                Assert.Contains("P1:1--> line of the log", File.ReadAllText(files(0)))
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DriverServerAnswersEveryRequestAndKeepsServingAfterAFailure()
        Using device As StandIn = Helpers.Device()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Connect(form)
                Assert.True(WaitFor(Function() form.txtboxTemp.Text = "21.5°C"))
                Assert.Equal("21.5", Ask(45000, "ST"))
                Assert.Equal("45", Ask(45000, "RH"))
                Assert.StartsWith("PA:PPBA:12.4:", Ask(45000, "PA"))

                Assert.Equal("P1:1", Ask(45000, "P1:1"))
                Assert.Equal("1", form.CommandString("PA").Split(":"c)(6))
                Assert.Equal("1", Ask(45000, "XS:6"))
                Assert.Equal("ERR", Ask(45000, "ZZ"))

                ' 300 is beyond the heater bar's 255: the request fails, the server goes on.
                Assert.Equal("ERR", Ask(45000, "P3:300"))
                Assert.Equal("21.5", Ask(45000, "ST"))
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub BatteryBarFollowsTheVoltageDownToItsLastStep()
        Dim form As PPB.Form1 = OpenMain()
        Try
            form.battlevel(12.45)
            Assert.Equal({70, "70%"}, {CObj(form.batt_level.Value), form.batt_percent.Text})
            ' Between 11.5 and 11.6 V, where the bar used to keep its last value.
            form.battlevel(11.55)
            Assert.Equal({10, "10%"}, {CObj(form.batt_level.Value), form.batt_percent.Text})
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub GlobalOnAndOffSwitchBothOutputsAtTheDevice()
        Using device As StandIn = Helpers.Device()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Connect(form)
                Click(form, "GlobalONToolStripMenuItem_Click")
                Assert.Equal({"1", "1"}, form.CommandString("PA").Split(":"c).Skip(6).Take(2).ToArray())
                Assert.Equal(PPB.LogInOnOffSwitch.Toggles.Toggled, form.OnOffSwitch1.Toggled)
                Assert.Equal(PPB.LogInOnOffSwitch.Toggles.Toggled, form.OnOffSwitch2.Toggled)

                Click(form, "GlobalOFFToolStripMenuItem_Click")
                Assert.Equal({"0", "0"}, form.CommandString("PA").Split(":"c).Skip(6).Take(2).ToArray())
                Assert.Equal(PPB.LogInOnOffSwitch.Toggles.NotToggled, form.OnOffSwitch2.Toggled)
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SavedMotorPresetIsOnItsButtonsAfterLoad()
        SaveSetting("Pegasus", "PPB", "motor_rate1", "250")
        Dim form As PPB.Form1 = Nothing
        Try
            form = OpenMain()
            Assert.Equal("250", form.xs_motor_step_plus_1.Text)
            Assert.Equal("-250", form.xs_motor_step_min_1.Text)
        Finally
            DeleteSetting("Pegasus", "PPB", "motor_rate1")
            If form IsNot Nothing Then Close(form)
        End Try
    End Sub

End Class
