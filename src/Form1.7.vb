Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the update notice k modally on the thread that runs l (t_update starts that thread).
    ''' </summary>
    Public Class a
        Public k As UpdateForm

        Public Sub l()
            k.ShowDialog()
        End Sub
    End Class

    ''' <summary>
    ''' Shows the diagnostics form aa modally on the thread that runs ab (t_diag starts that
    ''' thread).
    ''' </summary>
    Public Class d
        Public aa As Form_diag

        Public Sub ab()
            aa.ShowDialog()
        End Sub
    End Class

End Class
