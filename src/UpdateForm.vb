''' <summary>
''' Closes on Button1. The link downloads an installer into the user profile's Downloads folder,
''' showing a progress UI, with a 5000 ms timeout and overwriting any existing file, then runs it;
''' any error appears in a message box.
''' </summary>
Public Class UpdateForm
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Dim downloadto As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Downloads\ppb_current.exe"
            My.Computer.Network.DownloadFile(
            "https://downloads.example/release/files/ppb_current.exe",
            downloadto,
            "", "", True, 5000, True)
            Process.Start(downloadto)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Download Error")
        End Try


    End Sub
End Class
