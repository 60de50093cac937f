''' <summary>
''' Checks what a connected window shows and serves: readings in the text boxes, the sensor warning,
''' the UDP driver server on port 45000, and the battery bar. Readings arrive through the poll loop,
''' so each check first waits for one box to change and then reads the others without waiting. The
''' server test also sets an output through a request and reads it back from the device with
''' CommandString.
''' </summary>
Public Class DeviceTests

    <Fact>
    Public Sub ConnectShowsTheDeviceReadings()
        Using device As StandIn = Helpers.Device(), answers As New Dialogs()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Connect(form)
                Assert.True(WaitFor(Function() form.txtboxTemp.Text = "21.5°C"))
                Assert.Equal("12.4V", form.txtboxVoltage.Text)
                Assert.Equal("45%", form.txtboxRH.Text)
                Assert.Equal("9.1°C", form.txtboxDP.Text)
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ABrokenSensorShowsDashesAndTheWarning()
        Using device As StandIn = Helpers.Device("--no-sensor"), answers As New Dialogs()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Connect(form)
                Assert.True(WaitFor(Function() form.WarnBox.Visible), "no sensor warning")
                ' With no sensor reading, temperature, humidity and dew point each show a dash
                ' instead of a number.
                Assert.Equal({"-", "-", "-"}, {form.txtboxTemp.Text, form.txtboxRH.Text, form.txtboxDP.Text})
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
                ' Ask gives up after 3 s and returns Nothing, so a silent server fails these
                ' checks instead of hanging.
                Assert.Equal("21.5", Ask(45000, "ST"))
                Assert.Equal("45", Ask(45000, "RH"))
                Assert.StartsWith("PA:PPBA:12.4:", Ask(45000, "PA"))

                Assert.Equal("P1:1", Ask(45000, "P1:1"))
                ' Field 6 of the device's own PA reply is the output that P1 set, which shows that
                ' the request was passed on to the device.
                Assert.Equal("1", form.CommandString("PA").Split(":"c)(6))
                Assert.Equal("1", Ask(45000, "XS:6"))
                ' An unknown command is answered with ERR.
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
        ' No device is needed here, because battlevel is called directly with a voltage.
        Dim form As PPB.Form1 = OpenMain()
        Try
            form.battlevel(12.45)
            ' 12.45 V gives 70 in both the bar and its percent label.
            Assert.Equal({70, "70%"}, {CObj(form.batt_level.Value), form.batt_percent.Text})
            ' Below 11.6 V, the last step.
            form.battlevel(11.55)
            Assert.Equal({10, "10%"}, {CObj(form.batt_level.Value), form.batt_percent.Text})
        Finally
            Close(form)
        End Try
    End Sub

End Class
