Imports System.IO
Imports System.IO.File
Imports System.IO.Path
Imports System.IO.Directory
Imports System.Text
Imports System.Security.Cryptography
Imports System.Globalization.CultureInfo

Public Class Form3
    ''' <summary>
    ''' Both fields are kept at class level so that Sync_Output can kill the same flashing process
    ''' that Button1_Click started, once a success or failure line comes in.
    ''' </summary>
    Dim psi As Diagnostics.ProcessStartInfo
    Dim cmd As Diagnostics.Process

    ''' <summary>
    ''' Process output events fire on background threads, so Async_Data_Received uses this delegate
    ''' to move each line onto the UI thread.
    ''' </summary>
    Private Delegate Sub InvokeWithString(text As String)

    ''' <summary>
    ''' Probes the device over serial and checks its reply against the type chosen in Form1, then
    ''' starts the flashing process asynchronously; success or failure is detected later in
    ''' Sync_Output, not here.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            SerialPort1.Close()

            If SerialPort1.IsOpen Then
                MsgBox("Device is already in use", MsgBoxStyle.Exclamation, "Failure")
            Else
                ' The port name comes from the main form, and the text query runs at 9600 baud;
                ' with a 1000 ms ReadTimeout, a silent device makes ReadLine throw after one
                ' second, which lands in the Catch block.
                SerialPort1.PortName = Form1.ComPortName
                SerialPort1.BaudRate = 9600
                SerialPort1.ReadTimeout = 1000
                SerialPort1.Open()
            End If

        ' Clearing both buffers makes the next ReadLine return the reply to P# rather than
        ' leftover bytes.
        SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

        ' check first what type of device is connected to avoid massive bootloader upgrades.
        Dim PPB_init As String
        Dim PPB_version As String

            SerialPort1.WriteLine("P#")
            PPB_init = SerialPort1.ReadLine

            ' The reply is matched by substring, so extra characters around the token are
            ' tolerated.
            If (PPB_init.Contains("PPB_OK") Or PPB_init.Contains("PPBA_OK") Or PPB_init.Contains("PPBM_OK")) Then

                ' The version is only queried once the device has been recognised, and it is
                ' echoed into the log before flashing starts.
                SerialPort1.WriteLine("PV")
                PPB_version = SerialPort1.ReadLine

            Else
                 MsgBox("Cannot detect Pocket Powerbox. Better skip firmware upgrade", MsgBoxStyle.Exclamation, "Skipping firmware upgrade")
                SerialPort1.Close()
                Exit Sub
            End If

            ' The port is closed right after PF so the external process can open the same COM
            ' port; the button is disabled to block a second upload while flashing runs.
            SerialPort1.WriteLine("PF")
            SerialPort1.Close()
            Button1.Enabled = False

        ' Naming the firmware files for each device type
        Dim FilePPB As String = "pa_ppb_v1.5.hex"
        Dim FilePPBADV As String = "pa_ppbadv_2_6.hex"
        Dim FilePPBMicro As String = "pa_ppbmicro_2_7.hex"

        ' The tool and hex paths are relative, so they resolve against the working directory's
        ' firmware folder.
        psi = New ProcessStartInfo("firmware\avrdude.exe")

            ' Both the device reply and the Form1 selection must agree, or the upload aborts and
            ' the button is re-enabled; all three types target an atmega328 with the arduino
            ' programmer, the first at 57600 baud and the other two at 115200.
            If (PPB_init.Contains("PPB_OK") And Form1.PPB_type = "PPB") Then
                TextBox1.AppendText("-> Device Discovered: Pocket Powerbox" & Environment.NewLine)
                ' -D skips the chip erase, -V skips verification, -F overrides the signature
                ' check, and ":i" marks the file as Intel hex.
                psi.Arguments = (" -patmega328 -P" & Form1.ComPortName & " -b57600 -D -V -F -carduino -Uflash:w:firmware\" & FilePPB & ":i")
            ElseIf (PPB_init.Contains("PPBA_OK") And Form1.PPB_type = "PPBADV") Then
                TextBox1.AppendText("-> Device Discovered: Pocket Powerbox Advance" & Environment.NewLine)
                psi.Arguments = (" -patmega328 -P" & Form1.ComPortName & " -b115200 -D -V -F -carduino -Uflash:w:firmware\" & FilePPBADV & ":i")
            ElseIf (PPB_init.Contains("PPBM_OK") And Form1.PPB_type = "PPBMicro") Then
                TextBox1.AppendText("-> Device Discovered: Pocket Powerbox Micro" & Environment.NewLine)
                psi.Arguments = (" -patmega328 -P" & Form1.ComPortName & " -b115200 -D -V -F -carduino -Uflash:w:firmware\" & FilePPBMicro & ":i")
            Else
                MsgBox("Cannot verify 100% your Powerbox type", MsgBoxStyle.Exclamation, "Aborting Firmware Upload")
                Button1.Enabled = True
                Exit Sub
        End If

        TextBox1.AppendText("-> Running Firmware Version is " & PPB_version & Environment.NewLine)
            TextBox1.AppendText("-> Starting Firmware Update" & Environment.NewLine)
        TextBox1.AppendText("-> ! HOLD TIGHT THERE !" & Environment.NewLine)

            'Encoding Setup for stderr
            Dim enc As Encoding
            ' The console tool's output is decoded with the OEM code page of the current UI
            ' culture.
            enc = Encoding.GetEncoding(CurrentUICulture.TextInfo.OEMCodePage)

            'ProcessStartInfo
            With psi
                ' Redirecting the streams requires UseShellExecute to be False, and CreateNoWindow
                ' keeps the console hidden.
                .UseShellExecute = False
                .RedirectStandardError = True
                .RedirectStandardOutput = True
                .RedirectStandardInput = True
                .CreateNoWindow = True
                .StandardOutputEncoding = enc
                .StandardErrorEncoding = enc
            End With

            'Process
            cmd = New Process() With {
        .StartInfo = psi,
        .EnableRaisingEvents = True
    }

            'Handlers
            AddHandler cmd.ErrorDataReceived, AddressOf Async_Data_Received
            ' Both streams feed one handler, so progress lines from either reach the log and the
            ' status checks.
            AddHandler cmd.OutputDataReceived, AddressOf Async_Data_Received

            status.Text = "UPLOADING FIRMWARE - DO NOT DISCONNECT"
            status.ForeColor = Color.DarkRed

            'Run
            cmd.Start()
            ' Asynchronous reading can only begin after Start; from then on each line raises an
            ' event on a thread-pool thread.
            cmd.BeginOutputReadLine()
            cmd.BeginErrorReadLine()

        Catch ex As Exception
            ' Any failure above, such as a read timeout, a busy port or a missing executable, ends
            ' here with the port closed and the button re-enabled.
            SerialPort1.Close()
            Button1.Enabled = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Aborting Firmware Upload")
        End Try
    End Sub


    ''' <summary>
    ''' Invoke blocks until Sync_Output has run on the UI thread. When a stream ends, e.Data is
    ''' Nothing, and the exception this causes in Sync_Output comes back through Invoke and is
    ''' discarded here, along with any other.
    ''' </summary>
    Private Sub Async_Data_Received(sender As Object, e As DataReceivedEventArgs)
        Try
            Invoke(New InvokeWithString(AddressOf Sync_Output), e.Data)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Sync_Output(text As String)
        ' These lines are hidden from the log but still go through the checks below; for example,
        ' "flash written" contains "written", so it is not shown yet still triggers the success
        ' branch.
        If (text.Contains("signature") Or text.Contains("Thank you") Or text.Contains("written")) Then
            ' do nothing - we can/want to omit these lines
        Else
            ' The whole text is rewritten on every line so that the tool-name prefix becomes an
            ' arrow in all earlier lines too.
            TextBox1.Text = TextBox1.Text.Replace("avrdude.exe", "-> ")
            TextBox1.AppendText(text & Environment.NewLine)
            TextBox1.ScrollToCaret
        End If

        Try
            ' Check when the firmware upload is starting to grow the progress bar accordingly
            If text.Contains("writing flash") Then
                Timer1.Start
            End If

            ' On success the bar jumps to 100 and the button stays disabled; the process is killed
            ' because nothing more is needed from it.
            If text.Contains("flash written") Then
                Timer1.Stop
                Me.ProgressBar1.Value = 100
                Label1.Text = "Progress 100%"
                TextBox1.AppendText("==[ Firmware Upload was successful ]==" & Environment.NewLine)
                TextBox1.AppendText("==[ You can now close this window ]==" & Environment.NewLine)
                Button1.Enabled = False
                status.Text = "FIRMWARE UPLOAD WAS SUCCESSFUL - YOU CAN CLOSE THIS WINDOW"
                status.ForeColor = Color.DarkGreen
                cmd.Kill
                ElseIf (text.Contains("programmer is not responding") Or text.Contains("can't open device") Or text.Contains(" No such file")) Then
                    TextBox1.AppendText("==[ Firmware Upload Failed ]==" & Environment.NewLine)
                    status.Text = "FIRMWARE UPLOAD FAILED"
                    Button1.Enabled = True
                    status.ForeColor = Color.DarkRed
                    cmd.Kill
            End If
        Catch ex As Exception
            ' ignore exceptions
        End Try

    End Sub

    ''' <summary>
    ''' Starting from 0, each tick adds 20 while the value is below 80 (0→20→40→60→80), so the bar
    ''' waits at 80% until "flash written" sets it to 100.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If (Me.ProgressBar1.Value < 80) Then
            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 20
            Label1.Text = "Progress " & Me.ProgressBar1.Value & "%"
        End If
    End Sub

    ''' <summary>
    ''' Sets the title and intro text for the type selected in Form1, and Button1_Click appends its
    ''' log to this text; an unrecognised type leaves the designer defaults in place.
    ''' </summary>
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

            ' Checking for powerbox type
            If (Form1.PPB_type = "PPB") Then
                Me.Text = "Pocket Powerbox - Firmware Upgrade"
                TextBox1.Text = vbCrLf & vbCrLf & "* We strongly advise to upgrade firmware to the new version. " & vbCrLf & "  Lots of new features require this version." & vbCrLf & vbCrLf & "======== FIRMWARE V1.4 CHANGELOG =====================" & vbCrLf & vbCrLf & "1) Applies current calculation of dew heater channels" & vbCrLf & "2) Fixes a bug in decimal point displaying total current." & vbCrLf & "3) Fixes a bug that does not trigger short-wire electronic fuse" & vbCrLf & "3) Report uptime of device" & vbCrLf & "4) Minor firmware code cleanup to reduce size and memory consumption" & vbCrLf & vbCrLf & "=======================================================" & vbCrLf & vbCrLf
            ElseIf (Form1.PPB_type = "PPBADV") Then
                Me.Text = "Pocket Powerbox Advance - Firmware Upgrade"
                TextBox1.Text = vbCrLf & vbCrLf & "* We strongly advise to upgrade firmware to the new version." & vbCrLf & "  Lots of new features require this version." & vbCrLf & vbCrLf & "======== FIRMWARE V2.6 BUGFIX CHANGELOG ===============" & vbCrLf & vbCrLf & "1) Lower the low voltage cut-off protection to < 9.5V " & vbCrLf & "2) Allow Adjustable output to be configured to 7 Volts" & vbCrLf & "3) Stability improvements for voltage and current sensors" & vbCrLf & vbCrLf & "=======================================================" & vbCrLf & vbCrLf
            ElseIf (Form1.PPB_type = "PPBMicro") Then
                Me.Text = "Pocket Powerbox Micro - Firmware Upgrade"
                TextBox1.Text = vbCrLf & vbCrLf & "* We strongly advise to upgrade firmware to the new version." & vbCrLf & "  Lots of new features require this version." & vbCrLf & vbCrLf & "======== FIRMWARE V2.6 BUGFIX CHANGELOG ===============" & vbCrLf & vbCrLf & "1) Auto calibration of current sensors - fixes a bug " & vbCrLf & "   of inaccurate readings - conflicting with PPBADV" & vbCrLf & "2) Allow Adjustable output to be configured to 7 Volts" & vbCrLf & "3) Stability improvements / lower memory consumption" & vbCrLf & vbCrLf & "=======================================================" & vbCrLf & vbCrLf
            End If

    End Sub
End Class
