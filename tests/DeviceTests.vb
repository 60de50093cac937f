Public Class DeviceTests

    <Fact>
    Public Sub ConnectShowsTheDeviceReadingsAndSwitchesItsOutputs()
        Using device As StandIn = Helpers.Device(), answers As New Dialogs()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Connect(form)
                Assert.True(WaitFor(Function() form.txtboxTemp.Text = "21.5°C"))
                Assert.Equal("12.4V", form.txtboxVoltage.Text)
                Assert.Equal("45%", form.txtboxRH.Text)
                Assert.Equal("9.1°C", form.txtboxDP.Text)

                Press(form.OnOffSwitch1)
                Assert.Equal("1", form.CommandString("PA").Split(":"c)(6))
            Finally
                Close(form)
            End Try
        End Using
    End Sub

End Class
