Imports System.IO

' What the page title makes the window show, lock and do.
<Collection("ui")>
Public Class PageStateTests

    <Fact>
    Public Sub Login_page_shows_the_bottom_bar_without_a_lock()
        Dim form = Ui.Open(Server)
        ' Panel2 showing means the login title has been handled, so the six flags read below are
        ' settled.
        Ui.WaitFor(Function() form.Panel2.Visible)
        Assert.Equal("True False True True False False", Ui.Run(Function() String.Join(" ", form.Button6.Visible, form.Panel1.Visible,
            form.MaximizeBox, form.MinimizeBox, form.Timer1.Enabled, form.TopMost)))
    End Sub

    <Fact>
    Public Sub Student_on_a_numbered_ui_question_is_locked_in()
        ' On a student page with "ui" in the fifth field and a question number, the window goes
        ' TopMost, loses its maximize and minimize boxes and shows keybr.
        Dim form = OnPage("Siswa|Y|XII-IPA|05.0717|ui|3")
        Ui.WaitFor(Function() form.TopMost)
        Assert.Equal("False False True", Ui.Run(Function() String.Join(" ", form.MaximizeBox, form.MinimizeBox, form.keybr.Visible)))
    End Sub

    <Fact>
    Public Sub Teacher_gets_reload_and_administrator_also_server_switch()
        ' A teacher page gives Button7 but not Button1, keeps the window resizable and not
        ' TopMost, and keybr stays hidden.
        Dim form = OnPage("Guru|Y|GURU|05.0717|pg|")
        Ui.WaitFor(Function() form.Button7.Visible)
        Assert.Equal("False True False False", Ui.Run(Function() String.Join(" ", form.Button1.Visible, form.MaximizeBox, form.TopMost, form.keybr.Visible)))
        ' The same form picks up the new title on the page's next 3-second reload, and
        ' Administrator adds Button1.
        Server.Seat("title=Administrator|Y|ADMIN|05.0717|pg|")
        Ui.WaitFor(Function() form.Button1.Visible AndAlso form.Button7.Visible)
        Assert.False(Ui.Run(Function() form.TopMost))
    End Sub

    <Fact>
    Public Sub Logout_page_shows_the_lower_bar_then_the_welcome_page()
        Dim form = OnPage("Siswa|Y|XII-IPA|05.0717|pg|1")
        ' The server answers the next reload with a redirect to /logoutqwerty2ol6, which resets
        ' the seat and returns a page titled Halaman Logout; the welcome page after that is the
        ' login page again.
        Server.Seat("title=Halaman Logout")
        Ui.WaitFor(Function() form.Panel1.Visible AndAlso Not form.Panel2.Visible)
        Ui.WaitFor(Function() form.GeckoWebBrowser1.DocumentTitle = "Halaman Login System UKS" AndAlso Not form.Panel1.Visible)
        Assert.Equal("/welcomescreenqwerty2ol6", Ui.Run(Function() form.GeckoWebBrowser1.Url.AbsolutePath))
    End Sub

    <Fact>
    Public Sub Unknown_page_logs_out_and_tells_that_the_connection_is_lost()
        Dim form = OnPage("Siswa|Y|XII-IPA|05.0717|pg|1")
        Server.Seat("title=Internal Server Error")
        ' My.Forms default instances are kept per thread, so matiweb is fetched on the UI thread
        ' to get the form that mainform shows.
        Dim matiweb = Ui.Run(Function() Global.ByNorlenoSync.My.MyProject.Forms.matiweb)
        Ui.WaitFor(Function() matiweb.Visible)
        Assert.Contains("Koneksi Data Center", Ui.Run(Function() matiweb.TextBox3.Text))
        Assert.False(Ui.Run(Function() form.Visible))
        Ui.WaitFor(Function() form.GeckoWebBrowser1.DocumentTitle = "Halaman Login System UKS")
    End Sub

    <Fact>
    Public Sub Version_mismatch_hides_the_window_with_a_message()
        ' A version field of 04.0101 instead of 05.0717 brings up the bad-connection message and
        ' hides the window with tmr stopped.
        Dim form = OnPage("Siswa|Y|XII-IPA|04.0101|pg|1")
        Ui.WaitFor(Function() Ui.Shown().Any(Function(f) f.Text = "KONEKSI KE DATA CENTER KURANG BAIK"))
        Assert.False(Ui.Run(Function() form.Visible OrElse form.tmr.Enabled))
        Ui.Answer("KONEKSI KE DATA CENTER KURANG BAIK", "OK")
        Ui.WaitFor(Function() form.TextBox6.Text = "Halaman Login System UKS")
        Ui.StopTimers(form)
    End Sub

    <Fact>
    Public Sub Reload_interface_submits_a_question_and_reloads_other_pages()
        Dim form = OnPage("Siswa|Y|XII-IPA|05.0717|ui|2")
        ' The stub browser writes each address to the console, so capturing Console.Out shows what
        ' Button7 navigated to.
        Dim output As New StringWriter(), original = Console.Out
        Console.SetOut(output)
        Try
            Ui.WaitFor(Function() form.Button7.Visible)
            Ui.Run(Sub() form.Button7.PerformClick())
            ' On a "ui" page Button7 submits the page's form through a javascript: address; on a
            ' "pg" page it reloads the welcome page.
            Assert.EndsWith("navigate: javascript:void(document.theform.submit())", output.ToString().Trim())
            Server.Seat("title=Siswa|Y|XII-IPA|05.0717|pg|2")
            Ui.WaitFor(Function() form.TextBox14.Text = "pg")
            Ui.Run(Sub() form.Button7.PerformClick())
            Assert.EndsWith("navigate: " & Ui.Run(Function() form.TextBox5.Text) & "/welcomescreenqwerty2ol6", output.ToString().Trim())
        Finally
            Console.SetOut(original)
        End Try
    End Sub

    <Fact>
    Public Sub Server_switch_asks_then_turns_the_server_off()
        ' A server of its own, because answering Yes stops that server's process and the shared
        ' one must stay up.
        Dim ownServer As New CbtServer()
        Dim form = Ui.Open(ownServer)
        ownServer.Seat("title=Administrator|Y|ADMIN|05.0717|pg|")
        Ui.WaitFor(Function() form.Button1.Visible)
        Ui.Post(Sub() form.Button1.PerformClick())
        Ui.Answer("Proses Kontrol PC Client", "Yes")
        ' The server process only ends by itself on /serveroff, so its exit shows that the form
        ' made that request.
        Assert.True(ownServer.Process.WaitForExit(20000))
        ' The notice that follows stays up: its answer ends the program (End)
        Ui.WaitFor(Function() Ui.Shown().Any(Function(f) f.Text = Ui.EndingNotice))
        Ui.StopTimers(form)
    End Sub
End Class
