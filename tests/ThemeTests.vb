Public Class ThemeTests

    <Fact>
    Public Sub SwitchAndDewBarsSendTheirCommandsOnlyOnAChange()
        Using device As StandIn = Helpers.Device(), answers As New Dialogs("Yes")
            Dim form As PPB.Form1 = OpenMain()
            Try
                Connect(form)
                ' The poll loop unlocks the controls last on connect.
                Assert.True(WaitFor(Function() form.DewAggrBar.Enabled))

                Press(form.OnOffSwitch1)
                Assert.Equal("1", form.CommandString("PA").Split(":"c)(6))
                Press(form.OnOffSwitch1)
                Assert.Equal("0", form.CommandString("PA").Split(":"c)(6))

                Click(form, "DewFull_Click")
                Assert.Equal({255, 255}, {form.DewTrackBar1.Value, form.DewTrackBar2.Value})
                Dim pa As String() = form.CommandString("PA").Split(":"c)
                Assert.Equal({"255", "255"}, {pa(8), pa(9)})

                ' The Reboot button turns the heaters off at the device, the bars stay at 255; the
                ' same Value again raises no ValueChanged, so no P3 goes out to turn them on.
                Click(form, "LogInButton1_Click_1")
                Assert.Equal("0", form.CommandString("PA").Split(":"c)(8))
                form.DewTrackBar1.Value = 255
                Assert.Equal("0", form.CommandString("PA").Split(":"c)(8))
            Finally
                Close(form)
            End Try
        End Using
    End Sub

End Class
