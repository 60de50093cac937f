''' <summary>
''' Opens the main window and checks its unconnected start: the title bar text and visibility, the
''' six tab captions in order, and the "Not Connected" status, closing the window afterwards.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithTitleBarAndTabs()
        Dim form As PPB.Form1 = OpenMain()
        Try
            Assert.Equal("Pegasus Astro - Pocket Powerbox", form.LogInThemeContainer1.Text)
            Assert.True(form.LogInThemeContainer1.Visible)
            Assert.Equal({"Control", "Env", "Power", "Focus", "Config", "Info"}, form.LogInTabControl1.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToArray())
            Assert.Equal("Not Connected", form.StatusBar1.Text)
        Finally
            Close(form)
        End Try
    End Sub

End Class
