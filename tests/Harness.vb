Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports Gecko

' The program's forms live on a UI thread with its own message loop, as in the program; the
' tests call into that thread and wait for what the form's timers and handlers do.
Public Class UiThread
    Private marshal As Control
    Private current As mainform
    ' The notice of "Matikan Server", whose answer ends the program
    Public Const EndingNotice As String = "Informasi #EOF Developer"

    Public Sub New()
        Dim ready As New ManualResetEventSlim()
        Dim t As New Thread(Sub()
                                marshal = New Control()
                                marshal.CreateControl()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.Wait()
    End Sub

    Public Function Run(Of T)(f As Func(Of T)) As T
        Return CType(marshal.Invoke(f), T)
    End Function

    Public Sub Run(a As Action)
        marshal.Invoke(a)
    End Sub

    ' For what waits on a modal dialog
    Public Sub Post(a As Action)
        marshal.BeginInvoke(a)
    End Sub

    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do Until Run(condition)
            If DateTime.Now > deadline Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Thread.Sleep(100)
        Loop
    End Sub

    ' A new mainform as the program starts it: ak.log names the server (none: no ak.log), then the
    ' form is shown and its Load runs. The seat starts logged out.
    Public Function Open(server As CbtServer) As mainform
        Harness.Server.Seat("title=Halaman Login System UKS")
        Return Run(Function()
                       If current IsNot Nothing Then StopTimers(current) : current.Dispose()
                       For Each f In Shown().Where(Function(d) d.Text <> EndingNotice)
                           If f.Modal Then f.Close() Else f.Hide()
                       Next
                       ' LauncherDialog's shared Download event still holds the handlers of the forms left before
                       GetType(LauncherDialog).GetField("DownloadEvent", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
                       Dim form = Global.ByNorlenoSync.My.MyProject.Forms.mainform
                       File.Delete("ak.log")
                       If server IsNot Nothing Then form.SaveDataToEncryptedLog(server.Token)
                       form.Show()
                       current = form
                       Return form
                   End Function)
    End Function

    ' mainform's designer disposes not its timers: those of a form that a test leaves are stopped here
    Public Sub StopTimers(form As mainform)
        Run(Sub()
                For Each t In {form.tmr, form.Timer1, form.Timer2, form.Timer3}
                    t.Dispose()
                Next
            End Sub)
    End Sub

    ' The visible forms of this thread, dialogs included
    Public Function Shown() As Form()
        Return Run(Function() Application.OpenForms.Cast(Of Form)().Where(Function(f) Not f.InvokeRequired AndAlso f.Visible).ToArray())
    End Function

    ' Answers a modal dialog of this thread: clicks its button
    Public Sub Answer(dialogTitle As String, button As String)
        Dim buttons = Function() Shown().Where(Function(f) f.Text = dialogTitle).SelectMany(Function(f) f.Controls.OfType(Of Button)()).Where(Function(b) b.Text = button)
        WaitFor(Function() buttons().Any())
        Run(Sub() buttons().First().PerformClick())
    End Sub
End Class

' The CBT stand-in server of stubs/, run as its own process from the tests' working folder.
Public Class CbtServer
    Public Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "bynorlenosync-tests")
    Public ReadOnly Port As Integer
    Public ReadOnly Process As Process

    Shared Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
    End Sub

    Public Sub New()
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(Path.GetDirectoryName(GetType(CbtServer).Assembly.Location), "CbtServer.exe") & """ " & Port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Folder}
        Process = Process.Start(info)
        Process.BeginOutputReadLine()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not Process.HasExited Then Process.Kill()
        Dim deadline = DateTime.Now.AddSeconds(20)
        Do
            Try
                Seat("title=Halaman Login System UKS")
                Exit Do
            Catch ex As WebException When DateTime.Now < deadline
                Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Public ReadOnly Property Token As String
        Get
            Return "sekolah@127.0.0.1:" & Port
        End Get
    End Property

    Public Function Seat(query As String) As String
        Using client As New WebClient()
            Return client.DownloadString("http://127.0.0.1:" & Port & "/seat?" & query)
        End Using
    End Function
End Class

Public Module Harness
    Public ReadOnly Ui As New UiThread()
    Public ReadOnly Server As New CbtServer()

    ' A new mainform on the seat's page of that title
    Public Function OnPage(title As String) As mainform
        Dim form = Ui.Open(Server)
        Server.Seat("title=" & Uri.EscapeDataString(title))
        Ui.WaitFor(Function() form.GeckoWebBrowser1.DocumentTitle = title)
        Return form
    End Function
End Module
