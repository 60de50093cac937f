' Handles the main form's user actions for a device reached through CommandString: naming a dew
' channel, exporting chart data, switching the debug log tab, setting the variable output voltage
' and the auto-dew level, and driving an external stepper motor with "XS:" commands. xs_attr_fetch
' reads the motor's state, and it reads the motor's settings once per appearance of the motor,
' guarded by xs_init. The menu handlers send new settings and keep their checkmarks in step with
' the values that the fetch reads back. Preset step counts live in the move buttons' text and in
' SaveSetting entries under the "Pegasus" application and the current instance section.
' ppb_revision walks the Windows device tree to find the controller's USB description.
Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter ends editing of the dew channel name. It locks the box, moves focus onward and stores
    ''' the name for this instance. Other keys pass through untouched, and any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub DewBLabel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DewBLabel.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Enter) Then
                DewBLabel.ReadOnly = True
                DewBLabel.BorderStyle = BorderStyle.None
                ' SendKeys queues a Tab, which moves focus to the next control in tab order. The
                ' box then leaves edit mode visually as well as logically.
                SendKeys.Send("{TAB}")
                ' An empty name falls back to the default label before saving, so this handler
                ' never stores an empty name.
                If DewBLabel.TextLength = 0 Then DewBLabel.Text = "Dew B CH"
                DewBLabel.BackColor = Color.FromArgb(54, 54, 54)
                SaveSetting("Pegasus", instance, "dewB_name", DewBLabel.Text)
            End If
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Exports the four charts as CSV data and PNG images. The files go into a folder under
    ''' Documents\Pegasus Astro\&lt;instance&gt;\ whose name is the current time in yyyy_MM_dd_HH_mm
    ''' form.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ' A failure to create the folder is ignored here. Any later write that depends on the
            ' folder then fails inside the second Try, which reports one generic export error.
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Pegasus Astro\" + instance + "\" + DateTime.Now.ToString("yyyy_MM_dd_HH_mm"))
        Catch exf As Exception

        End Try



        Try
            ' ExportSeriesValues copies every series of a chart into a DataSet. Only the voltage
            ' DataSet is checked for rows before all four are written.
            Dim vds As DataSet = ChartVolt.DataManipulator.ExportSeriesValues
            Dim cds As DataSet = ChartCurr.DataManipulator.ExportSeriesValues
            Dim tds As DataSet = ChartTemp.DataManipulator.ExportSeriesValues
            Dim hds As DataSet = ChartHum.DataManipulator.ExportSeriesValues

            ' Table 0 holds the first voltage series. With zero rows, nothing is written and the
            ' user gets a warning instead.
            If vds.Tables(0).Rows.Count > 0 Then

                ExportDatasetToCsv(vds, "voltage")
                ExportDatasetToCsv(cds, "current")
                ExportDatasetToCsv(tds, "temperature")
                ExportDatasetToCsv(hds, "humidity")

                ' Each image path rebuilds the timestamp from DateTime.Now instead of reusing one
                ' value. The folder name depends on the minute when each call runs.
                ChartVolt.SaveImage(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Pegasus Astro\" + instance + "\" + DateTime.Now.ToString("yyyy_MM_dd_HH_mm") + "\voltage" + ".png", System.Drawing.Imaging.ImageFormat.Png)
                ChartCurr.SaveImage(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Pegasus Astro\" + instance + "\" + DateTime.Now.ToString("yyyy_MM_dd_HH_mm") + "\current" + ".png", System.Drawing.Imaging.ImageFormat.Png)
                ChartTemp.SaveImage(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Pegasus Astro\" + instance + "\" + DateTime.Now.ToString("yyyy_MM_dd_HH_mm") + "\temperature" + ".png", System.Drawing.Imaging.ImageFormat.Png)
                ChartHum.SaveImage(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Pegasus Astro\" + instance + "\" + DateTime.Now.ToString("yyyy_MM_dd_HH_mm") + "\humidity" + ".png", System.Drawing.Imaging.ImageFormat.Png)

                ' The same folder path is shown in the prompt and handed to Explorer when the user
                ' answers Yes. Answering No does nothing.
                Dim path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Pegasus Astro\" + instance + "\" + DateTime.Now.ToString("yyyy_MM_dd_HH_mm")
                Dim result As Integer = MessageBox.Show("Data exported to:" + path + ". Open directory?", "Exported Graphs", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                If result = DialogResult.No Then

                ElseIf result = DialogResult.Yes Then
                    System.Diagnostics.Process.Start("explorer.exe", path)
                End If
            Else
                MsgBox("There are no records to export", MsgBoxStyle.Exclamation, "Pocket Powerbox")
            End If

        Catch ex As Exception
            MsgBox("Error in exporting graph data", MsgBoxStyle.Exclamation, "Pocket Powerbox")

        End Try


    End Sub
    ''' <summary>
    ''' Toggles the debug flag. While logging is on, TabPage4 is added to the tab control; otherwise
    ''' it is removed. The handler flips Checked itself, so the flag and the tab always follow the
    ''' new checkmark.
    ''' </summary>
    Private Sub DebugLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DebugStripMenu.Click
        If DebugStripMenu.Checked = False Then
            debug = True
            DebugStripMenu.Checked = True
            LogInTabControl1.TabPages.Add(TabPage4)

        Else
            debug = False
            DebugStripMenu.Checked = False
            LogInTabControl1.TabPages.Remove(TabPage4)


        End If

    End Sub
    ''' <summary>
    ''' The changelog name is relative, so it resolves against the process's current directory.
    ''' Process.Start opens it with the shell's associated program.
    ''' </summary>
    Private Sub LogInButton3_Click_1(sender As Object, e As EventArgs) Handles LogInButton3.Click
        Dim fileName As String
        fileName = "changelog.txt"

        If File.Exists(fileName) Then
            Process.Start(fileName)

        Else
            MsgBox("Changelog Does Not Exist", MsgBoxStyle.Exclamation, "File not found")

        End If

    End Sub
    ''' <summary>
    ''' Changing the variable output voltage needs two Yes answers. Any No restores the combo to
    ''' temp_volt_selector, which holds the last accepted value and is kept elsewhere.
    ''' </summary>
    Private Sub LogInComboBox1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles RegVoltCombo.SelectionChangeCommitted
        Dim result As Integer = MessageBox.Show("You are about to modify the voltage of the variable output ->" + RegVoltCombo.Text + "V. Please make sure about this action and ensure that your device can accept the new selected voltage.", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        If result = DialogResult.Yes Then

            Dim result1 As Integer = MessageBox.Show("Set voltage ->" + RegVoltCombo.Text + "V. New setting will be stored into Powerbox's memory", "Double Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            If result1 = DialogResult.Yes Then
                ' The command carries the combo text as-is. For example, a selection of 12 sends
                ' "P2:12".
                CommandString("P2:" & RegVoltCombo.Text, False)
            Else
                RegVoltCombo.Text = temp_volt_selector
                RegVoltCombo.Refresh()
            End If

        Else
            RegVoltCombo.Text = temp_volt_selector
            RegVoltCombo.Refresh()

        End If
    End Sub
    ''' <summary>
    ''' Flips the direction checkmark only after the user confirms. Checking sends "XS:8#2" and
    ''' unchecking sends "XS:8#1". xs_attr_fetch treats a read-back value of 2 as reversed, so the
    ''' checkmark and the device stay consistent.
    ''' </summary>
    Private Sub xs_reverse_Click(sender As Object, e As EventArgs) Handles xs_reverse.Click
        Dim result As Integer = MessageBox.Show("Reverse motor direction if you see that motor requires negative steps to move your focuser outwards. This is a one off setting.", "Reverse Motor Direction?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            If xs_reverse.CheckState = CheckState.Unchecked Then
                xs_reverse.CheckState = CheckState.Checked
                CommandString("XS:8#2", False)

            Else
                xs_reverse.CheckState = CheckState.Unchecked
                CommandString("XS:8#1", False)

            End If

        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The four step-mode items behave as a radio group: each click checks one item, clears the
    ''' other three and sends "XS:9#1" to "XS:9#4". xs_attr_fetch maps the same numbers back to
    ''' these items.
    ''' </summary>
    Private Sub xs_stepfull_Click(sender As Object, e As EventArgs) Handles xs_stepfull.Click
        xs_stepfull.Checked = True
        xs_stephalf.Checked = False
        xs_step8.Checked = False
        xs_step16.Checked = False
        CommandString("XS:9#1", False)

    End Sub
    Private Sub xs_stephalf_Click(sender As Object, e As EventArgs) Handles xs_stephalf.Click
        xs_stepfull.Checked = False
        xs_stephalf.Checked = True
        xs_step8.Checked = False
        xs_step16.Checked = False
        CommandString("XS:9#2", False)

    End Sub
    Private Sub xs_step8_Click(sender As Object, e As EventArgs) Handles xs_step8.Click
        xs_stepfull.Checked = False
        xs_stephalf.Checked = False
        xs_step8.Checked = True
        xs_step16.Checked = False
        CommandString("XS:9#3", False)

    End Sub
    Private Sub xs_step16_Click(sender As Object, e As EventArgs) Handles xs_step16.Click
        xs_stepfull.Checked = False
        xs_stephalf.Checked = False
        xs_step8.Checked = False
        xs_step16.Checked = True
        CommandString("XS:9#4", False)

    End Sub

    ''' <summary>
    ''' The branch follows the checkmark's state when the click is handled. In the Checked state the
    ''' handler asks for a step count. In any other state it sends a count of 0 and clears the
    ''' checkmark.
    ''' </summary>
    Private Sub xs_backlash_steps_Click(sender As Object, e As EventArgs) Handles xs_backlash_steps.Click
        If xs_backlash_steps.CheckState = CheckState.Checked Then
            Dim Value As String = InputBox("Enter backlash steps", "Backlash Compensation ", "Type step count")
            ' Input is cut to its first five characters before validation, so 123456 becomes
            ' 12345. Only whole numbers pass, so a sign or a decimal point is refused. InputBox
            ' returns an empty string on Cancel, so an empty value means the user cancelled.
            Value = New String(Value.Take(5).ToArray())
            If Value Like "*[!0-9]*" Then
                MsgBox("Backlash steps must be a positive numeric value", MsgBoxStyle.Critical, "Error")
                xs_backlash_steps.CheckState = CheckState.Unchecked
                Exit Sub
            End If

            ' Reached when the prompt was cancelled or left empty. The checkmark is cleared so
            ' that it does not claim compensation is on.
            If Value = "" Then
                xs_backlash_steps.CheckState = CheckState.Unchecked
                Exit Sub

            End If
            ' For example, an entry of 150 sends "XS:10#150" and shows "(150)" in the tooltip.
            CommandString("XS:10#" & Value, False)
            xs_backlash_steps.ToolTipText = "Backlash Compensation is ON: (" & Value & ")"

        Else
            ' A count of 0 is the off value. xs_attr_fetch shows compensation as on only for a
            ' read-back count above zero.
            CommandString("XS:10#0", False)
            xs_backlash_steps.ToolTipText = "Backlash Compensation is OFF"
            xs_backlash_steps.CheckState = CheckState.Unchecked

        End If
    End Sub

    ''' <summary>
    ''' The speed items form another radio group. The fixed choices send 400, 1000 or 200 with
    ''' "XS:7#". xs_attr_fetch maps any other read-back value to the Custom item.
    ''' </summary>
    Private Sub xs_speed_pega_Click(sender As Object, e As EventArgs) Handles xs_speed_pega.Click
        xs_speed_pega.Checked = True
        xs_speed_hsm.Checked = False
        xs_speed_low.Checked = False
        xs_speed_custom.Checked = False

        CommandString("XS:7#400", False)

    End Sub
    Private Sub xs_speed_hsm_Click(sender As Object, e As EventArgs) Handles xs_speed_hsm.Click
        xs_speed_pega.Checked = False
        xs_speed_hsm.Checked = True
        xs_speed_low.Checked = False
        xs_speed_custom.Checked = False

        CommandString("XS:7#1000", False)

    End Sub
    Private Sub xs_speed_low_Click(sender As Object, e As EventArgs) Handles xs_speed_low.Click
        xs_speed_pega.Checked = False
        xs_speed_hsm.Checked = False
        xs_speed_low.Checked = True
        xs_speed_custom.Checked = False


        CommandString("XS:7#200", False)

    End Sub
    ''' <summary>
    ''' The checkmarks move to Custom before the prompt. A cancelled or refused entry therefore
    ''' leaves Custom checked with no command sent. The item's caption is updated only by
    ''' xs_attr_fetch.
    ''' </summary>
    Private Sub xs_speed_custom_Click(sender As Object, e As EventArgs) Handles xs_speed_custom.Click
        xs_speed_pega.Checked = False
        xs_speed_hsm.Checked = False
        xs_speed_low.Checked = False
        xs_speed_custom.Checked = True
        Dim Value As String = InputBox("Enter custom speed", "Max speed ", 200)
        ' As with backlash, only the first five characters are kept and any non-digit is refused.
        ' For example, "2500" sends "XS:7#2500".
        Value = New String(Value.Take(5).ToArray())
        If Value Like "*[!0-9]*" Then
            MsgBox("Speed must be a positive numeric value", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If Value = "" Then
            Exit Sub

        End If
        CommandString("XS:7#" & Value, False)

    End Sub
    Private Sub LogInButton13_Click(sender As Object, e As EventArgs) Handles LogInButton13.Click
        CommandString("XS:6", False)

    End Sub
    Private Sub LogInButton12_Click(sender As Object, e As EventArgs) Handles LogInButton12.Click
        ' Sends the target from the xs_step_goto control. For example, a value of 3000 gives
        ' "XS:3#3000".
        CommandString("XS:3#" & xs_step_goto.Value, False)

    End Sub
    ''' <summary>
    ''' Polls the external motor. The reply to "XS:2" must contain "XS:200" for the motor group to
    ''' be enabled. Otherwise the group is disabled and xs_init is set, so the next successful poll
    ''' reads the motor's settings again.
    ''' </summary>
    Private Sub xs_attr_fetch()
        Dim xs As String
        xs = CommandString("XS:2", False)
        If xs.Contains("XS:200") Then
            xs_groupbox.Enabled = True
            xs_groupbox.TextColour = Color.LimeGreen
            xs_groupbox.Refresh()
            ' Fields are separated by '#', and field 1 is shown as the focuser position. For
            ' example, a reply of "XS:200#1500" shows 1500.
            Dim attr() As String = xs.Split("#"c)
            xs_focus_pos_label.Text = attr(1)

            ' There is no Try around this read. A reply without a '#' field, or with a non-numeric
            ' one, throws out of this method to its caller. Field 1 equal to 1 means the motor
            ' shows as running, and xs_motor_run_status records the same state as 1 or 0.
            If CDbl(CommandString("XS:1", False).Split("#"c)(1)) = 1 Then
                xs_motor_gif.Image = My.Resources.gear1
                xs_motor_move_label.Text = "RUNNING"
                xs_motor_move_label.ForeColor = Color.Red
                xs_motor_run_status = 1
            Else
                xs_motor_gif.Image = My.Resources.gear_static
                xs_motor_move_label.Text = "IDLE"
                xs_motor_move_label.ForeColor = Color.DarkGray
                xs_motor_run_status = 0
            End If
            ' xs_init is cleared before the settings are read. An exception in the block below
            ' therefore stops the remaining reads, and they are not retried until the group has
            ' been disabled once.
            If xs_init = True Then
                xs_init = False

                Try

                    ' The string field is compared with numbers, so VB converts it to a number.
                    ' "400" matches 400, and a non-numeric field throws into the Catch below.
                    Dim xs_speed As String = CommandString("XS:7", False).Split("#"c)(1)
                    If xs_speed = 400 Then
                        xs_speed_pega.Checked = True
                        xs_speed_hsm.Checked = False
                        xs_speed_low.Checked = False
                        xs_speed_custom.Checked = False

                    ElseIf xs_speed = 1000 Then
                        xs_speed_pega.Checked = False
                        xs_speed_hsm.Checked = True
                        xs_speed_low.Checked = False
                        xs_speed_custom.Checked = False

                    ElseIf xs_speed = 200 Then
                        xs_speed_pega.Checked = False
                        xs_speed_hsm.Checked = False
                        xs_speed_low.Checked = True
                        xs_speed_custom.Checked = False

                    Else
                        xs_speed_pega.Checked = False
                        xs_speed_hsm.Checked = False
                        xs_speed_low.Checked = False
                        xs_speed_custom.Checked = True
                        ' The five-character input allows up to 99999, which CInt takes whole.
                        xs_speed_custom.Text = "Custom (" & CInt(xs_speed) & ")"

                    End If


                    ' Step modes 1 to 4 select the matching item. Any other value falls back to
                    ' full step, the same item that "XS:9#1" sets.
                    Dim xs_step As String = CommandString("XS:9", False).Split("#"c)(1)
                    If xs_step = 1 Then
                        xs_stepfull.Checked = True
                        xs_stephalf.Checked = False
                        xs_step8.Checked = False
                        xs_step16.Checked = False
                    ElseIf xs_step = 2 Then
                        xs_stepfull.Checked = False
                        xs_stephalf.Checked = True
                        xs_step8.Checked = False
                        xs_step16.Checked = False
                    ElseIf xs_step = 3 Then
                        xs_stepfull.Checked = False
                        xs_stephalf.Checked = False
                        xs_step8.Checked = True
                        xs_step16.Checked = False
                    ElseIf xs_step = 4 Then
                        xs_stepfull.Checked = False
                        xs_stephalf.Checked = False
                        xs_step8.Checked = False
                        xs_step16.Checked = True
                    Else
                        xs_stepfull.Checked = True
                        xs_stephalf.Checked = False
                        xs_step8.Checked = False
                        xs_step16.Checked = False

                    End If


                    ' Only 2 marks the direction as reversed. Any other number clears the
                    ' checkmark.
                    Dim xs_dir As String = CommandString("XS:8", False).Split("#"c)(1)
                    If xs_dir = 2 Then
                        xs_reverse.CheckState = CheckState.Checked
                    Else
                        xs_reverse.CheckState = CheckState.Unchecked
                    End If
                    ' The backlash count is read with "XS:11". For example, a value of 150 checks
                    ' the item and shows "Backlash Steps (150)"; 0 unchecks it.
                    Dim xs_backlash_number As String = CommandString("XS:11", False).Split("#"c)(1)
                    If CDbl(xs_backlash_number) > 0 Then
                        xs_backlash_steps.CheckState = CheckState.Checked
                        xs_backlash_steps.ToolTipText = "Backlash Steps (" & xs_backlash_number & ")"

                    Else
                        xs_backlash_steps.CheckState = CheckState.Unchecked
                        xs_backlash_steps.ToolTipText = "Backlash Compensation"
                    End If


                Catch ex As Exception

                End Try

            End If

        Else
            ' With no valid reply the group greys out, and the next valid reply triggers a full
            ' settings read.
            xs_init = True
            xs_groupbox.Enabled = False
            xs_groupbox.TextColour = Color.DimGray
            xs_groupbox.Refresh()

        End If


    End Sub


    ''' <summary>
    ''' Each move button passes its own caption as the step count. The preset labels below set these
    ''' captions to numbers, with negated values on the minus buttons.
    ''' </summary>
    Private Sub xs_motor_step_min_1_Click(sender As Object, e As EventArgs) Handles xs_motor_step_min_1.Click
        move_ext_stepper(xs_motor_step_min_1.Text)

    End Sub

    Private Sub xs_motor_step_plus_1_Click(sender As Object, e As EventArgs) Handles xs_motor_step_plus_1.Click
        move_ext_stepper(xs_motor_step_plus_1.Text)

    End Sub
    ''' <summary>
    ''' steps comes from button text, so the text must convert to Integer or the call throws; the
    ''' preset handlers only store numeric text. The label switches to RUNNING without waiting for
    ''' the device, and the next xs_attr_fetch corrects it. The return value is always -1.
    ''' </summary>
    Private Function move_ext_stepper(ByVal steps As Integer) As Integer
        ' A negative count is sent with its sign. For example, a caption of -200 sends
        ' "XS:4#-200".
        CommandString("XS:4#" & steps, False)
        xs_motor_gif.Image = My.Resources.gear1
        xs_motor_move_label.ForeColor = Color.Red
        xs_motor_move_label.Text = "RUNNING"

        Return (-1)
    End Function
    Private Sub xs_motor_step_plus_2_Click(sender As Object, e As EventArgs) Handles xs_motor_step_plus_2.Click
        move_ext_stepper(xs_motor_step_plus_2.Text)

    End Sub

    Private Sub xs_motor_step_min_2_Click(sender As Object, e As EventArgs) Handles xs_motor_step_min_2.Click
        move_ext_stepper(xs_motor_step_min_2.Text)

    End Sub

    Private Sub xs_motor_step_plus_3_Click(sender As Object, e As EventArgs) Handles xs_motor_step_plus_3.Click
        move_ext_stepper(xs_motor_step_plus_3.Text)

    End Sub

    Private Sub xs_motor_step_plus_4_Click(sender As Object, e As EventArgs) Handles xs_motor_step_plus_4.Click
        move_ext_stepper(xs_motor_step_plus_4.Text)

    End Sub

    Private Sub xs_motor_step_min_3_Click(sender As Object, e As EventArgs) Handles xs_motor_step_min_3.Click
        move_ext_stepper(xs_motor_step_min_3.Text)

    End Sub

    Private Sub xs_motor_step_min_4_Click(sender As Object, e As EventArgs) Handles xs_motor_step_min_4.Click
        move_ext_stepper(xs_motor_step_min_4.Text)

    End Sub
    ''' <summary>
    ''' Sets the first preset pair. The value keeps at most five characters, and IsNumeric decides
    ''' validity, so signs and decimals pass here, unlike the backlash entry. Cancel or an empty
    ''' entry leaves the preset unchanged.
    ''' </summary>
    Private Sub LogInLabel11_Click(sender As Object, e As EventArgs) Handles LogInLabel11.Click
        Dim Value As String = InputBox("Enter steps", "Set motor 1st preset ", xs_motor_step_plus_1.Text)
        Value = New String(Value.Take(5).ToArray())
        If Not IsNumeric(Value) And Not Value = "" Then
            MsgBox("Rate should be a numeric value", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If Value = "" Then
            Exit Sub

        End If
        ' The minus button gets the negated value. For example, an entry of 200 gives captions
        ' -200 and 200.
        xs_motor_step_min_1.Text = CStr(-CDbl(Value))
        xs_motor_step_plus_1.Text = Value
        ' The value is stored per instance under motor_rate1, so it is available to code that
        ' restores the presets.
        SaveSetting("Pegasus", instance, "motor_rate1", Value)

    End Sub

    Private Sub LogInLabel12_Click(sender As Object, e As EventArgs) Handles LogInLabel12.Click
        Dim Value As String = InputBox("Enter steps", "Set motor 2nd preset ", xs_motor_step_plus_2.Text)
        Value = New String(Value.Take(5).ToArray())
        If Not IsNumeric(Value) And Not Value = "" Then
            MsgBox("Rate should be a numeric value", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If Value = "" Then
            Exit Sub

        End If
        xs_motor_step_min_2.Text = CStr(-CDbl(Value))
        xs_motor_step_plus_2.Text = Value
        SaveSetting("Pegasus", instance, "motor_rate2", Value)

    End Sub

    Private Sub LogInLabel13_Click(sender As Object, e As EventArgs) Handles LogInLabel13.Click
        Dim Value As String = InputBox("Enter steps", "Set motor 3rd preset ", xs_motor_step_plus_3.Text)
        Value = New String(Value.Take(5).ToArray())
        If Not IsNumeric(Value) And Not Value = "" Then
            MsgBox("Rate should be a numeric value", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If Value = "" Then
            Exit Sub

        End If
        xs_motor_step_min_3.Text = CStr(-CDbl(Value))
        xs_motor_step_plus_3.Text = Value
        SaveSetting("Pegasus", instance, "motor_rate3", Value)

    End Sub

    ''' <summary>
    ''' Releasing the mouse on the aggressiveness bar asks for confirmation before the level is
    ''' sent. The device keeps the level, according to the prompt.
    ''' </summary>
    Private Sub LogInTrackBar2_MouseUp(sender As Object, e As MouseEventArgs) Handles DewAggrBar.MouseUp
        Dim result As MsgBoxResult = MsgBox("This is a one-off setting stored in memory and retrieved during controller startup. Do you want to set auto-dew to power level ->" & DewAggrBar.Value & "?    We recommend to set the value to 8", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Auto-Dew Heater Aggresiveness")
        If result = MsgBoxResult.Yes Then
            Try
                ' The level maps linearly to 50 + level × 20. For example, the recommended level 8
                ' sends "PD:210" and level 0 sends "PD:50". Failures are swallowed.
                CommandString("PD:" + CStr(50 + DewAggrBar.Value * 20), False)

            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Routes through the connect button handler before starting the diagnostic tests. The prompt
    ''' states that this disconnects the software from the device.
    ''' </summary>
    Private Sub DiagnosticsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiagnosticsToolStripMenu.Click
        Dim result As Integer = MessageBox.Show("Click yes to enter diagnostic tests. This action will disconnect powerbox from this software", "Enter Diagnostics tests?", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If result = DialogResult.Yes Then
            ConnectButton_Click(sender, e)
            t_diag()

        End If


    End Sub

    ''' <summary>
    ''' Searches present devices for one whose parent's ID begins with "USB\" and which has a child
    ''' node. Its hardware ID must begin with "USB\VID_0403&amp;PID_6015" and its bus-reported
    ''' description with "PPB". The first match's description is returned. With no match, or on any
    ''' exception, the function ends without a Return and yields Nothing.
    ''' </summary>
    Private Function ppb_revision() As String
        Dim DeviceInfoData As SP_DEVINFO_DATA
        Dim GUID_DEVCLASS_NULL As Guid
        GUID_DEVCLASS_NULL = New Guid()

        ' With DIGCF_ALLCLASSES, the empty GUID passed below does not restrict the search to one
        ' device class.
        Dim Flag As DiGetClassFlags = DiGetClassFlags.DIGCF_PRESENT Or DiGetClassFlags.DIGCF_ALLCLASSES Or DiGetClassFlags.DIGCF_PROFILE 'All devices present on system

        Try


            Dim MemberIndex As Integer = 0

            ' The device information list must be released with SetupDiDestroyDeviceInfoList. This
            ' happens on the match path and after the loop ends.
            Dim lpDeviceInfoSet As System.IntPtr = SetupDiGetClassDevs(GUID_DEVCLASS_NULL, Nothing, IntPtr.Zero, Flag)

            Dim result As Boolean

            Do

                ' A VB array declared with bound 2048 holds 2049 bytes. Buffers are rebuilt on
                ' each pass, so no ID from a previous device carries over.
                Dim PropertyBuffer(2048) As Byte
                Dim PropertyBufferSize As Integer = 0
                Dim parent_inst As UInteger = 0
                Dim child_inst As UInteger = 0
                Dim parent_id As String = ""

                ' SetupAPI requires CbSize to be set before each SetupDiEnumDeviceInfo call. The
                ' structure is reused across passes.
                DeviceInfoData.CbSize = CType(Marshal.SizeOf(DeviceInfoData), UInteger)

                result = SetupDiEnumDeviceInfo(lpDeviceInfoSet, MemberIndex, DeviceInfoData)

                ' CM_ functions return 0 on success. If the parent lookup fails, parent_id stays
                ' empty and the USB test below skips this device.
                If CM_Get_Parent(parent_inst, DeviceInfoData.DevInst, 0) = 0 Then
                    PropertyBufferSize = 0

                    ' The size comes back in characters, not bytes, so the decode below multiplies
                    ' by 2. For example, a 30-character ID reads 60 bytes.
                    CM_Get_Device_ID_Size(PropertyBufferSize, parent_inst, 0)

                    ' The buffer length is given in characters: 2049 \ 2 = 1024.
                    If CM_Get_Device_ID(parent_inst, PropertyBuffer, PropertyBuffer.Length \ 2, 0) = 0 Then
                        parent_id = System.Text.Encoding.Unicode.GetString(PropertyBuffer, 0, PropertyBufferSize * 2)
                    End If
                End If

                ' Only a device with at least one child node qualifies.
                Dim child As Boolean = (CM_Get_Child(child_inst, DeviceInfoData.DevInst, 0) = 0)

                If parent_id.StartsWith("USB\") And child Then

                    Dim HardwareIdBuffer(2048) As Byte

                    PropertyBufferSize = 0
                    ' The size returned here is already in bytes, so the decode uses it as-is. A
                    ' hardware ID list is a multi-string, and StartsWith tests only its first
                    ' entry.
                    SetupDiGetDeviceRegistryProperty(lpDeviceInfoSet, DeviceInfoData, SetupDiGetDeviceRegisTryPropertyEnum.SPDRP_HARDWAREID, IntPtr.Zero, HardwareIdBuffer, 2048, PropertyBufferSize)
                    Dim HardwareId As String = System.Text.Encoding.Unicode.GetString(HardwareIdBuffer, 0, PropertyBufferSize)

                    PropertyBufferSize = 0
                    ' The property key names the bus-reported description that the USB device
                    ' supplies.
                    DEVPKEY_Device_BusReportedDeviceDesc = New DEVPROPKEY With {.fmtid = New Guid("540B947E-8B40-45BC-A8A2-6A0B894CBDA2"), .pid = 4}
                    Dim propertyType As UInteger = 0
                    ' The buffer holds 260 characters: 520 bytes when SystemDefaultCharSize is 2.
                    ' It is freed right after the string is copied out.
                    Dim DescriptionBuffer As IntPtr = Marshal.AllocHGlobal(260 * Marshal.SystemDefaultCharSize)
                    SetupDiGetDeviceProperty(lpDeviceInfoSet, DeviceInfoData, DEVPKEY_Device_BusReportedDeviceDesc, propertyType, DescriptionBuffer, 260 * Marshal.SystemDefaultCharSize, PropertyBufferSize, 0)

                    Dim description As String = Marshal.PtrToStringUni(DescriptionBuffer)
                    Marshal.FreeHGlobal(DescriptionBuffer)

                    ' Both tests must pass. The list is released before returning, because the
                    ' Return skips the cleanup after the loop.
                    If HardwareId.StartsWith("USB\VID_0403&PID_6015") And description.StartsWith("PPB") Then
                        SetupDiDestroyDeviceInfoList(lpDeviceInfoSet)
                        Return description
                    End If
                End If
                MemberIndex += 1
            Loop While result

            ' Reached when enumeration runs out of devices without a match.
            SetupDiDestroyDeviceInfoList(lpDeviceInfoSet)


        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' The split button's main part behaves exactly like the connect button.
    ''' </summary>
    Private Sub ToolStripSplitButton1_ButtonClick(sender As Object, e As EventArgs) Handles ConnectButtonTool.ButtonClick
        ConnectButton_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Stores 1 or 0 for this instance, following the checkmark as it stands when the click is
    ''' handled.
    ''' </summary>
    Private Sub autoconnect_check_Click(sender As Object, e As EventArgs) Handles autoconnect_check.Click
        If autoconnect_check.Checked = True Then
            SaveSetting("Pegasus", instance, "autoconnect", 1)


        Else
            SaveSetting("Pegasus", instance, "autoconnect", 0)


        End If

    End Sub

    ''' <summary>
    ''' Starts PPB.exe with the argument "second". The name is relative, so the file is located
    ''' through the current directory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Dim p As ProcessStartInfo = New ProcessStartInfo


        p.FileName = "PPB.exe"
        p.Arguments = "second"
        Process.Start(p)


    End Sub

    ''' <summary>
    ''' Levels below 8 colour the bar blue, and 8 or above colour it dark red. Only the red branch
    ''' forces a repaint.
    ''' </summary>
    Private Sub DewAggrBar_Click(sender As Object, e As EventArgs) Handles DewAggrBar.Click
        If DewAggrBar.Value < 8 Then
            DewAggrBar.StripAmountColour = Color.FromArgb(23, 119, 151)
        ElseIf DewAggrBar.Value >= 8 Then
            DewAggrBar.StripAmountColour = Color.DarkRed
            DewAggrBar.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Sets the fourth preset pair with the same rules as the first: five characters kept,
    ''' IsNumeric check, and Cancel or an empty entry ignored. For example, an entry of 500 gives
    ''' captions -500 and 500, and 500 is stored under motor_rate4.
    ''' </summary>
    Private Sub LogInLabel14_Click(sender As Object, e As EventArgs) Handles LogInLabel14.Click
        Dim Value As String = InputBox("Enter steps", "Set motor 4th preset ", xs_motor_step_plus_4.Text)
        Value = New String(Value.Take(5).ToArray())
        If Not IsNumeric(Value) And Not Value = "" Then
            MsgBox("Rate should be a numeric value", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If Value = "" Then
            Exit Sub

        End If
        xs_motor_step_min_4.Text = CStr(-CDbl(Value))
        xs_motor_step_plus_4.Text = Value
        SaveSetting("Pegasus", instance, "motor_rate4", Value)
    End Sub
End Class
