Imports System.IO

Public Class FirmwareTests

    Private Const Done As String = "FIRMWARE UPLOAD WAS SUCCESSFUL - YOU CAN CLOSE THIS WINDOW"
    Private Const Uploading As String = "UPLOADING FIRMWARE - DO NOT DISCONNECT"

    ''' <summary>
    ''' Yes to the offer at connect opens the firmware window as the program does, on the main
    ''' window's thread; its Firmware Upload runs firmware\avrdude.exe from the working folder,
    ''' which leads, as at the start, to stubs/firmware. The window refuses a model other than the
    ''' one that the poll loop found.
    ''' </summary>
    <Fact>
    Public Sub FirmwareUploadFlashesOnlyTheModelThatWasFound()
        Link(Path.Combine(Root, "stubs", "firmware"), "firmware")
        Link(Path.Combine(Root, "stubs", "firmware", "avrdude.exe"), "firmware\avrdude.exe")

        Using device As StandIn = Helpers.Device("--model", "PPBADV", "--firmware", "2.5"), answers As New Dialogs("Yes")
            Dim form As PPB.Form1 = OpenMain()
            Try
                ' Connect as a user does; Yes to the offer disconnects at once.
                Dim window As PPB.Form3 = Upload(Sub()
                                                     Click(form, "BTComboBox_Click")
                                                     form.BTComboBox.SelectedItem = "PPBTEST1 (COM7)"
                                                     Click(form, "ConnectButton_Click")
                                                 End Sub)
                Assert.Contains("v2.5 -> v2.6", answers.Texts.Single())
                Assert.Equal(Done, window.status.Text)
                Assert.Contains("-> Device Discovered: Pocket Powerbox Advance", window.TextBox1.Text)
                Connect(form)
                Assert.True(WaitFor(Function() form.LabelFirmware.Text = "Firmware: v2.6"), form.LabelFirmware.Text)
                Assert.Single(answers.Texts)
            Finally
                Close(form)
            End Try
        End Using

        Using device As StandIn = Helpers.Device("--model", "PPBMicro", "--firmware", "2.5"), answers As New Dialogs()
            Dim form As PPB.Form1 = OpenMain()
            Try
                PPB.Form1.PPB_type = "PPBADV"
                PPB.Form1.ComPortName = "COM7"
                Dim window As PPB.Form3 = Upload(Sub() Run(form, "UpgradeFirmware"))
                Assert.Equal({"Cannot verify 100% your Powerbox type"}, answers.Texts)
                Assert.DoesNotContain("Starting Firmware Update", window.TextBox1.Text)
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' A device that does not answer the probe, and a bootloader that does not answer avrdude
    ''' after PF, each end the upload as failed, and Firmware Upload can be pressed again.
    ''' </summary>
    <Fact>
    Public Sub FirmwareUploadWithoutAnAnswerFailsAndCanBeRetried()
        Link(Path.Combine(Root, "stubs", "firmware"), "firmware")
        Link(Path.Combine(Root, "stubs", "firmware", "avrdude.exe"), "firmware\avrdude.exe")
        PPB.Form1.PPB_type = "PPBADV"
        PPB.Form1.ComPortName = "COM7"

        Using device As StandIn = Helpers.Device(), answers As New Dialogs()
            Dim form As PPB.Form1 = OpenMain()
            ' The device stops, and goes on after 8 s, so that a window that waits for its answer
            ' does not wait for ever.
            device.Signal("STOP")
            Dim resumer As New Threading.Thread(Sub()
                                                    Threading.Thread.Sleep(8000)
                                                    device.Signal("CONT")
                                                End Sub)
            resumer.Start()
            Try
                Dim window As PPB.Form3 = Upload(Sub() Run(form, "UpgradeFirmware"))
                Assert.Equal({New TimeoutException().Message}, answers.Texts)
                Assert.True(window.Button1.Enabled)
            Finally
                resumer.Join()
                Close(form)
            End Try
        End Using

        Using device As StandIn = Helpers.Device("--boot-seconds", "0"), answers As New Dialogs()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Dim window As PPB.Form3 = Upload(Sub() Run(form, "UpgradeFirmware"))
                Assert.Contains("programmer is not responding", window.TextBox1.Text)
                Assert.Equal("FIRMWARE UPLOAD FAILED", window.status.Text)
                Assert.True(window.Button1.Enabled)
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs open, which leads the program to open the firmware window, presses Firmware Upload in
    ''' it once, and closes it when the upload has ended or has not begun, or after 90 s;
    ''' returns the window.
    ''' </summary>
    Private Shared Function Upload(open As Action) As PPB.Form3
        Dim window As PPB.Form3 = Nothing
        Dim deadline As Date = Date.Now.AddSeconds(90)
        Dim ended As Boolean = False
        Dim apart As Boolean = False
        Using timer As New Timer() With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    If window Is Nothing Then
                        window = Application.OpenForms.OfType(Of PPB.Form3)().FirstOrDefault()
                        If window Is Nothing Then Return
                        apart = window.InvokeRequired
                        Click(window, "Button1_Click")
                    ElseIf Not ended AndAlso (window.status.Text <> Uploading Or Date.Now > deadline) Then
                        ended = True
                        window.Close()
                    End If
                End Sub
            timer.Start()
            open()
            Assert.True(WaitFor(Function() ended, 90), If(window Is Nothing, "no firmware window", window.TextBox1.Text))
            ' On a thread of its own the window hangs in Mono's X11 driver.
            Assert.False(apart, "the firmware window runs on a thread of its own")
        End Using
        Return window
    End Function

    ''' <summary>Makes the link name -> target in the working folder, with ln as the start does.</summary>
    Private Shared Sub Link(target As String, name As String)
        ' Mono's argument parsing keeps a backslash inside single quotes.
        Process.Start("ln", "-sfn '" & target & "' '" & name & "'").WaitForExit()
    End Sub

End Class
