Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the update notice modally on the thread that runs ShowDialog (t_update starts that
    ''' thread).
    ''' </summary>
    Public Class UpdateNoticeLauncher
        Public Notice As UpdateForm

        Public Sub ShowDialog()
            Notice.ShowDialog()
        End Sub
    End Class

    ''' <summary>
    ''' Shows the diagnostics form modally on the thread that runs ShowDialog (t_diag starts that
    ''' thread).
    ''' </summary>
    Public Class DiagnosticsLauncher
        Public Diagnostics As Form_diag

        Public Sub ShowDialog()
            Diagnostics.ShowDialog()
        End Sub
    End Class

End Class
