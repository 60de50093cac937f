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
                Assert.Equal({"-", "-", "-"}, {form.txtboxTemp.Text, form.txtboxRH.Text, form.txtboxDP.Text})
            Finally
                Close(form)
            End Try
        End Using
    End Sub

End Class
