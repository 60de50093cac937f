' Connects the main window to the controller over a serial port, sending one-line commands and
' reading one-line replies. It also runs a loopback UDP server so local driver software can read
' sensor values and change outputs through the same serial path. Connecting opens the port, starts
' the background poll worker and starts the UDP server thread, which passes device commands to
' CommandString. CommandString's one-slot semaphore keeps each command and its reply together on
' the port. Failed commands add to notCon, and disconnect resets the link and the controls once
' that count is 10 or the user forces it. Load reads per-instance registry settings, picks the UDP
' port and starts the update check.
Imports System.Globalization
Imports System.Management
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'UDP server for driver requests
    Public Sub serverThread()
        Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture

        ' A request that fails inside the loop, such as a bad heater value, is answered ERR and
        ' the next request is served as usual.
        Try
            ' Binding to the loopback address means only processes on this machine can reach the
            ' server. udp_port is 45000 or 45001, as Form1_Load chose it. The Using block closes
            ' the socket once the loop ends.
            Using ascomServer As New UdpClient(New IPEndPoint(IPAddress.Loopback, udp_port))

            ascomServer.Client.SendTimeout = 2000

            ' isConnected is read once per datagram and Receive blocks, so after a disconnect the
            ' loop ends only when the next request has been handled.
            While (isConnected)
                ' Receive overwrites this endpoint with the sender's address and port, and every
                ' reply below is sent back to that sender.
                Dim RemoteIpEndPoint As New System.Net.IPEndPoint(IPAddress.Any, udp_port)
                Dim receivedData As Byte() = ascomServer.Receive(RemoteIpEndPoint)
                Dim returnData As String = System.Text.Encoding.ASCII.GetString(receivedData)
                lbConnections.Items.Add("ASCOM UDP Server [" & RemoteIpEndPoint.Address.ToString() & udp_port & "] <-- " & returnData)
                lbConnections.Items.Add("")

                ' toks is used only by the P3/P4 branches, where toks(1) is the text after the
                ' first colon.
                Dim toks() As String = returnData.Split(":"c)

                ' Matching is against the whole decoded datagram, so a request with a trailing
                ' newline, such as "ST" plus a line feed, matches nothing and is answered ERR.
                Try
                'ST - Temp
                If returnData = "ST" Then
                    ' Sends the raw temperature with invariant formatting, so no unit conversion
                    ' such as tempconv is applied here.
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(Convert.ToString(temp_raw, CultureInfo.InvariantCulture))
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)


                    'DP - Dewpoint 
                ElseIf returnData = "DP" Then
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(Convert.ToString(dp_raw, CultureInfo.InvariantCulture))
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                    'RH - Humidity
                ElseIf returnData = "RH" Then
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(CStr(rh))
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                    'Connected
                ElseIf returnData = "S#" Then
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes("1")
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                    'Probe
                ElseIf returnData = "P#" Then
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes("PPB_OK")
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                    'Query
                ElseIf returnData = "PA" Then
                    ' Sends the cached PAcom text behind a "PA:" prefix, with carriage returns
                    ' removed, instead of asking the device again.
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes("PA:" & PAcom.Replace(vbCr, ""))
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)


                ElseIf returnData = "P1:0" Then
                    ' The device is switched first, then the on-screen switch is set to match, and
                    ' the request itself is echoed back as the acknowledgement whatever the device
                    ' replied.
                    CommandString(returnData)
                    OnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.NotToggled
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(returnData)
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                ElseIf returnData = "P1:1" Then
                    CommandString(returnData)
                    OnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.Toggled
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(returnData)
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                ElseIf returnData = "P2:0" Then
                    CommandString(returnData)
                    OnOffSwitch2.Toggled = LogInOnOffSwitch.Toggles.NotToggled
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(returnData)
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                ElseIf returnData = "P2:1" Then
                    CommandString(returnData)
                    OnOffSwitch2.Toggled = LogInOnOffSwitch.Toggles.Toggled
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(returnData)
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                ElseIf returnData.Contains("P3:") Then
                    CommandString(returnData)
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(returnData)
                    DewTrackBar1.Value = CInt(toks(1))
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                ElseIf returnData.Contains("P4:") Then
                    CommandString(returnData)
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(returnData)
                    DewTrackBar2.Value = CInt(toks(1))
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                ElseIf returnData = "PD:0" Then
                    CommandString(returnData)
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(returnData)
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)
                    ' The echo is sent before the checkbox changes, so the driver is answered even
                    ' if the checkbox update throws.
                    AutoDewCheck.Checked = False

                ElseIf returnData = "PD:1" Then
                    CommandString(returnData)
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(returnData)
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)
                    AutoDewCheck.Checked = True


                ElseIf returnData = "XS:1" Then
                    ' Answers from the xs_motor_run_status field, not from the device.
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(CStr(xs_motor_run_status))
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                ElseIf returnData = "XS:2" Then
                    ' Answers with the position text currently shown on screen, not with a new
                    ' device reading.
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(xs_focus_pos_label.Text.Replace(vbCr, ""))
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                ElseIf returnData.Contains("XS:3") Then
                    ' The run status is set to 1 before the command is forwarded, so an XS:1 query
                    ' that follows reads 1. The reply is "OK" whatever the device answered.
                    xs_motor_run_status = 1
                    CommandString(returnData)
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes("OK")
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)

                ElseIf returnData = "XS:6" Then
                    CommandString("XS:6")
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes("1")
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)


                Else
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes("ERR")
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)
                End If

                Catch ex As Exception
                    Dim sendBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes("ERR")
                    ascomServer.Send(sendBuffer, sendBuffer.Length, RemoteIpEndPoint)
                End Try

            End While
            End Using

        Catch ex As Exception
        End Try


    End Sub


    'Software update check
    Public Sub t_update()
        Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture

        ' Runs on its own thread so the download never blocks the caller. The culture lines above
        ' apply to the calling thread only, not to this one.
        Dim updateThread As ThreadStart = _
            Sub()
                Try

                    Dim client As New WebClient()
                    ' Any download failure lands in the empty Catch, so no notice appears when the
                    ' server cannot be reached.
                    Dim newver As String = client.DownloadString("http://updates.example/release/ppb.txt")

                    'Check to see if the release string contains the running version
                    Dim UpdateScreenForm = New UpdateForm()
                    Dim updateLauncher = New UpdateNoticeLauncher()
                    updateLauncher.Notice = UpdateScreenForm
                    ' The dialog is shown from a further thread that runs the launcher's
                    ' ShowDialog. It is started only when needed, below.
                    Dim t_update_launch As New Thread(New ThreadStart(AddressOf updateLauncher.ShowDialog))
                    UpdateScreenForm.TextBox1.Text = "A new software release is available for download ->" + newver + ". We strongly suggest to update to the latest release for new bug fixes and features."

                    ' The notice appears only when the downloaded text does not contain the
                    ' running assembly version string.
                    If (newver.Contains(My.Application.Info.Version.ToString)) Then
                    Else
                        t_update_launch.Start()
                    End If

                Catch ex As Exception

                End Try
            End Sub

        Dim updatesystem As New Thread(updateThread)
        updatesystem.Start()

    End Sub
    'Diagnostics form
    Public Sub t_diag()
        Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture

        ' Same launch pattern as t_update: an outer thread builds the form and a second thread
        ' runs the launcher's ShowDialog, and errors are swallowed.
        Dim diagThread As ThreadStart =
            Sub()
                Try
                    Dim DiagForm = New Form_diag()
                    Dim diagLauncher = New DiagnosticsLauncher()
                    diagLauncher.Diagnostics = DiagForm
                    Dim t_diag_launch As New Thread(New ThreadStart(AddressOf diagLauncher.ShowDialog))
                    t_diag_launch.Start()

                Catch ex As Exception

                End Try
            End Sub
        Dim diagsystem As New Thread(diagThread)
        diagsystem.Start()
    End Sub


    'Device discovery
    Private Sub BTComboBox_Click(sender As Object, e As EventArgs) Handles BTComboBox.Click

        ' The list is rebuilt on every click, with "Auto Select" first. That entry has no "(COM"
        ' in it, so ConnectButton_Click treats it as a request for automatic discovery.
        BTComboBox.Items.Clear()
        BTComboBox.Items.Add("Auto Select")


        Try
            ' WQL LIKE treats % as a wildcard and needs the doubled backslash to match the literal
            ' backslash in the device ID.
            Dim Search = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PnPEntity WHERE " & _
                                                      " DeviceID LIKE 'FTDIBUS\\VID_0403+PID_6015+PPB%'")

            Dim queryCollection As ManagementObjectCollection = Search.Get()
            Dim m As ManagementObject
            For Each m In queryCollection
                Dim Name As String = m.Item("Name")
                Dim indice As Integer = Name.IndexOf("(")

                Dim Device As String = m.Item("DeviceID")
                ' The first '5' falls at the end of the "6015" segment of the matched ID, so
                ' indice_2 + 2 skips that '5' and the following '+'.
                Dim indice_2 As Integer = Device.IndexOf("5")
                ' Builds "<ID segment> (<port>)". For example, DeviceID
                ' FTDIBUS\VID_0403+PID_6015+PPBX1A\0000 and Name "USB Serial Port (COM5)" give
                ' "PPBX1A (COM5)". The ID segment runs up to the next backslash and the port is
                ' the text inside the Name's parentheses.
                BTComboBox.Items.Add(Device.Substring(indice_2 + 2, Device.IndexOf("\", (indice_2) - 2) - indice_2 - 2) & " (" & Name.Substring(indice + 1, Name.IndexOf(")", (indice + 1)) - indice - 1) & ")")
            Next


        Catch err As ManagementException

            MessageBox.Show("An error occurred while querying for devices: " + err.Message)
        End Try

    End Sub
    'Main serial function for commands
    Public Function CommandString(Command As String, Optional Raw As Boolean = False) As String

        Try
            ' The shared one-slot semaphore lets only one caller at a time write a command and
            ' read its reply, so replies cannot be swapped between the UDP server thread and other
            ' callers.
            sem.Wait()
            Dim RetStr As String
            ' Stale bytes are discarded first so that ReadLine returns the reply to this command
            ' and not leftover output.
            ResetBuffers()
            SerialPort1.WriteLine(Command)
            tx_count = tx_count + 1
            ' ReadLine blocks until a full line arrives or the port's read timeout throws, and a
            ' throw is handled in the Catch below.
            RetStr = SerialPort1.ReadLine()

            If debug = True Then
                lbConnections.Items.Add(Command & "--> " & DateTime.UtcNow().ToLocalTime)
                lbConnections.Items.Add("<-- " & RetStr)
                lbConnections.Items.Add("")
            End If

            rx_count = rx_count + 1
            tx_label.Text = tx_count
            rx_label.Text = rx_count
            txfail_label.Text = tx_failed
            sem.Release()

            Return RetStr

        Catch ex As Exception

            ' Each failure counts toward tx_failed and notCon and then calls disconnect, which
            ' only acts when notCon equals 10. The caller gets the string "0" instead of a device
            ' reply.
            tx_failed = tx_failed + 1
            ' The semaphore is still held during this pause, so other callers wait the extra 250
            ' ms before they can use the port.
            Thread.Sleep(250)
            txfail_label.Text = tx_failed
            sem.Release()
            notCon = notCon + 1
            disconnect()

            Return (0)

        End Try

    End Function
    ''' <summary>
    ''' Writes without taking the semaphore and without reading a reply. The Boolean True is
    ''' returned as the string "True".
    ''' </summary>
    Public Function CommandBlind(Command As String, Optional Raw As Boolean = False) As String

        SerialPort1.WriteLine(Command)
        Return (True)

    End Function

    'Unit conversions
    Public Function tempconv(ByVal t As Double) As Double
        Try
            If imperial = True Then
                ' Rounds to one decimal after converting, for example 20 °C gives 20 × 1.8 + 32 =
                ' 68.0.
                Return Math.Round(t * 1.8 + 32, 1)
            Else
                Return Math.Round(t, 1)
            End If
        Catch
            Return Math.Round(t, 1)
        End Try

    End Function
    ''' <summary>
    ''' The colour follows the same steps: green from 12.3 V up, yellow from 11.6 V up to below 12.3
    ''' V, and red below 11.6 V. For example, 12.0 V gives 45% in yellow.
    ''' </summary>
    Public Function battlevel(ByVal b As Double) As Double

        ' Maps the battery voltage to a percent step, for example 12.45 V gives 70%, and anything
        ' below 11.6 V gives 10%. The input is returned as is.
        If b >= 12.7 Then
            batt_level.Value = 100
            batt_percent.Text = "100%"
            batt_level.ForeColor = Color.Green
        ElseIf b >= 12.6 Then
            batt_level.Value = 90
            batt_percent.Text = "90%"
            batt_level.ForeColor = Color.Green
        ElseIf b >= 12.5 Then
            batt_level.Value = 80
            batt_percent.Text = "80%"
            batt_level.ForeColor = Color.Green
        ElseIf b >= 12.4 Then
            batt_level.Value = 70
            batt_percent.Text = "70%"
            batt_level.ForeColor = Color.Green
        ElseIf b >= 12.3 Then
            batt_level.Value = 60
            batt_percent.Text = "60%"
            batt_level.ForeColor = Color.Green
        ElseIf b >= 12.2 Then
            batt_level.Value = 55
            batt_percent.Text = "55%"
            batt_level.ForeColor = Color.Yellow
        ElseIf b >= 12.1 Then
            batt_level.Value = 50
            batt_percent.Text = "50%"
            batt_level.ForeColor = Color.Yellow
        ElseIf b >= 12 Then
            batt_level.Value = 45
            batt_percent.Text = "45%"
            batt_level.ForeColor = Color.Yellow
        ElseIf b >= 11.9 Then
            batt_level.Value = 30
            batt_percent.Text = "30%"
            batt_level.ForeColor = Color.Yellow
        ElseIf b >= 11.8 Then
            batt_level.Value = 27
            batt_percent.Text = "27%"
            batt_level.ForeColor = Color.Yellow
        ElseIf b >= 11.7 Then
            batt_level.Value = 24
            batt_percent.Text = "24%"
            batt_level.ForeColor = Color.Yellow
        ElseIf b >= 11.6 Then
            batt_level.Value = 20
            batt_percent.Text = "20%"
            batt_level.ForeColor = Color.Yellow
        Else
            batt_level.Value = 10
            batt_percent.Text = "10%"
            batt_level.ForeColor = Color.Red


        End If

        Return b
    End Function

    'Disconnect after repeated communication failures
    Public Sub disconnect()
        ' The teardown runs only when the failure count is exactly 10. ConnectButton_Click sets it
        ' to 10 to force a disconnect.
        If notCon = 10 Then

            isConnected = False
            ConnectButtonTool.Image = My.Resources.icons8_disconnected_40
            ' This only asks the poll worker to stop, and the worker has to check for cancellation
            ' itself. Clearing isConnected above is what ends the UDP server loop.
            PollWorker.CancelAsync()


            StatusBar1.Text = "Not connected"
            StatusBar1.RectangleColor = Color.Red
            StatusBar1.Invalidate()

            PowerGlobalStrip.Enabled = False

            taskbar_suminfo.Text = "-"
            txtboxDP.Text = ""
            txtboxRH.Text = ""
            txtboxTemp.Text = ""

            BTComboBox.Enabled = True
            OnOffSwitch1.Enabled = False
            OnOffSwitch2.Enabled = False
            AutoDewCheck.Enabled = False

            DewTrackBar1.Enabled = False
            DewTrackBar2.Enabled = False
            LedOnOffSwitch1.Enabled = False

            RebootButton1.Enabled = False
            DewFull.Enabled = False
            DewOff.Enabled = False

            SetStartup.Enabled = False

            RegVoltCombo.Enabled = False
            txtboxCurrent.Text = ""
            txtboxDP.Text = ""
            txtboxRH.Text = ""
            txtboxVoltage.Text = ""
            label_avgcurrent.Text = "-"
            label_aph.Text = "-"
            label_wph.Text = "-"

            LabelFirmware.Text = "Firmware:"
            uptimeLabel.Text = "Uptime: "
            model_label.Text = "Model:"

            OnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.NotToggled
            OnOffSwitch2.Toggled = LogInOnOffSwitch.Toggles.NotToggled

            ' The port is closed after the poll worker has been cancelled and the flags cleared,
            ' so the UDP loop stops sending work once its current request is done.
            SerialPort1.Close()
            ConnectButton.BaseColour = Color.FromArgb(42, 42, 42)
            ConnectButton.Text = "Connect"
            ConnectButton.Enabled = True
            ConnectButtonTool.ToolTipText = "Connect to device"
            ConnectButtonTool.Enabled = True
            ConnectButton.Invalidate()

            DiagnosticsToolStripMenu.Enabled = False

            DewAggrBar.Enabled = False

            batt_level.Value = 0
            batt_level.Refresh()
            batt_percent.Text = "-"
            xs_groupbox.Enabled = False
            xs_groupbox.TextColour = Color.Gray
            xs_groupbox.Refresh()

            ' force_disconnect is set only for a user-requested disconnect, so the message box
            ' appears only for a disconnect caused by failures.
            If force_disconnect = False Then MsgBox("Disconnected from device", vbExclamation, "Pocket Powerbox")

        End If

    End Sub
    'Function to connect to PPB
    Public Sub connect_to_powerbox()
        Try

            ' The port is closed first because PortName cannot be changed while the port is open.
            SerialPort1.Close()
            SerialPort1.PortName = ComPortName
            If SerialPort1.IsOpen = True Then
                MsgBox("Serial port is used by another device", vbExclamation, "Cannot connect to device")
            Else
                SerialPort1.Open()
                ' isConnected has to be True before the server thread starts, or its While loop
                ' would exit at once.
                JustConnected = True
                isConnected = True
                PollWorker.RunWorkerAsync()
                Dim t_starter As New Thread(New ThreadStart(AddressOf Me.serverThread))
                ' As a background thread, the server cannot keep the process alive after the
                ' window closes while it waits in Receive.
                t_starter.IsBackground = True
                t_starter.Start()
            End If
        Catch ex As Exception
            ' Any failure while opening, such as a missing port or a port held by another program,
            ' shows this same message.
            MsgBox("Selected port in config tab does not exist", vbExclamation, "Failed to connect to selected device")
            SerialPort1.Close()
        End Try
    End Sub


    Private Sub Form1_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

        SerialPort1.Close()
        ' Clearing the flag lets the UDP server loop end after its next request.
        isConnected = False

    End Sub

    Dim xs_init As Boolean = True
    'Loading up the form 
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'For cross Culture
        System.Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.InvariantCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture

        ' This lets the UDP server thread and the worker threads set control properties directly
        ' without the cross-thread check throwing.
        CheckForIllegalCrossThreadCalls = False
        first_load = True

        RegVoltCombo.Visible = False
        adjvolt_label.Visible = False
        WarnBox.Visible = False
        HumBox.Visible = False
        voltBox.Visible = False
        curr_analysis_label.Visible = False
        curr_analysis_txt.Visible = False


        ' Command() returns the command-line arguments as one string, so only an exact "second" or
        ' "firmware" matches below.
        receivedArg = Command()

        'Check for second instance 
        If receivedArg = "second" Then
            ' A second instance keeps separate registry settings under "PPB_2" and a different UDP
            ' port, so two copies can run side by side without clashing.
            instance = "PPB_2"
            ToolStripButton1.Visible = False
            ToolStripButton3.Visible = False
            LogInThemeContainer1.Text = "Pocket Powerbox [2]"
            udp_port = 45001
        Else
            instance = "PPB"
            udp_port = 45000
        End If

        'Check for runonly firmware
        If receivedArg = "firmware" Then
            launch_firmware = True
        End If


        BattPaginator.BringToFront()
        LabelBattHelp.SendToBack()

        LogInTabControl1.TabPages.Remove(TabPage4)

        focus_info.Dock = DockStyle.Fill
        focus_info.SizeMode = PictureBoxSizeMode.Normal
        LabelNotSupport.BringToFront()


        LabelVersion.Text = "Software: " + My.Application.Info.Version.ToString()

        ' The saved port text, such as "PPBX1A (COM5)", is put back in the list so that
        ' ConnectButton_Click can use it without a new device search.
        BTComboBox.SelectedText = GetSetting("Pegasus", instance, "serialport")
        BTComboBox.Items.Add(GetSetting("Pegasus", instance, "serialport"))
        BTComboBox.SelectedItem = GetSetting("Pegasus", instance, "serialport")

        'For zooming in graphs
        ChartTemp.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
        ChartHum.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
        ChartVolt.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
        ChartCurr.ChartAreas(0).CursorX.IsUserSelectionEnabled = True

        ChartTemp.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
        ChartHum.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
        ChartVolt.ChartAreas(0).CursorY.IsUserSelectionEnabled = True
        ChartCurr.ChartAreas(0).CursorY.IsUserSelectionEnabled = True


        Try

            Out1Label.Text = GetSetting("Pegasus", instance, "quadout_name")
            Out2Label.Text = GetSetting("Pegasus", instance, "dslrout_name")
            DewALabel.Text = GetSetting("Pegasus", instance, "dewA_name")
            DewBLabel.Text = GetSetting("Pegasus", instance, "dewB_name")

            ' GetSetting returns an empty string for a missing key, and in VB an empty string
            ' equals Nothing, so each unset name falls back to its default label.
            If GetSetting("Pegasus", instance, "quadout_name") = Nothing Then Out1Label.Text = "Quad Output"
            If GetSetting("Pegasus", instance, "dslrout_name") = Nothing Then Out2Label.Text = "DSLR Output"
            If GetSetting("Pegasus", instance, "dewA_name") = Nothing Then DewALabel.Text = "Dew A CH"
            If GetSetting("Pegasus", instance, "dewB_name") = Nothing Then DewBLabel.Text = "Dew B CH"
        Catch ex As Exception
            Out1Label.Text = "Quad Output"
            Out2Label.Text = "DSLR Output"
            DewALabel.Text = "Dew A CH"
            DewBLabel.Text = "Dew B CH"
        End Try

        ' The focus motor presets saved by the Edit labels; the minus button holds the negated
        ' preset. Where nothing is saved the designer's steps stay.
        Dim plus_buttons() As LogInButton = {xs_motor_step_plus_1, xs_motor_step_plus_2, xs_motor_step_plus_3, xs_motor_step_plus_4}
        Dim min_buttons() As LogInButton = {xs_motor_step_min_1, xs_motor_step_min_2, xs_motor_step_min_3, xs_motor_step_min_4}
        For i As Integer = 0 To 3
            Dim rate As String = GetSetting("Pegasus", instance, "motor_rate" & (i + 1))
            ' For example, a saved rate of "100" shows as 100 on the plus button and -100 on the
            ' minus button. A non-numeric saved rate would make CDbl throw here.
            If rate <> "" Then
                plus_buttons(i).Text = rate
                min_buttons(i).Text = CStr(-CDbl(rate))
            End If
        Next


        'Auto-Connect logic

        Try

            ' The setting is a string compared with the number 1. An unset key gives an empty
            ' string, which cannot be converted, so it lands in the Catch and autoconnect stays
            ' unchecked.
            If GetSetting("Pegasus", instance, "autoconnect") = 1 Then
                autoconnect_check.Checked = True
                ConnectButton_Click(sender, e)

            Else
                autoconnect_check.Checked = False
            End If
        Catch ex As Exception

        End Try

        Try

            If GetSetting("Pegasus", instance, "imperial") = "1" Then
                ComboboxUnits.SelectedIndex = 1
                imperial = True
                temp_symbol = "°F"
            Else
                imperial = False
                temp_symbol = "°C"
            End If

        Catch
        End Try

        ' The update check runs last, after all settings and any automatic connection have been
        ' handled.
        t_update()

    End Sub

    ''' <summary>
    ''' Shared means one semaphore for every Form1 in the process. An initial count of 1 lets only
    ''' one CommandString call hold it at a time.
    ''' </summary>
    Public Shared sem As New System.Threading.SemaphoreSlim(1)

    Private Sub ConnectButton_Click(sender As Object, e As EventArgs) Handles ConnectButton.Click


        Try
            ' A list entry in the form "name (COMx)" connects directly to the port in the
            ' parentheses, and that choice is saved for the next start.
            If BTComboBox.Text.Contains("(COM") And isConnected = False Then
                SaveSetting("Pegasus", instance, "serialport", BTComboBox.Text)
                Dim Port As String = BTComboBox.Text
                Try
                    Dim indice As Integer = Port.IndexOf("(")
                    ComPortName = (Port.Substring(indice + 1, Port.IndexOf(")", (indice + 1)) - indice - 1))
                Catch
                End Try
                connect_to_powerbox()
            Else
                If Not isConnected Then
                    Try

                        Dim Valor As String
                        Dim Search = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PnPEntity WHERE DeviceID LIKE 'FTDIBUS\\VID_0403+PID_6015%+PPB%'")

                        Dim queryCollection As ManagementObjectCollection = Search.Get()
                        Dim m As ManagementObject
                        ' If several devices match, the last one listed wins. If none match, Valor
                        ' stays Nothing, IndexOf throws, and the Catch reports that no device was
                        ' found.
                        For Each m In queryCollection
                            Valor = m.Item("Name")
                        Next

                        Dim indice As Integer = Valor.IndexOf("(")
                        ComPortName = (Valor.Substring(indice + 1, Valor.IndexOf(")", (indice + 1)) - indice - 1))
                        connect_to_powerbox()


                    Catch
                        MsgBox("Cannot discover a known device", vbExclamation, "Device not found")
                    End Try


                Else
                    ' Setting the count to 10 makes disconnect tear down right away, and
                    ' force_disconnect keeps its message box from appearing.
                    notCon = 10
                    force_disconnect = True
                    disconnect()
                End If
            End If

        Catch
            MsgBox("You haven't selected a valid COM port", vbExclamation)
        End Try

    End Sub

    Private Sub ResetBuffers()
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)

        ' Runs the same connect, discover or disconnect logic as the main connect button.
        ConnectButton_Click(sender, e)

    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ' The check state is switched by hand so it always matches the TopMost state just set.
        If ToolStripButton6.CheckState = CheckState.Unchecked Then
            Me.TopMost = True
            ToolStripButton6.CheckState = CheckState.Checked
        Else
            Me.TopMost = False
            ToolStripButton6.CheckState = CheckState.Unchecked

        End If
    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

    Private Sub LogInButton1_Click_1(sender As Object, e As EventArgs) Handles RebootButton1.Click

        If MsgBox("Are you sure you want to reboot the controller?", MsgBoxStyle.YesNo + vbQuestion, "WARNING") = MsgBoxResult.Yes Then
            Try
                ' CommandString handles serial errors itself and returns "0", so this Catch only
                ' covers other failures.
                CommandString("PF")

            Catch
            End Try
        End If
    End Sub

End Class
