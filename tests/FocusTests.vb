''' <summary>
''' Drives the focus motor through Form1's buttons and handlers, and reads the position back from
''' the device with XS:2, so each check sees the device's state. The Dialogs answers are used in the
''' order the boxes open, so they must match the order of the clicks. Settings are checked across
''' two windows on one device run, and a saved preset is checked without any device.
''' </summary>
Public Class FocusTests

    Private Shared Sub ConnectMotor(form As PPB.Form1)
        Connect(form)
        ' Waiting for the motor group to be enabled keeps the tests from pressing motor controls
        ' before the device has been read.
        Assert.True(WaitFor(Function() form.xs_groupbox.Enabled), "no motor")
    End Sub

    Private Shared Function Position(form As PPB.Form1) As Integer
        ' The reply carries the position after the '#', so a reply of XS:2#200 gives 200.
        Return CInt(form.CommandString("XS:2").Split("#"c)(1))
    End Function

    <Fact>
    Public Sub PresetGoToStopAndSetPositionMoveTheMotor()
        ' The answers are used in order: -5 typed into the first set-position box, OK to its error
        ' message, then 1234 typed into the second box.
        Using device = Helpers.Device(), answers As New Dialogs("=-5", "OK", "=1234")
            Dim form = OpenMain()
            Try
                ConnectMotor(form)
                Press(form.xs_motor_step_plus_4)
                Assert.Equal("RUNNING", form.xs_motor_move_label.Text)
                Assert.True(WaitFor(Function() form.xs_motor_move_label.Text = "IDLE"))
                Assert.Equal(200, Position(form))

                form.xs_step_goto.Value = 5000
                Click(form, "LogInButton12_Click")
                Assert.True(WaitFor(Function() form.xs_motor_move_label.Text = "RUNNING"))
                Click(form, "LogInButton13_Click")
                Dim stopped As Integer = Position(form)
                ' Stopped mid-move, the position must lie between the first move's 200 and the
                ' goto target of 5000, and stay there once the motor is idle.
                Assert.InRange(stopped, 201, 4999)
                Assert.True(WaitFor(Function() form.xs_motor_move_label.Text = "IDLE"))
                Assert.Equal(stopped, Position(form))

                Click(form, "ToolStripButton2_Click")
                ' Texts(0) is the input box, and Texts(1) is the refusal of -5, which leaves the
                ' position unchanged.
                Assert.Equal("Position must be a positive numeric value", answers.Texts(1))
                Assert.Equal(stopped, Position(form))
                Click(form, "ToolStripButton2_Click")
                Assert.Equal(1234, Position(form))
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MotorSettingsAreSentAndReadBackOnTheNextConnect()
        ' The answers go to the boxes in the order they open: 750 as the custom speed, a Yes, then
        ' 30 as the backlash steps, which the second window reads back.
        Using device = Helpers.Device(), answers As New Dialogs("=750", "Yes", "=30")
            Dim form = OpenMain()
            Try
                ConnectMotor(form)
                Click(form, "xs_stephalf_Click")
                Click(form, "xs_speed_hsm_Click")
                ' The HSM choice reaches the device as speed 1000 before the custom speed replaces
                ' it.
                Assert.Equal("XS:7#1000", form.CommandString("XS:7").Trim())
                Click(form, "xs_speed_custom_Click")
                Click(form, "xs_reverse_Click")
                form.xs_backlash_steps.Checked = True
                Click(form, "xs_backlash_steps_Click")
            Finally
                Close(form)
            End Try

            ' A new window on the same device run must take these settings from the device when it
            ' connects.
            form = OpenMain()
            Try
                ConnectMotor(form)
                Assert.True(WaitFor(Function() form.xs_backlash_steps.Checked), "no sync")
                ' The reply's carriage return stays in the tooltip.
                Assert.Equal("Backlash Steps (30)", form.xs_backlash_steps.ToolTipText.Replace(vbCr, ""))
                Assert.Equal("Custom (750)", form.xs_speed_custom.Text)
                Assert.True(form.xs_speed_custom.Checked And form.xs_stephalf.Checked And form.xs_reverse.Checked)
                Assert.False(form.xs_stepfull.Checked Or form.xs_speed_hsm.Checked)
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SavedMotorPresetIsOnItsButtonsAfterLoad()
        ' The preset is saved before the form loads and deleted in Finally, so it reaches no other
        ' test.
        SaveSetting("Pegasus", "PPB", "motor_rate1", "250")
        Dim form As PPB.Form1 = Nothing
        Try
            form = OpenMain()
            Assert.Equal("250", form.xs_motor_step_plus_1.Text)
            ' Each preset gives a plus button and a minus button that carries the negated value.
            Assert.Equal("-250", form.xs_motor_step_min_1.Text)
        Finally
            DeleteSetting("Pegasus", "PPB", "motor_rate1")
            If form IsNot Nothing Then Close(form)
        End Try
    End Sub

End Class
