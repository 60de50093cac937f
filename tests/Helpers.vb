Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Test helpers: the device stand-in, pumping the window's messages, calling Form1's own handlers
''' and answering its dialogs as a user would.
''' </summary>
Public Module Helpers

    Public ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))

    ''' <summary>Pumps the window messages until the condition holds; False when time runs out.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(50)
        Loop While Date.Now < deadline
        Return condition()
    End Function

    ''' <summary>Calls a handler or function of the form by name, as the form itself would.</summary>
    Public Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    Public Function Click(target As Object, name As String) As Object
        Return Run(target, name, target, EventArgs.Empty)
    End Function

    ''' <summary>A mouse click on one of the theme's controls.</summary>
    Public Sub Press(control As Control)
        Run(control, "OnClick", EventArgs.Empty)
    End Sub

    Public Function Field(target As Object, name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    ''' <summary>Creates the main window and shows it, as the start does.</summary>
    Public Function OpenMain() As PPB.Form1
        Dim form As New PPB.Form1()
        form.Show()
        WaitFor(Function() form.IsHandleCreated)
        Return form
    End Function

    ''' <summary>Picks the device in the port list and presses Connect, as a user does.</summary>
    Public Sub Connect(form As PPB.Form1, Optional entry As String = "PPBTEST1 (COM7)")
        Click(form, "BTComboBox_Click")
        form.BTComboBox.SelectedItem = entry
        Click(form, "ConnectButton_Click")
        Assert.True(WaitFor(Function() form.StatusBar1.Text = "Connected"), "not connected")
    End Sub

    ''' <summary>
    ''' Disconnects with the Connect button and lets the driver server see one more request, so
    ''' that it leaves its loop and frees its port before the next test; then waits for the poll
    ''' worker, which the program only asks to cancel, to end its last pass, so that no thread
    ''' paints the closed window during the next test or while the run unloads the tests;
    ''' then closes the window.
    ''' </summary>
    Public Sub Close(form As PPB.Form1)
        If CBool(Field(form, "isConnected")) Then
            Click(form, "ConnectButton_Click")
            Ask(CInt(Field(form, "udp_port")), "S#")
        End If
        Assert.True(WaitFor(Function() Not form.PollWorker.IsBusy), "the poll worker does not end")
        form.Dispose()
    End Sub

    ''' <summary>Sends one request to the driver server, as a driver does, and returns the reply.</summary>
    Public Function Ask(port As Integer, request As String) As String
        Using client As New UdpClient()
            client.Client.ReceiveTimeout = 3000
            Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes(request)
            client.Send(data, data.Length, New IPEndPoint(IPAddress.Loopback, port))
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Try
                Return System.Text.Encoding.ASCII.GetString(client.Receive(from))
            Catch ex As SocketException
                Return Nothing
            End Try
        End Using
    End Function

    ''' <summary>Runs a stand-in program from stubs/ in the working folder until disposed.</summary>
    Public Class StandIn
        Implements IDisposable
        Private ReadOnly proc As Process

        Public Sub New(name As String, ParamArray options() As String)
            Dim psi As New ProcessStartInfo("python3", """" & Path.Combine(Root, "stubs", name) & """ " & String.Join(" ", options.Select(Function(o) """" & o & """")))
            psi.UseShellExecute = False
            proc = Process.Start(psi)
        End Sub

        ''' <summary>Sends the stand-in a signal by name, such as STOP or CONT.</summary>
        Public Sub Signal(name As String)
            Process.Start("kill", "-" & name & " " & proc.Id).WaitForExit()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' SIGTERM, so the stand-in removes its link and its device list entry.
            Process.Start("kill", proc.Id.ToString()).WaitForExit()
            proc.WaitForExit(5000)
        End Sub
    End Class

    ''' <summary>The device stand-in on a pseudo-terminal linked as COM7 (or --port).</summary>
    Public Function Device(ParamArray options() As String) As StandIn
        Dim port As String = "COM7"
        Dim i As Integer = Array.IndexOf(options, "--port")
        If i >= 0 Then port = options(i + 1)
        Dim stand_in As New StandIn("ppb-device", options)
        Assert.True(WaitFor(Function() File.Exists(port)), "no device link " & port)
        Return stand_in
    End Function

    ''' <summary>
    ''' Answers the message and input boxes that the program opens, one answer each in order, as
    ''' a user would: "Yes", "No", "OK", or "=text" to type text into an input box and press OK.
    ''' Keeps the text that each box showed.
    ''' </summary>
    Public Class Dialogs
        Implements IDisposable
        Public ReadOnly Texts As New List(Of String)
        Private ReadOnly answers As Queue(Of String)
        Private ReadOnly seen As New HashSet(Of Form)
        Private ReadOnly watcher As Thread
        Private running As Boolean = True

        Public Sub New(ParamArray answers() As String)
            Me.answers = New Queue(Of String)(answers)
            watcher = New Thread(AddressOf Watch) With {.IsBackground = True}
            watcher.Start()
        End Sub

        Public Function WaitFor(count As Integer, Optional seconds As Double = 10) As Boolean
            Return Helpers.WaitFor(Function() Texts.Count >= count, seconds)
        End Function

        Private Sub Watch()
            While running
                Thread.Sleep(100)
                Try
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        Dim box As Boolean = f.GetType().Name = "MessageBoxForm" Or f.GetType() Is GetType(Form)
                        If box AndAlso running AndAlso f.Visible AndAlso seen.Add(f) Then f.BeginInvoke(Sub() Answer(f))
                    Next
                Catch
                End Try
            End While
        End Sub

        Private Sub Answer(f As Form)
            Dim controls As List(Of Control) = All(f)
            Dim message = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            SyncLock Texts
                Texts.Add(If(message IsNot Nothing, CStr(message.GetValue(f)), controls.OfType(Of Label)().First().Text))
            End SyncLock
            Dim reply As String = If(answers.Count > 0, answers.Dequeue(), "OK")
            If reply.StartsWith("=") Then
                controls.OfType(Of TextBox)().First().Text = reply.Substring(1)
                reply = "OK"
            End If
            controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = reply).PerformClick()
        End Sub

        Private Shared Function All(parent As Control) As List(Of Control)
            Dim found As New List(Of Control)
            For Each c As Control In parent.Controls
                found.Add(c)
                found.AddRange(All(c))
            Next
            Return found
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The next test's boxes are not this watcher's to answer.
            running = False
            watcher.Join()
        End Sub
    End Class

End Module
