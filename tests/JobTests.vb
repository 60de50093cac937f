Imports System.IO

''' <summary>
''' Tests of settings, dew control, outputs, logs and menu actions; most read the device's state
''' back through the PA command instead of trusting the controls.
''' </summary>
Public Class JobTests

    ' Waits until the first reading has been copied into the controls.
    Private Shared Sub ConnectSynced(form As PPB.Form1)
        Connect(form)
        Assert.True(WaitFor(Function() form.DewAggrBar.Enabled), "not synced")
    End Sub

    ''' <summary>
    ''' Trims the PA reply's line end and returns one ':' field; the tests below use fields 6 and 7
    ''' for the two outputs, 8 and 9 for the dew bars, 10 for auto dew and 12 for the adjustable
    ''' output.
    ''' </summary>
    Private Shared Function PA(form As PPB.Form1, field As Integer) As String
        Return form.CommandString("PA").Trim().Split(":"c)(field)
    End Function

    <Fact>
    Public Sub ImperialShowsFahrenheitAndIsSavedMetricBack()
        Using Helpers.Device()
            Dim form = OpenMain()
            Try
                Connect(form)
                ' Index 1 is imperial: 21.5 °C becomes 21.5 × 9 / 5 + 32 = 70.7 °F, and the 9.1 °C
                ' dew point becomes 48.38, shown as 48.4 °F.
                form.ComboboxUnits.SelectedIndex = 1
                ' Temperature and dew point come from the same poll, one box after the other.
                Assert.True(WaitFor(Function() form.txtboxTemp.Text = "70.7°F" AndAlso form.txtboxDP.Text = "48.4°F"), form.txtboxTemp.Text & " " & form.txtboxDP.Text)
                Assert.Equal("1", GetSetting("Pegasus", "PPB", "imperial"))
                form.ComboboxUnits.SelectedIndex = 0
                Assert.True(WaitFor(Function() form.txtboxTemp.Text = "21.5°C"), form.txtboxTemp.Text)
                Assert.Equal("0", GetSetting("Pegasus", "PPB", "imperial"))
            Finally
                Close(form)
                ' The setting is put back to metric even when a check fails, so later tests see
                ' Celsius.
                SaveSetting("Pegasus", "PPB", "imperial", "0")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RenamedOutputIsSavedAndAnEmptyNameFallsBack()
        Dim form = OpenMain()
        Try
            ' Clicking the label makes it editable; Enter, sent through the key handler, ends the
            ' edit and saves the name.
            Click(form, "Out1Label_Click")
            Assert.False(form.Out1Label.ReadOnly)
            form.Out1Label.Text = "Scope"
            Run(form, "Out1Label_KeyPress", form.Out1Label, New KeyPressEventArgs(ChrW(Keys.Enter)))
            Assert.True(form.Out1Label.ReadOnly)
            Assert.Equal("Scope", GetSetting("Pegasus", "PPB", "quadout_name"))
            ' An empty name falls back to Quad Output, both on the label and in the saved setting.
            form.Out1Label.Text = ""
            Run(form, "Out1Label_KeyPress", form.Out1Label, New KeyPressEventArgs(ChrW(Keys.Enter)))
            Assert.Equal("Quad Output", form.Out1Label.Text)
            Assert.Equal("Quad Output", GetSetting("Pegasus", "PPB", "quadout_name"))
        Finally
            Close(form)
            ' The setting is deleted after Close, so later windows start with the default name.
            DeleteSetting("Pegasus", "PPB", "quadout_name")
        End Try
    End Sub

    <Fact>
    Public Sub SavedAutoConnectConnectsOnLoad()
        ' Both settings are saved before the form is created, because auto-connect is expected to
        ' act on load.
        SaveSetting("Pegasus", "PPB", "serialport", "PPBTEST1 (COM7)")
        SaveSetting("Pegasus", "PPB", "autoconnect", "1")
        Using Helpers.Device()
            Dim form = OpenMain()
            Try
                Assert.True(WaitFor(Function() form.StatusBar1.Text = "Connected"), "no auto-connect")
                Assert.True(form.autoconnect_check.Checked)
            Finally
                Close(form)
                ' Only autoconnect is deleted; the saved port is left as it is.
                DeleteSetting("Pegasus", "PPB", "autoconnect")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AutoDewLocksTheDewBarsAndSendsItsAggressiveness()
        ' The first box comes from turning auto dew on, and the next two come from the refused
        ' Full and OFF clicks.
        Using device = Helpers.Device(), answers As New Dialogs("OK", "OK", "OK", "Yes")
            Dim form = OpenMain()
            Try
                ConnectSynced(form)
                Press(form.AutoDewCheck)
                ' Turning auto dew on sets PA field 10 to 1 and locks both dew bars.
                Assert.Equal("1", PA(form, 10))
                Assert.False(form.DewTrackBar1.Enabled Or form.DewTrackBar2.Enabled)

                Click(form, "DewFull_Click")
                Click(form, "DewOff_Click")
                Assert.True(answers.WaitFor(3))
                Assert.StartsWith("Cannot set Dew Heaters to Full", answers.Texts(1))
                Assert.StartsWith("Cannot set Dew Heaters to OFF", answers.Texts(2))
                ' The refused Full must not have set the first dew bar to 255 at the device.
                Assert.NotEqual("255", PA(form, 8))

                form.DewAggrBar.Value = 3
                ' Setting Value alone is not what the test relies on; the release through
                ' OnMouseUp sends it, and position 3 arrives at the device as DA:110.
                Run(form.DewAggrBar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                Assert.Equal("DA:110", form.CommandString("DA").Trim())
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PowerUpPatternRebootAndAdjustableOutput()
        ' Each pattern is stored, then the reboot applies it to the quad and DSLR outputs.
        Dim patterns() As String = {"1:1", "1:0", "0:1", "0:0"}
        ' Each of the 4 patterns takes OK and Yes, 8 answers in all, followed by four answers for
        ' the boxes that the adjustable-output choices open.
        Dim replies = patterns.SelectMany(Function(p) {"OK", "Yes"}).Concat({"Yes", "No", "Yes", "Yes"}).ToArray()
        Using device = Helpers.Device(), answers As New Dialogs(replies)
            Dim form = OpenMain()
            Try
                ConnectSynced(form)
                For i As Integer = 0 To 3
                    ' Index i picks the pattern of the same index; for example, index 2 reads back
                    ' from fields 6 and 7 as 0:1.
                    form.OutStartup.SelectedIndex = i
                    Press(form.SetStartup)
                    Press(form.RebootButton1)
                    Assert.Equal(patterns(i), PA(form, 6) & ":" & PA(form, 7))
                Next

                form.RegVoltCombo.SelectedItem = "9"
                Click(form, "LogInComboBox1_SelectionChangeCommitted")
                ' The 9 V choice is not applied: both the box and PA field 12 stay at 12, while 5
                ' then reaches the device.
                Assert.Equal("12", form.RegVoltCombo.Text)
                Assert.Equal("12", PA(form, 12))
                form.RegVoltCombo.SelectedItem = "5"
                Click(form, "LogInComboBox1_SelectionChangeCommitted")
                Assert.Equal("5", PA(form, 12))
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub InputOutOfRangeWarnsAndSetsBothDewBarsToZero()
        ' An input of 10.5 V is out of range, so the voltage warning box appears.
        Using Helpers.Device("--voltage", "10.5")
            Dim form = OpenMain()
            Try
                ConnectSynced(form)
                Assert.True(WaitFor(Function() form.voltBox.Visible))
                ' The bars are set directly, and the program must pull both back to 0 and send 0
                ' to the device as fields 8 and 9.
                form.DewTrackBar1.Value = 200
                form.DewTrackBar2.Value = 200
                Assert.True(WaitFor(Function() form.DewTrackBar1.Value = 0 And form.DewTrackBar2.Value = 0))
                Assert.Equal("0:0", PA(form, 8) & ":" & PA(form, 9))
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LostDeviceEndsInNotConnectedWithTheControlsLocked()
        Using answers As New Dialogs()
            Dim form = OpenMain()
            Try
                ' The device runs only inside this Using; leaving it ends the device while the
                ' window is still connected.
                Using Helpers.Device()
                    ConnectSynced(form)
                End Using
                ' Noticing the loss can take longer than the default 10 s, so the wait is 30 s.
                Assert.True(WaitFor(Function() form.StatusBar1.Text = "Not connected", 30), form.StatusBar1.Text)
                Assert.False(form.OnOffSwitch1.Enabled Or form.DewTrackBar1.Enabled Or form.RebootButton1.Enabled)
                Assert.True(answers.WaitFor(1))
                Assert.Equal("Disconnected from device", answers.Texts(0))
            Finally
                ' The driver server leaves its loop at its next request.
                Ask(45000, "S#")
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DebugLogRecordsTheLedSwitchAndClears()
        Using Helpers.Device()
            Dim form = OpenMain()
            Try
                ConnectSynced(form)
                Click(form, "DebugLogToolStripMenuItem_Click")
                ' The menu item adds the debug tab to the tab control.
                Assert.Contains(form.TabPage4, form.LogInTabControl1.TabPages.Cast(Of TabPage)())
                Dim log = Function() form.lbConnections.Items.Cast(Of String)().ToList()
                ' Two presses switch the LED off and back on, so the log should hold a sent PL:0
                ' line and the replies PL:0 then PL:1, each trimmed of its line end.
                Press(form.LedOnOffSwitch1)
                Press(form.LedOnOffSwitch1)
                Assert.Contains(log(), Function(l) l.StartsWith("PL:0--> "))
                Dim replies = log().Where(Function(l) l.StartsWith("<-- PL:")).Select(Function(l) l.Trim())
                Assert.Equal({"<-- PL:0", "<-- PL:1"}, replies)
                ' The clear button empties the log.
                Click(form, "LogInButton2_Click_1")
                Assert.DoesNotContain(log(), Function(l) l.StartsWith("<-- PL:"))
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DebugExportWritesTheLogIntoANewFolder()
        ' MyDocuments is $HOME under Mono; tests/run gives a home of its own.
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Pegasus Astro", "PPB")
        ' The folder is removed first, so the one debug file found must come from this export.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Using answers As New Dialogs("OK")
            Dim form As PPB.Form1 = OpenMain()
            Try
                ' The log line is added by hand, so no device is needed.
                form.lbConnections.Items.Add("P1:1--> line of the log")
                Click(form, "LogInButton1_Click")
                Dim files() As String = Directory.GetFiles(folder, "debug-*.txt")
                Assert.Single(files)
                Assert.Contains("P1:1--> line of the log", File.ReadAllText(files(0)))
            Finally
                Close(form)
            End Try
        End Using
    End Sub

    ' This process's children whose command line holds all the words.
    Private Shared Function Children(ParamArray words() As String) As List(Of Integer)
        Dim found As New List(Of Integer)
        ' Each /proc folder is a process: cmdline holds its NUL-separated arguments, and entries
        ' that vanish or are not processes throw and are skipped.
        For Each d In Directory.GetDirectories("/proc")
            Try
                Dim args = File.ReadAllText(d & "/cmdline").Split(ChrW(0)), stat = File.ReadAllText(d & "/stat")
                ' In a stat line such as "123 (PPB.exe) S 456 ...", the text two characters after
                ' the last ')' is "S 456 ...", and its field 1 gives the parent 456.
                Dim parent = CInt(stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(1))
                If parent = Process.GetCurrentProcess().Id And words.All(Function(w) args.Contains(w)) Then found.Add(CInt(Path.GetFileName(d)))
            Catch
            End Try
        Next
        Return found
    End Function

    <Fact>
    Public Sub SecondInstanceStartsWithItsOwnDriverPort()
        ' The second window connects by itself to the port saved under its own instance.
        SaveSetting("Pegasus", "PPB_2", "serialport", "PPBTEST1 (COM7)")
        SaveSetting("Pegasus", "PPB_2", "autoconnect", "1")
        Using Helpers.Device()
            Dim form = OpenMain()
            Try
                Click(form, "ToolStripButton3_Click")
                ' The second window is a child PPB.exe started with the argument second.
                Assert.True(WaitFor(Function() Children("PPB.exe", "second").Count = 1), "not started")
                ' An S# reply of 1 on port 45001 shows that the second instance serves its own
                ' port; 40 s leaves time for it to start and connect.
                Assert.True(WaitFor(Function() Ask(45001, "S#") = "1", 40), "no driver server on 45001")
            Finally
                ' Every child PPB.exe is killed before Close, so none outlives the test.
                Children("PPB.exe").ForEach(Sub(pid) Process.GetProcessById(pid).Kill())
                Close(form)
                DeleteSetting("Pegasus", "PPB_2")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MissingChangelogIsReported()
        Dim form = OpenMain()
        ' The changelog is moved aside in the working folder and moved back in Finally.
        File.Move("changelog.txt", "changelog.txt.aside")
        Try
            Using answers As New Dialogs()
                Click(form, "LogInButton3_Click_1")
                Assert.True(answers.WaitFor(1))
                Assert.Equal({"Changelog Does Not Exist"}, answers.Texts)
            End Using
        Finally
            File.Move("changelog.txt.aside", "changelog.txt")
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub OnTopAndTransparencySwitchAndBack()
        Dim form = OpenMain()
        Try
            Click(form, "ToolStripButton6_Click")
            Click(form, "ToolStripButton5_Click")
            Assert.True(form.TopMost And form.ToolStripButton6.Checked And form.ToolStripButton5.Checked)
            ' Transparency sets the opacity to 0.7, compared to two decimal places.
            Assert.Equal(0.7, form.Opacity, 2)
            Click(form, "ToolStripButton6_Click")
            Click(form, "ToolStripButton5_Click")
            Assert.False(form.TopMost Or form.ToolStripButton6.Checked Or form.ToolStripButton5.Checked)
            Assert.Equal(1.0, form.Opacity, 2)
        Finally
            Close(form)
        End Try
    End Sub

    <Fact>
    Public Sub GlobalOnAndOffSwitchBothOutputsAtTheDevice()
        Using device As StandIn = Helpers.Device()
            Dim form As PPB.Form1 = OpenMain()
            Try
                Connect(form)
                Click(form, "GlobalONToolStripMenuItem_Click")
                ' Skip(6).Take(2) picks PA fields 6 and 7, the two outputs, which the global items
                ' switch together.
                Assert.Equal({"1", "1"}, form.CommandString("PA").Split(":"c).Skip(6).Take(2).ToArray())
                Assert.Equal(PPB.LogInOnOffSwitch.Toggles.Toggled, form.OnOffSwitch1.Toggled)
                Assert.Equal(PPB.LogInOnOffSwitch.Toggles.Toggled, form.OnOffSwitch2.Toggled)

                Click(form, "GlobalOFFToolStripMenuItem_Click")
                Assert.Equal({"0", "0"}, form.CommandString("PA").Split(":"c).Skip(6).Take(2).ToArray())
                Assert.Equal(PPB.LogInOnOffSwitch.Toggles.NotToggled, form.OnOffSwitch2.Toggled)
            Finally
                Close(form)
            End Try
        End Using
    End Sub

End Class
