' Handles user actions on the main form and turns most of them into short text commands passed to
' CommandString, such as port switching ("P1:1", "P2:0") and a motor position set ("XS:5#"
' followed by the number). Other handlers save or clear the lines held in lbConnections, zero both
' dew sliders, and switch the window between partial and full opacity. The handlers share the
' form's controls as state: the port switch toggles, the Auto-Dew checkbox, the dew trackbars and
' the toolbar check state. Dispose releases the designer components before the base form.
Imports System
Imports System.Threading                  ' Access to Threads
Imports System.Windows.Forms              ' Access to the GUI
Imports System.IO.Ports                   ' Access to the COM Port
Imports System.Reflection                 ' Access to version number in "About Window"
Imports System.ComponentModel             ' Required for BackgroundWorker
Imports System.Management                 ' Required to gather system info
Imports System.Text.RegularExpressions    ' Required to parse COM output
Imports System.Linq
Imports System.Text
Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "Toolbar Buttons"

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Dim input As String = InputBox("Motor will aquire this position but it will not move there.", "Position Set", "Enter new position")
            ' Only the first nine characters are kept, so "1234567890" becomes "123456789" before
            ' the checks below run on the shortened text.
            input = New String(input.Take(9).ToArray())

            ' Cancelling the box returns an empty string, which is not numeric, so a cancel is
            ' reported with this error message.
            If Not (IsNumeric(input)) Then
                MsgBox("Position must be a positive numeric value", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            If (input = "") Then
                MsgBox("Position must be a positive numeric value", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            ' The string is compared as a number here, so "-5" is rejected while "0" and "1500"
            ' pass.
            If (input < 0 And input <> "") Then
                MsgBox("Position must be a positive numeric value", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            ' An entry of 1500 sends "XS:5#1500". Any exception from the checks or the send ends
            ' the handler without a message.
            CommandString("XS:5#" + input, False)

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Debug output"

    Private Sub LogInButton1_Click(sender As Object, e As EventArgs) Handles LogInButton1.Click
        'Exports debug info to the documents folder

        Try
            ' The folder is created if missing; an existing folder is left as it is.
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Pegasus Astro\PPB")
            Dim log = New StringBuilder
            For Each item In lbConnections.Items
                log.AppendLine(item)
            Next
            ' The name is stamped only down to the minute, so a second export within the same
            ' minute reuses the same path. Passing False to WriteAllText then replaces that file's
            ' contents.
            Dim debug_file As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Pegasus Astro\PPB\" + "debug-" + DateTime.Now.ToString("yyyy_MM_dd_HH_mm") + ".txt"
            My.Computer.FileSystem.WriteAllText(debug_file, log.ToString, False)
            MsgBox("Debug output exported to:" + debug_file, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Error in exporting debug output", MsgBoxStyle.Exclamation, "Pocket Powerbox")
        End Try
    End Sub

    Private Sub LogInButton2_Click_1(sender As Object, e As EventArgs) Handles LogInButton2.Click
        'Clears debug output
        lbConnections.Items.Clear()
    End Sub


#End Region


#Region "Buttons"

    Private Sub DewOff_Click(sender As Object, e As EventArgs) Handles DewOff.Click

        ' While Auto-Dew is checked the sliders are left unchanged and only a warning is shown.
        If AutoDewCheck.Checked Then
            MsgBox("Cannot set Dew Heaters to OFF when Auto-Dew is enabled", MsgBoxStyle.Exclamation, "Auto-Dew is ON")
            Exit Sub
        End If
        'Set Dew Heaters OFF
        DewTrackBar1.Value = 0
        DewTrackBar2.Value = 0

    End Sub

    Private Sub OnOffSwitch1_Click(sender As Object, e As EventArgs) Handles OnOffSwitch1.Click
        'Turn on/off Port 1
        Try
            ' The switch already holds its new state when Click fires, so NotToggled sends the off
            ' command "P1:0".
            If OnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.NotToggled Then
                CommandString("P1:0", False)
            Else
                CommandString("P1:1", False)
            End If
        Catch
            Exit Sub
        End Try

    End Sub

    Private Sub OnOffSwitch2_Click(sender As Object, e As EventArgs) Handles OnOffSwitch2.Click
        'Turn on/off Port 2
        Try
            If OnOffSwitch2.Toggled = LogInOnOffSwitch.Toggles.NotToggled Then
                CommandString("P2:0", False)
            Else
                CommandString("P2:1", False)
            End If
        Catch
            Exit Sub
        End Try

    End Sub

    Private Sub GlobalONToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GlobalONToolStripMenuItem.Click
        'Turn on both ports
        Try
            ' Both commands are sent before the switches are updated. If a send throws, the
            ' switches keep their old look, and a failure on port 1 means port 2 is never sent.
            CommandString("P1:1", False)
            CommandString("P2:1", False)
            OnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.Toggled
            OnOffSwitch2.Toggled = LogInOnOffSwitch.Toggles.Toggled
        Catch
            Exit Sub
        End Try

    End Sub

    Private Sub GlobalOFFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GlobalOFFToolStripMenuItem.Click
        'Turn off both ports
        Try
            ' Same order as the all-on handler, with "0" in place of "1" in each command.
            CommandString("P1:0", False)
            CommandString("P2:0", False)
            OnOffSwitch1.Toggled = LogInOnOffSwitch.Toggles.NotToggled
            OnOffSwitch2.Toggled = LogInOnOffSwitch.Toggles.NotToggled
        Catch
            Exit Sub
        End Try

    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' The button's check state serves as the only record of the mode: unchecked sets 70%
        ' opacity, checked restores full opacity.
        If Me.ToolStripButton5.CheckState = CheckState.Unchecked Then
            Me.Opacity = 0.7
            Me.ToolStripButton5.CheckState = CheckState.Checked
        Else
            Me.Opacity = 1
            Me.ToolStripButton5.CheckState = CheckState.Unchecked
        End If
    End Sub

#End Region


#Region "Clean-up"

    'Clean up any resources being used.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base form is disposed even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
