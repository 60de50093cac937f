' A stand-in for one member of Visual Basic's run-time library, built into the program on a machine
' that is not Windows: My.Computer.Network.DownloadFile in the seven-argument form that UpdateForm
' calls. Mono's own method, asked for its progress window (showUI True), throws
' NullReferenceException in that window's constructor before it downloads anything. This one
' hands the same address, destination, user name, password, time-out and overwrite to the
' library's method without the window; a failure is thrown to the caller as before.
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Network As New NetworkWithoutProgressWindow
    End Class

    Friend Class NetworkWithoutProgressWindow
        Inherits Global.Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub DownloadFile(address As String, destinationFileName As String, userName As String, password As String, showUI As Boolean, connectionTimeout As Integer, overwrite As Boolean)
            MyBase.DownloadFile(address, destinationFileName, userName, password, False, connectionTimeout, overwrite)
        End Sub
    End Class

End Namespace
