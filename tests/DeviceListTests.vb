''' <summary>
''' Checks the port list, the model's effect on the window, and auto-select with no device, all
''' through Form1's own handlers called by name. Each test opens a window with OpenMain and ends in
''' Close inside Finally, before the device and the Dialogs answerer are disposed. That way the
''' driver server, the poll worker and the device program have all stopped before the next test
''' starts.
''' </summary>
Public Class DeviceListTests

    <Fact>
    Public Sub PortListOffersTheDeviceAndAutoSelectConnectsToIt()
        Using device As StandIn = Helpers.Device(), answers As New Dialogs()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Click(form, "BTComboBox_Click")
                ' The click handler fills the list, and the test expects Auto Select ahead of the
                ' one running device.
                Assert.Equal({"Auto Select", "PPBTEST1 (COM7)"}, form.BTComboBox.Items.Cast(Of String)().ToArray())

                Connect(form, "Auto Select")
                ' Auto Select has to find the port by itself; ComPortName is shared, so it is read
                ' from the class, not the form.
                Assert.Equal("COM7", PPB.Form1.ComPortName)
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TitleModelAndAdjustableOutputFollowTheModel()
        ' The stand-in's default model is PPBADV, its adjustable output at 12 V (the list starts at 3).
        Using device As StandIn = Helpers.Device(), answers As New Dialogs()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Connect(form)
                Assert.True(WaitFor(Function() form.LogInThemeContainer1.Text = "EldeLix - PPB Advance"), form.LogInThemeContainer1.Text)
                Assert.Equal("Model: PPBADV", form.model_label.Text)
                Assert.True(form.RegVoltCombo.Visible)
                Assert.Equal("12", form.RegVoltCombo.Text)
            Finally
                Close(form)
            End Try
        End Using

        ' A fresh window on a device of another model shows that the title, the model label and
        ' the voltage list follow the model.
        Using device As StandIn = Helpers.Device("--model", "PPB revE"), answers As New Dialogs()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Connect(form)
                Assert.True(WaitFor(Function() form.LogInThemeContainer1.Text = "EldeLix - Pocket Powerbox"), form.LogInThemeContainer1.Text)
                Assert.Equal("Model: PPB revE", form.model_label.Text)
                Assert.False(form.RegVoltCombo.Visible)
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AutoSelectWithoutADeviceSaysSo()
        Using answers As New Dialogs()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Click(form, "BTComboBox_Click")
                Assert.Equal({"Auto Select"}, form.BTComboBox.Items.Cast(Of String)().ToArray())
                form.BTComboBox.SelectedItem = "Auto Select"
                Click(form, "ConnectButton_Click")
                ' The box appears through the Dialogs watcher's BeginInvoke, so the test waits for
                ' its text to be recorded.
                Assert.True(answers.WaitFor(1))
                Assert.Equal("Cannot discover a known device", answers.Texts(0))
                ' The failed attempt leaves the form disconnected, so Close skips its disconnect
                ' step here.
                Assert.False(CBool(Field(form, "isConnected")))
            Finally
                Close(form)
            End Try
        End Using
    End Sub

End Class
