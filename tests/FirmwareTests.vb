Imports System.IO
Imports System.IO.Ports

Public Class FirmwareTests

    Private Const Done As String = "FIRMWARE UPLOAD WAS SUCCESSFUL - YOU CAN CLOSE THIS WINDOW"

    ''' <summary>
    ''' Form3 as UpgradeFirmware creates it, for the model that the poll loop found (PPBADV), runs
    ''' firmware\avrdude.exe from the working folder, which leads, as at the start, to
    ''' stubs/firmware.
    ''' </summary>
    <Fact>
    Public Sub FirmwareUploadFlashesOnlyTheModelThatWasFound()
        Link(Path.Combine(Root, "stubs", "firmware"), "firmware")
        Link(Path.Combine(Root, "stubs", "firmware", "avrdude.exe"), "firmware\avrdude.exe")
        PPB.Form1.PPB_type = "PPBADV"
        PPB.Form1.ComPortName = "COM7"

        Using device As StandIn = Helpers.Device("--model", "PPBADV", "--firmware", "2.5")
            Dim window As New PPB.Form3()
            Try
                window.Show()
                Click(window, "Button1_Click")
                Assert.True(WaitFor(Function() window.status.Text = Done, 60), window.TextBox1.Text)
            Finally
                window.Dispose()
            End Try
            Assert.True(WaitFor(Function() Answer("PV") = "2.6"), "the device does not run 2.6")
        End Using

        Using device As StandIn = Helpers.Device("--model", "PPBMicro", "--firmware", "2.5"), answers As New Dialogs()
            Dim window As New PPB.Form3()
            Try
                window.Show()
                Click(window, "Button1_Click")
                Assert.Equal({"Cannot verify 100% your Powerbox type"}, answers.Texts)
                Assert.DoesNotContain("Starting Firmware Update", window.TextBox1.Text)
                Assert.NotEqual("UPLOADING FIRMWARE - DO NOT DISCONNECT", window.status.Text)
            Finally
                window.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>Makes the link name -> target in the working folder, with ln as the start does.</summary>
    Private Shared Sub Link(target As String, name As String)
        ' Mono's argument parsing keeps a backslash inside single quotes.
        Process.Start("ln", "-sfn '" & target & "' '" & name & "'").WaitForExit()
    End Sub

    ''' <summary>One command to the device on COM7 and its reply, Nothing while it is silent.</summary>
    Private Shared Function Answer(command As String) As String
        Using port As New SerialPort("COM7", 9600) With {.ReadTimeout = 1000}
            port.Open()
            port.WriteLine(command)
            Try
                Return port.ReadLine().Trim()
            Catch ex As TimeoutException
                Return Nothing
            End Try
        End Using
    End Function

End Class
