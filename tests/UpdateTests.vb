Imports System.IO
Imports System.Net

Public Class UpdateTests

    ''' <summary>
    ''' The update stand-in serves the release text off the network; the program reaches it through
    ''' WebRequest.DefaultWebProxy (Mono reads http_proxy only once per process). The link in
    ''' the notice downloads the served release and starts it; a failed download says why.
    ''' </summary>
    <Fact>
    Public Sub UpdateCheckComparesTheReleaseTextWithTheRunningVersion()
        Dim served As String = Path.GetFullPath("update-server")
        Dim release As String = Path.Combine(served, "updates.example", "release", "ppb.txt")
        Dim portFile As String = Path.Combine(served, "port")
        Directory.CreateDirectory(Path.GetDirectoryName(release))
        ' A stale port file would let the wait below pass before this server has written its own
        ' port.
        File.Delete(portFile)
        ' The release text starts as the running assembly's version, so the first check must
        ' report the latest version.
        File.WriteAllText(release, GetType(PPB.Form1).Assembly.GetName().Version.ToString() & vbLf)
        Dim saved As IWebProxy = WebRequest.DefaultWebProxy
        ' Port 0 lets the server pick a free port, which it writes to the port file read below.
        Using server As New StandIn("update-server", "--root", served, "--cert-dir", served, "--port", "0", "--port-file", portFile, "--quiet"),
              answers As New Dialogs()
            Assert.True(WaitFor(Function() File.Exists(portFile)), "no update stand-in")
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & File.ReadAllText(portFile).Trim())
            Dim form As PPB.Form1 = OpenMain() ' its load runs t_update
            Try
                Click(form, "CheckForUpdatesToolStripMenuItem_Click")
                Assert.Equal({"You have the latest version"}, answers.Texts)
                ' Two seconds without a notice is taken as proof that an equal version raises
                ' none.
                Assert.False(WaitFor(Function() Notice() IsNot Nothing, 2), "notice shown for the running version")

                File.WriteAllText(release, "9.9.9.9" & vbLf)
                Click(form, "CheckForUpdatesToolStripMenuItem_Click")
                ' The handle must exist before the Invoke calls below, which run on the notice's
                ' own UI thread.
                Assert.True(WaitFor(Function() Notice() IsNot Nothing AndAlso Notice().IsHandleCreated), "no notice for a new version")
                Dim shown As PPB.UpdateForm = Notice()
                Assert.Contains("->9.9.9.9", CStr(shown.Invoke(Function() shown.TextBox1.Text)))

                ' Click to update downloads the served program into the home's Downloads and starts it.
                Dim served_program As String = Path.Combine(served, "downloads.example", "release", "files", "ppb_current.exe")
                Directory.CreateDirectory(Path.GetDirectoryName(served_program))
                ' The served program is this test's assembly, so the downloaded bytes can be
                ' compared with it.
                File.Copy(GetType(PPB.Form1).Assembly.Location, served_program, True)
                ' Imports the server's certificate into the user's Mono trust store, without which
                ' the download over the local server would be refused.
                Process.Start("cert-sync", "--quiet --user """ & Path.Combine(served, "update-server.pem") & """").WaitForExit()
                Dim downloaded As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "Downloads", "ppb_current.exe")
                Directory.CreateDirectory(Path.GetDirectoryName(downloaded))
                ' A successful download should add no dialog, so the count before the click is
                ' compared afterwards.
                Dim boxes As Integer = answers.Texts.Count
                shown.Invoke(Sub() Run(shown, "LinkLabel1_LinkClicked", shown.LinkLabel1, New LinkLabelLinkClickedEventArgs(shown.LinkLabel1.Links(0))))
                ' Stops the downloaded program that the link started, so it does not outlive the
                ' test.
                Process.Start("pkill", "-f ppb_current.exe").WaitForExit()
                Assert.Equal(boxes, answers.Texts.Count)
                Assert.Equal(File.ReadAllBytes(served_program), File.ReadAllBytes(downloaded))

                ' With the file gone the server answers 404, and the error dialog must carry that
                ' status text.
                File.Delete(served_program)
                shown.Invoke(Sub() Run(shown, "LinkLabel1_LinkClicked", shown.LinkLabel1, New LinkLabelLinkClickedEventArgs(shown.LinkLabel1.Links(0))))
                Assert.Contains("(404) Not Found", answers.Texts.Last())
                shown.Invoke(Sub() shown.Close())

                ' Without the release text the check itself fails and reports it in a dialog.
                File.Delete(release)
                Click(form, "CheckForUpdatesToolStripMenuItem_Click")
                Assert.Equal("Cannot fetch latest release information", answers.Texts.Last())
            Finally
                ' The proxy is process-wide, so it is put back even when an assertion fails.
                WebRequest.DefaultWebProxy = saved
                Close(form)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Returns the first open update notice, or Nothing when none is open.
    ''' </summary>
    Private Shared Function Notice() As PPB.UpdateForm
        Try
            Return Application.OpenForms.OfType(Of PPB.UpdateForm)().FirstOrDefault()
        Catch ex As InvalidOperationException ' the list changed while it was read
            Return Nothing
        End Try
    End Function

End Class
