Imports System.IO
Imports System.Net

Public Class UpdateTests

    ''' <summary>
    ''' The update stand-in serves the release text off the network; the program reaches it through
    ''' WebRequest.DefaultWebProxy (Mono reads http_proxy only once per process).
    ''' </summary>
    <Fact>
    Public Sub UpdateCheckComparesTheReleaseTextWithTheRunningVersion()
        Dim served As String = Path.GetFullPath("update-server")
        Dim release As String = Path.Combine(served, "updates.example", "release", "ppb.txt")
        Dim portFile As String = Path.Combine(served, "port")
        Directory.CreateDirectory(Path.GetDirectoryName(release))
        File.Delete(portFile)
        File.WriteAllText(release, GetType(PPB.Form1).Assembly.GetName().Version.ToString() & vbLf)
        Dim saved As IWebProxy = WebRequest.DefaultWebProxy
        Using server As New StandIn("update-server", "--root", served, "--cert-dir", served, "--port", "0", "--port-file", portFile, "--quiet"),
              answers As New Dialogs()
            Assert.True(WaitFor(Function() File.Exists(portFile)), "no update stand-in")
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & File.ReadAllText(portFile).Trim())
            Dim form As PPB.Form1 = OpenMain() ' its load runs t_update
            Try
                Click(form, "CheckForUpdatesToolStripMenuItem_Click")
                Assert.Equal({"You have the latest version"}, answers.Texts)
                Assert.False(WaitFor(Function() Notice() IsNot Nothing, 2), "notice shown for the running version")

                File.WriteAllText(release, "9.9.9.9" & vbLf)
                Click(form, "CheckForUpdatesToolStripMenuItem_Click")
                Assert.True(WaitFor(Function() Notice() IsNot Nothing), "no notice for a new version")
                Dim shown As PPB.UpdateForm = Notice()
                Assert.Contains("->9.9.9.9", CStr(shown.Invoke(Function() shown.TextBox1.Text)))
                shown.Invoke(Sub() shown.Close())

                File.Delete(release)
                Click(form, "CheckForUpdatesToolStripMenuItem_Click")
                Assert.Equal("Cannot fetch latest release information", answers.Texts.Last())
            Finally
                WebRequest.DefaultWebProxy = saved
                Close(form)
            End Try
        End Using
    End Sub

    Private Shared Function Notice() As PPB.UpdateForm
        Try
            Return Application.OpenForms.OfType(Of PPB.UpdateForm)().FirstOrDefault()
        Catch ex As InvalidOperationException ' the list changed while it was read
            Return Nothing
        End Try
    End Function

End Class
