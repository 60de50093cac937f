' Event handlers for the main window of a desktop program that talks to a powered device through
' CommandString, sending short colon-separated text commands and reading back colon-separated
' replies. User actions (dew sliders, auto-dew, LED, startup profile, unit choice, output names)
' become commands or saved settings. A background polling loop asks for a status line about every
' 300 ms while isConnected is True and writes the values to labels, warnings and charts. On the
' first good reply after connecting it also sets up the model-specific layout and may offer a
' firmware upgrade. Settings are kept per instance, so two devices can each keep their own names
' and units.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Management
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports System.Threading
Imports System.Net

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The slider value is appended to the command text, so a value of 128 sends "P3:128". Polling
    ''' and DewFull also set this value, which can raise this handler and send the command again.
    ''' </summary>
    Private Sub DewTrackBar1_ValueChanged() Handles DewTrackBar1.ValueChanged
        CommandString("P3:" & DewTrackBar1.Value, False)

    End Sub

    ''' <summary>
    ''' Same as the first dew slider but with the "P4:" prefix, so a value of 0 sends "P4:0".
    ''' </summary>
    Private Sub DewTrackBar2_ValueChanged() Handles DewTrackBar2.ValueChanged
        CommandString("P4:" & DewTrackBar2.Value, False)

    End Sub

    ''' <summary>
    ''' Turning auto-dew on sends "PD:1" and locks both manual sliders, because the polling loop
    ''' then copies the device's dew levels into them. Turning it off sends "PD:0" and unlocks them.
    ''' Any exception, including one from CommandString, is swallowed, so the checkbox and sliders
    ''' can change even when the command did not go through.
    ''' </summary>
    Private Sub AutoDewCheck_CheckedChanged(sender As Object) Handles AutoDewCheck.CheckedChanged
        Try
            'Auto Dew Enable Function
            If AutoDewCheck.Checked = False Then
                CommandString("PD:0", False)
                DewTrackBar1.Enabled = True
                DewTrackBar2.Enabled = True

            Else
                CommandString("PD:1", False)
                DewTrackBar1.Enabled = False
                DewTrackBar2.Enabled = False
                MsgBox("AutoDew has been enabled and stored into memory. " &
                           "This means that every time device boots this setting will be retrieved." & vbNewLine & "Standalone Operation ensures that device does not require a PC",
                           MsgBoxStyle.Information, "AutoDew ON - Standalone Operation")


            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sends "PL:1" when the switch reads as toggled and "PL:0" otherwise.
    ''' </summary>
    Private Sub LedOnOffSwitch1_Click(sender As Object, e As EventArgs) Handles LedOnOffSwitch1.Click
        If LedOnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.Toggled Then
            CommandString("PL:1", False)
        Else
            CommandString("PL:0", False)
        End If

    End Sub

    ''' <summary>
    ''' The choice is only stored and applied while first_load is True. Index 1 selects °F, and any
    ''' other index falls back to °C. The value is saved under the current instance, so a second
    ''' device window keeps its own unit.
    ''' </summary>
    Private Sub ComboboxUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboboxUnits.SelectedIndexChanged

        If first_load = True Then
            Try
                If ComboboxUnits.SelectedIndex = 1 Then
                    SaveSetting("Pegasus", instance, "imperial", "1")
                    imperial = True
                    temp_symbol = "°F"

                Else
                    SaveSetting("Pegasus", instance, "imperial", "0")
                    imperial = False
                    temp_symbol = "°C"
                End If
            Catch
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Answering No cancels the close. Any other answer lets the form close.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If MessageBox.Show("Do you want to exit?", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Writes every row of every table in order into one file, with no header row and no line
    ''' separating the tables. Fields are joined with ";", so a row holding 1, "a" and 2.5 becomes
    ''' "1;a;2.5". Each row ends with a newline, and WriteLine adds one more at the end of the file.
    ''' </summary>
    Private Sub ExportDatasetToCsv(ByVal MyDataSet As DataSet, chart_type As String)
        Dim dtTable As DataTable
        Dim sbBuilder As New System.Text.StringBuilder()
        Dim blnFirstField As Boolean = True


        ' The writer is opened outside the Try, in the folder that the graph export creates. The
        ' folder name is only minute-precise, so a second export of the same chart in that minute
        ' overwrites the file.
        Dim objStreamWriter As StreamWriter = New StreamWriter( _
         My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Pegasus Astro\" + instance + "\" + Date.Now.ToString("yyyy_MM_dd_HH_mm") + "\" + chart_type + ".csv")

        ' Clearing a new builder does nothing here; the builder starts empty.
        sbBuilder.Clear()

        Try
            For Each dtTable In MyDataSet.Tables
                For Each dtDataRow As DataRow In dtTable.Rows
                    blnFirstField = True
                    For Each objItem In dtDataRow.ItemArray
                        If blnFirstField = False Then
                            sbBuilder.Append(";")
                        End If

                        sbBuilder.Append(objItem.ToString())
                        blnFirstField = False
                    Next

                    sbBuilder.Append(Environment.NewLine)
                Next
            Next
        Catch ex As Exception

        End Try
        ' Rows built before an exception are still written, because the write happens after the
        ' swallowed catch.
        objStreamWriter.WriteLine(sbBuilder)
        objStreamWriter.Close()

    End Sub


    ''' <summary>
    ''' Each list position maps to a four-digit pattern, for example position 0 sends "PE:1111" and
    ''' position 3 sends "PE:0000". A position outside 0 to 3 sends nothing but still shows the
    ''' stored message. Any exception is reported as a request to connect first.
    ''' </summary>
    Private Sub LogInButton3_Click(sender As Object, e As EventArgs) Handles SetStartup.Click
        Try
            If OutStartup.SelectedIndex = 0 Then
                CommandString("PE:1111", False)
            ElseIf OutStartup.SelectedIndex = 1 Then
                CommandString("PE:1010", False)
            ElseIf OutStartup.SelectedIndex = 2 Then
                CommandString("PE:0101", False)
            ElseIf OutStartup.SelectedIndex = 3 Then
                CommandString("PE:0000", False)
            End If
            MsgBox("Power startup config stored in EEPROM", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Connect to UPB first", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' The file name is relative, so it is looked for in the process's current working directory,
    ''' and Process.Start opens it with its associated program.
    ''' </summary>
    Private Sub LogInButton4_Click(sender As Object, e As EventArgs)
        Dim MyFile As String
        MyFile = "changelog.txt"
        If File.Exists(MyFile) Then
            System.Diagnostics.Process.Start(MyFile)
        Else
            MsgBox("Changelog Does Not Exist", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "File not found")
        End If
    End Sub


    Private Sub CheckForUpdatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        Try
            Dim version As String
            version = My.Application.Info.Version.ToString
            Dim client As New WebClient
            Dim testdownload As String = client.DownloadString("http://updates.example/release/ppb.txt")
            If testdownload.Contains(version) Then
                MsgBox("You have the latest version", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Check for Updates")
            Else
                t_update()
            End If
        Catch
            MsgBox("Cannot fetch latest release information", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Refused while auto-dew is on, because polling would overwrite the sliders. Otherwise both
    ''' sliders go to 255, and their ValueChanged handlers then send "P3:255" and "P4:255".
    ''' </summary>
    Private Sub DewFull_Click(sender As Object, e As EventArgs) Handles DewFull.Click

        If AutoDewCheck.Checked = True Then
            MsgBox("Cannot set Dew Heaters to Full when Auto-Dew is enabled", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Auto-Dew is ON")

        Else
            DewTrackBar1.Value = 255
            DewTrackBar2.Value = 255

        End If

    End Sub

    ''' <summary>
    ''' Runs on the BackgroundWorker and loops until isConnected turns False or an upgrade is
    ''' accepted. Each pass sends "PA" and splits the reply on ":". From the code, the fields are: 0
    ''' the device marker, 1 the input voltage, 2 the raw current, 3 to 5 temperature, humidity and
    ''' dew point, 6 and 7 the output states, 8 and 9 the dew levels, 10 the auto-dew flag, and 12
    ''' the regulated voltage. A one-time setup block runs while JustConnected is True. Every good
    ''' reply then refreshes the readings.
    ''' </summary>
    Private Sub PollWorker_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles PollWorker.DoWork

        Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture

        While isConnected = True

            Dim nfi As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
            Try
                PAcom = CommandString("PA", False)
                Dim pa_fields As String() = PAcom.Split(New Char() {":"c})

                ' This block runs once per connection, because JustConnected is cleared inside it.
                ' It resets the traffic counters, switches the connect controls to their connected
                ' look, and copies the device's current state into the controls.
                If pa_fields(0).Contains("PPB") And JustConnected = True Then
                    ConnectButtonTool.Image = My.Resources.icons8_connected_40
                    JustConnected = False
                    force_disconnect = False
                    DiagnosticsToolStripMenu.Enabled = True
                    tx_count = 0
                    rx_count = 0
                    tx_failed = 0
                    StatusBar1.Text = "Connected"
                    StatusBar1.RectangleColor = Color.FromArgb(63, 119, 151)
                    StatusBar1.Invalidate()
                    ConnectButton.BaseColour = Color.FromArgb(63, 119, 151)
                    ConnectButton.Text = "Disconnect"
                    ConnectButtonTool.ToolTipText = "Disconnect from device"
                    ConnectButton.Invalidate()

                    BTComboBox.Enabled = False

                    ' Field 6 and field 7 hold "1" when the matching output is on. Any other text
                    ' shows the switch as off.
                    If pa_fields(6) = "1" Then
                        OnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.Toggled
                    Else
                        OnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.NotToggled
                    End If

                    If pa_fields(7) = "1" Then
                        OnOffSwitch2.Toggled = LogInOnOffSwitch.Toggles.Toggled
                    Else
                        OnOffSwitch2.Toggled = LogInOnOffSwitch.Toggles.NotToggled
                    End If

                    Try
                        ppbrev = ppb_revision()
                        ' The "PV" reply is parsed as a number, so "2.5" becomes 2.5. That number
                        ' drives every firmware check below.
                        firmware = Convert.ToDouble(CommandString("PV", False))
                        LabelFirmware.Text = "Firmware: v" & firmware
                        ' Each model check offers an upgrade only for the listed firmware numbers,
                        ' and the numbers must match exactly as doubles. On Yes, the connect
                        ' button handler runs, the upgrade dialog is queued on the UI thread, and
                        ' the polling loop exits.
                        If (firmware = 1.2 Or firmware = 1.3 Or firmware = 1.4) And ppbrev.Contains("PPB rev") Then
                            PPB_type = "PPB"
                            Dim fw_update As Integer
                            fw_update = MessageBox.Show("Your Pocket Powerbox is eligible to a new firmware. Would you like to upgrade your current firmware v" & firmware & " -> " & "v1.5" & "?", "Firmware upgrade is recommended", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                            Select Case fw_update
                                Case DialogResult.Yes
                                    ConnectButton_Click(sender, e)
                                    UpgradeFirmware()
                                    Exit While
                                Case DialogResult.No

                            End Select

                        End If

                        If (firmware = 2.5 Or firmware = 2.4 Or firmware = 2.3 Or firmware = 2.2 Or firmware = 2.1) And ppbrev.Contains("PPBADV") Then
                            PPB_type = "PPBADV"
                            Dim fw_update As Integer
                            fw_update = MessageBox.Show("Your Pocket Powerbox Advance is eligible to a new firmware. Would you like to upgrade your current firmware v" & firmware & " -> " & "v2.6" & "?", "Firmware upgrade is recommended", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                            Select Case fw_update
                                Case DialogResult.Yes
                                    ConnectButton_Click(sender, e)
                                    UpgradeFirmware()
                                    Exit While
                                Case DialogResult.No
                                    'Do Nothing
                            End Select

                        End If

                        ' Any firmware up to and including 2.6 on a model whose revision contains
                        ' "PPBMicro" gets the offer. For example, 2.6 qualifies and 2.7 does not.
                        If firmware <= 2.6 And ppbrev.Contains("PPBMicro") Then
                            PPB_type = "PPBMicro"
                            Dim fw_update As Integer
                            fw_update = MessageBox.Show("Your Pocket Powerbox Micro is eligible to a new firmware. Would you like to upgrade your current firmware v" & firmware & " -> " & "v2.7" & "?", "Firmware upgrade is recommended", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                            Select Case fw_update
                                Case DialogResult.Yes
                                    ConnectButton_Click(sender, e)
                                    UpgradeFirmware()
                                    Exit While
                                Case DialogResult.No
                                    'Do Nothing
                            End Select

                        End If

                    Catch
                    End Try

                    Try
                        ' launch_firmware forces the upgrade path for a "PPBADV" revision without
                        ' asking. Unlike the prompts above, the loop does not exit here.
                        If launch_firmware = True And ppbrev.Contains("PPBADV") Then
                            PPB_type = "PPBADV"
                            ConnectButton_Click(sender, e)
                            UpgradeFirmware()
                        End If
                    Catch
                    End Try

                    Try
                        ' fet_calc chooses, on every later poll, between the per-port "PC" readout
                        ' and the current derived from the "PA" reply.
                        If ppbrev.Contains("PPBADV") Or ppbrev = "PPB revE" Or ppbrev.Contains("PPBMicro") Then
                            device_curr_analysis = True
                            fet_calc = True
                            curr_analysis_label.Visible = True
                            curr_analysis_txt.Visible = True
                        Else
                            device_curr_analysis = False
                            fet_calc = False
                            curr_analysis_label.Visible = False
                            curr_analysis_txt.Visible = False
                        End If

                        ' With this layout the regulated-voltage selector is shown and filled from
                        ' field 12. The battery help panels are pushed behind it. The other branch
                        ' brings those panels forward and leaves the selector hidden.
                        If firmware > 2 And ppbrev.Contains("PPBADV") Or ppbrev.Contains("PPBMicro") Then
                            focus_info.Dock = DockStyle.None
                            focus_info.SizeMode = PictureBoxSizeMode.Zoom
                            RegVoltCombo.Visible = True
                            adjvolt_label.Visible = True
                            BattPaginator.SendToBack()
                            LabelBattHelp.SendToBack()
                            LabelNotSupport.SendToBack()
                            RegVoltCombo.Text = Convert.ToInt16(pa_fields(12), nfi) 'Get Voltage Value
                            temp_volt_selector = Convert.ToInt16(pa_fields(12), nfi) 'Get Voltage Value
                            RegVoltCombo.Refresh()
                            model_label.Text = "Model: " & ppbrev

                        Else
                            LogInThemeContainer1.Text = "EldeLix - Pocket Powerbox"

                            ' The " [2]" suffix marks the window of the second instance, here and
                            ' in the model titles below.
                            If instance = "PPB_2" Then
                                LogInThemeContainer1.Text = "EldeLix - Pocket Powerbox" & " [2]"
                            End If
                            focus_info.Dock = DockStyle.Fill
                            focus_info.SizeMode = PictureBoxSizeMode.Normal
                            LabelNotSupport.BringToFront()
                            BattPaginator.BringToFront()
                            LabelBattHelp.BringToFront()
                            LabelBattHelp.Visible = True
                            model_label.Text = "Model: " & ppbrev

                        End If

                        If ppbrev.Contains("PPBMicro") Then
                            LogInThemeContainer1.Text = "EldeLix - PPB Micro"
                            ' The "7" entry is removed from the regulated-voltage list for this
                            ' model.
                            RegVoltCombo.Items.Remove("7")
                            If instance = "PPB_2" Then
                                LogInThemeContainer1.Text = "EldeLix - PPB Micro" & " [2]"
                            End If
                        End If

                        If ppbrev.Contains("PPBADV") Or ppbrev.Contains("Advance") Then
                            LogInThemeContainer1.Text = "EldeLix - PPB Advance"

                            If instance = "PPB_2" Then
                                LogInThemeContainer1.Text = "EldeLix - PPB Advance" & " [2]"
                            End If
                            LogInThemeContainer1.Invalidate()

                        End If

                        ' Any firmware of 1.5 or higher satisfies this test, so, for example, 1.4
                        ' hides the aggressiveness group and 2.1 shows it.
                        If firmware > 2.2 Or firmware >= 1.5 Then
                            AutoDewAgrGroupBox.Visible = True
                        Else
                            AutoDewAgrGroupBox.Visible = False
                        End If

                    Catch
                    End Try

                    Try
                        Dim dew_aggr As Integer
                        ' The value comes from the part after the first ":" of the "DA" reply and
                        ' is scaled to slider steps by subtracting 50 and dividing by 20. For
                        ' example, 210 gives 8, which selects the dark red strip, while 150 gives
                        ' 5, which selects the blue strip.
                        dew_aggr = CInt(CommandString("DA", False).Split(":"c)(1)) 'Fetch Dew Aggressiveness Values
                        DewAggrBar.Value = (dew_aggr - 50) / 20
                        If DewAggrBar.Value < 7 Then
                            DewAggrBar.StripAmountColour = Color.FromArgb(23, 119, 151)

                        ElseIf DewAggrBar.Value >= 8 Then
                            DewAggrBar.StripAmountColour = Color.DarkRed

                        End If

                    Catch

                    End Try

                    ' The LED is switched on at every connect, and the switch is set to match.
                    CommandString("PL:1", False)
                    LedOnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.Toggled

                    ' Field 10 equal to 1 means auto-dew is on in the device. The sliders are then
                    ' locked, as in the checkbox handler.
                    If pa_fields(10) = 1 Then
                        AutoDewCheck.Checked = True
                        DewTrackBar1.Enabled = False
                        DewTrackBar2.Enabled = False
                    Else
                        AutoDewCheck.Checked = False
                        DewTrackBar1.Enabled = True
                        DewTrackBar2.Enabled = True
                    End If

                    ' The sliders take the device's stored dew levels. This can raise their
                    ' ValueChanged handlers, which send the same levels back to the device.
                    DewTrackBar1.Value = pa_fields(8)
                    DewTrackBar2.Value = pa_fields(9)
                    PowerGlobalStrip.Enabled = True
                    OnOffSwitch1.Enabled = True
                    OnOffSwitch2.Enabled = True
                    DewFull.Enabled = True
                    DewOff.Enabled = True
                    AutoDewCheck.Enabled = True
                    SetStartup.Enabled = True
                    RegVoltCombo.Enabled = True
                    LedOnOffSwitch1.Enabled = True
                    RebootButton1.Enabled = True
                    DewAggrBar.Enabled = True

                End If

                ' Every reply whose first field contains the marker resets notCon to 0 and
                ' refreshes the readings below.
                If pa_fields(0).Contains("PPB") = True Then
                    notCon = 0
                    txtboxVoltage.Text = pa_fields(1) & "V"
                    ' The raw current is divided by 65 and rounded to one decimal, so 650 gives
                    ' "10.0". This value is shown unless fet_calc picks the "PC" readout.
                    curr = FormatNumber(pa_fields(2) / 65, 1)

                    Try
                        If Not fet_calc Then
                            txtboxCurrent.Text = curr & "A"
                        Else
                            ' From the code, the "PC" reply holds the total current in field 1,
                            ' the quad ports and the two dew channels in fields 2 to 4, and the
                            ' uptime in milliseconds in field 5. A carriage return is stripped
                            ' from the last dew value. For example, an uptime of 90061000 ms shows
                            ' as 1 day, 1 hour and 1 min.
                            Dim measurements As String() = CommandString("PC", False).Split(New Char() {":"c})
                            txtboxCurrent.Text = measurements(1) & "A"
                            curr_analysis_txt.Text = "Quad Ports: " & measurements(2) & "A" & "  Dew A: " & measurements(3) & "A" & "  Dew B: " & measurements(4).Replace(vbCr, "") & "A"
                            Dim t As TimeSpan = TimeSpan.FromMilliseconds(measurements(5))
                            uptimeLabel.Text = "Uptime: " & t.Days & " days, " & t.Hours & " hours, " & t.Minutes & " min"

                        End If
                    Catch ex As Exception
                    End Try

                    Try
                        voltage = battlevel(Convert.ToDouble(pa_fields(1), CultureInfo.InvariantCulture))
                    Catch
                    End Try

                    Try

                        ' The literal "nan" in field 3 means the sensor has no reading. The boxes
                        ' then show "-" and the warning icon appears. Otherwise the temperature
                        ' and dew point are converted by tempconv for display, and the raw values
                        ' are kept alongside them.
                        If pa_fields(3) <> "nan" Then
                            temp = tempconv(Convert.ToDouble(pa_fields(3), CultureInfo.InvariantCulture))
                            temp_raw = Convert.ToDouble(pa_fields(3), CultureInfo.InvariantCulture)
                            rh = Convert.ToDouble(pa_fields(4), nfi)
                            dp = tempconv(Convert.ToDouble(pa_fields(5), CultureInfo.InvariantCulture))
                            dp_raw = Convert.ToDouble(pa_fields(5), CultureInfo.InvariantCulture)
                            txtboxTemp.Text = temp & temp_symbol
                            txtboxRH.Text = pa_fields(4) & "%"
                            txtboxDP.Text = dp & temp_symbol
                            WarnBox.Visible = False

                        Else
                            txtboxTemp.Text = "-"
                            txtboxRH.Text = "-"
                            txtboxDP.Text = "-"
                            WarnBox.Visible = True
                            ToolTip1.SetToolTip(WarnBox, "Temperature/Humidity sensor not operational")
                        End If
                    Catch
                    End Try

                    Try
                        Dim nchart As Date = DateTime.Now()
                        Dim diff As Double
                        ' A chart point is added only when more than 10 seconds have passed since
                        ' dchart, and dchart is then reset. The charts therefore gain one point
                        ' per series about every 10 seconds, however fast the polling runs.
                        diff = DateDiff(DateInterval.Second, dchart, nchart)

                        If diff > 10 Then 'Graph refresh rate
                            ChartTemp.Series("Series1").Points.AddXY(Date.Now.ToString("dd MMM HH:mm:ss"), temp)
                            ChartHum.Series("Series1").Points.AddXY(Date.Now.ToString("dd MMM HH:mm:ss"), rh)
                            ChartTemp.Series("Series2").Points.AddXY(Date.Now.ToString("dd MMM HH:mm:ss"), dp)
                            ChartVolt.Series("Series1").Points.AddXY(Date.Now.ToString("dd MMM HH:mm:ss"), voltage)
                            ChartCurr.Series("Series1").Points.AddXY(Date.Now.ToString("dd MMM HH:mm:ss"), curr)
                            graph_count = 0
                            dchart = Date.Now()
                        End If
                    Catch
                    End Try

                    Try
                        ' The box is shown when the temperature is within 5 degrees of the dew
                        ' point but not equal to it. For example, a temperature of 12 and a dew
                        ' point of 9 give a gap of 3, which shows it. A gap of exactly 0 hides it.
                        If Math.Abs(temp - dp) < 5 And Math.Abs(temp - dp) > 0 Then 'Humidity function box
                            HumBox.Visible = True
                        Else
                            HumBox.Visible = False

                        End If
                    Catch
                    End Try

                    If firmware > 2 Then
                        xs_attr_fetch()
                    End If

                    ' With firmware 2 or higher, "PS" supplies three statistics in fields 1 to 3
                    ' of its reply.
                    If firmware >= 2 Then
                        Try
                            Dim amp_hour As String()
                            amp_hour = CommandString("PS", False).Split(New Char() {":"c})
                            label_avgcurrent.Text = amp_hour(1)
                            label_aph.Text = amp_hour(2)
                            label_wph.Text = amp_hour(3)
                        Catch
                        End Try

                    End If

                    Try
                        ' Input above 14.3 V or below 11 V shows the warning, sets both outputs to
                        ' off and sets both dew sliders to 0. For example, 10.8 V triggers it, and
                        ' the slider change sends "P3:0" and "P4:0".
                        If Convert.ToDouble(pa_fields(1), nfi) > 14.3 Or Convert.ToDouble(pa_fields(1), nfi) < 11 Then
                            voltBox.Visible = True
                            OnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.NotToggled
                            OnOffSwitch2.Toggled = LogInOnOffSwitch.Toggles.NotToggled
                            DewTrackBar1.Value = 0
                            DewTrackBar2.Value = 0
                        Else
                            voltBox.Visible = False
                        End If
                    Catch ex As Exception
                    End Try
                    taskbar_suminfo.Text = "DC Input:" & txtboxVoltage.Text & " | " & "Temp:" & txtboxTemp.Text & " | " & "RH:" & txtboxRH.Text

                End If

                ' While auto-dew is on, the sliders follow the device's levels on every poll, not
                ' just at connect time.
                If AutoDewCheck.Checked = True Then
                    DewTrackBar1.Value = pa_fields(8)
                    DewTrackBar2.Value = pa_fields(9)
                End If
                ' About 300 ms between polls, plus the time the commands themselves take. An
                ' exception anywhere above skips this wait, because the sleep sits inside the same
                ' Try.
                Thread.Sleep(300)

            Catch ex As Exception
            End Try
        End While
    End Sub


    ''' <summary>
    ''' A click unlocks the name box for editing and darkens it so the edit mode is visible.
    ''' </summary>
    Private Sub Out1Label_Click(sender As Object, e As EventArgs) Handles Out1Label.Click
        Out1Label.ReadOnly = False
        Out1Label.BackColor = Color.FromArgb(30, 30, 30)
        Out1Label.BorderStyle = BorderStyle.FixedSingle

    End Sub

    Private Sub Out1Label_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Out1Label.KeyPress
        Try
            ' Enter ends the edit and moves focus on with a simulated Tab. An empty name is put
            ' back to the default before it is saved under the current instance. Other keys are
            ' left to normal typing.
            If e.KeyChar = ChrW(Keys.Enter) Then

                Out1Label.ReadOnly = True
                Out1Label.BorderStyle = BorderStyle.None
                SendKeys.Send("{TAB}")

                If Out1Label.TextLength = 0 Then
                    Out1Label.Text = "Quad Output"
                End If

                Out1Label.BackColor = Color.FromArgb(54, 54, 54)
                SaveSetting("Pegasus", instance, "quadout_name", Out1Label.Text)

            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns at once. The dialog is posted to the main window's thread, so the caller goes on.
    ''' </summary>
    Private Sub UpgradeFirmware()
        ' The dialog is created on the calling thread, but it is shown through BeginInvoke on the
        ' window's own thread, so the polling thread is not blocked by it.
        Dim childform = New Form3
        BeginInvoke(New MethodInvoker(Sub() childform.ShowDialog()))

    End Sub

    ''' <summary>
    ''' Unlocks the second output's name box for editing, like the first output.
    ''' </summary>
    Private Sub Out2Label_Click(sender As Object, e As EventArgs) Handles Out2Label.Click
        Out2Label.ReadOnly = False
        Out2Label.BackColor = Color.FromArgb(30, 30, 30)
        Out2Label.BorderStyle = BorderStyle.FixedSingle

    End Sub

    Private Sub Out2Label_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Out2Label.KeyPress
        Try
            ' Like the first output's handler: Enter locks the box, an empty name becomes "DSLR
            ' Output", and the name is saved under the current instance.
            If e.KeyChar = ChrW(Keys.Enter) Then

                Out2Label.ReadOnly = True
                Out2Label.BorderStyle = BorderStyle.None
                SendKeys.Send("{TAB}")

                If Out2Label.TextLength = 0 Then
                    Out2Label.Text = "DSLR Output"
                End If

                Out2Label.BackColor = Color.FromArgb(54, 54, 54)
                SaveSetting("Pegasus", instance, "dslrout_name", Out2Label.Text)

            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Unlocks the dew channel A name box for editing.
    ''' </summary>
    Private Sub DewALabel_Click(sender As Object, e As EventArgs) Handles DewALabel.Click
        DewALabel.ReadOnly = False
        DewALabel.BackColor = Color.FromArgb(30, 30, 30)
        DewALabel.BorderStyle = BorderStyle.FixedSingle

    End Sub

    ''' <summary>
    ''' Unlocks the dew channel B name box. No Enter handler for it appears here, so it is not saved
    ''' by this code.
    ''' </summary>
    Private Sub DewBLabel_Click(sender As Object, e As EventArgs) Handles DewBLabel.Click
        DewBLabel.ReadOnly = False
        DewBLabel.BackColor = Color.FromArgb(30, 30, 30)
        DewBLabel.BorderStyle = BorderStyle.FixedSingle

    End Sub

    Private Sub DewALabel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DewALabel.KeyPress
        Try
            ' Enter locks the box, puts back "Dew A CH" when the box is empty, and saves the name
            ' under the current instance.
            If e.KeyChar = ChrW(Keys.Enter) Then

                DewALabel.ReadOnly = True
                DewALabel.BorderStyle = BorderStyle.None
                SendKeys.Send("{TAB}")

                If DewALabel.TextLength = 0 Then
                    DewALabel.Text = "Dew A CH"
                End If

                DewALabel.BackColor = Color.FromArgb(54, 54, 54)
                SaveSetting("Pegasus", instance, "dewA_name", DewALabel.Text)


            End If
        Catch
        End Try

    End Sub

End Class
