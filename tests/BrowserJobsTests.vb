Imports System.IO
Imports Gecko

''' <summary>
''' The "ui" collection makes xUnit run these classes one at a time, since they share one UI thread,
''' one server process, the working folder's ak.log and the default mainform.
''' </summary>
<Collection("ui")>
Public Class BrowserJobsTests

    <Fact>
    Public Sub Start_opens_the_welcome_page_of_the_server_that_ak_log_names()
        Dim form = Ui.Open(Server)
        ' Open wrote ak.log, and decrypting it with the key AKsoftware must give the token plus
        ' "#aks".
        Assert.Equal(Server.Token & "#aks", mainform.Decryptlama(File.ReadAllText("ak.log"), "AKsoftware"))
        Ui.WaitFor(Function() form.tmr.Enabled AndAlso form.GeckoWebBrowser1.DocumentTitle = "Halaman Login System UKS")
        Assert.Equal("http://127.0.0.1:" & Server.Port, Ui.Run(Function() form.TextBox5.Text))
        Assert.Equal("/welcomescreenqwerty2ol6", Ui.Run(Function() form.GeckoWebBrowser1.Url.AbsolutePath))
    End Sub

    <Fact>
    Public Sub Token_saved_through_awal_is_read_back_and_its_server_opened()
        Dim form = Ui.Open(Nothing)
        Ui.WaitFor(Function() form.tmr.Enabled)
        Assert.Equal("", Ui.Run(Function() form.TextBox5.Text & form.GeckoWebBrowser1.DocumentTitle))
        ' PerformClick runs Button1_Click before Run returns, and the stub navigates
        ' synchronously, so the checks below need no waiting.
        Ui.Run(Sub()
                   form.Hide()
                   Dim awal = Global.ByNorlenoSync.My.MyProject.Forms.awal
                   awal.Show()
                   awal.TextBox1.Text = Server.Token
                   awal.Button1.PerformClick()
               End Sub)
        Assert.Equal("http://127.0.0.1:" & Server.Port, Ui.Run(Function() form.TextBox5.Text))
        Assert.Equal("Halaman Login System UKS", Ui.Run(Function() form.GeckoWebBrowser1.DocumentTitle))
        Assert.True(Ui.Run(Function() form.Visible AndAlso Not Global.ByNorlenoSync.My.MyProject.Forms.awal.Visible))
    End Sub

    <Fact>
    Public Sub Reset_takes_the_password_of_the_setting_and_deletes_ak_log()
        ' The runner's process has its own config file: ResetPassword is added to the configuration that Mono has loaded (read once) from it
        Dim loaded = Configuration.ConfigurationManager.AppSettings
        Dim system = GetType(Configuration.ConfigurationManager).GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        CType(system.GetType().GetField("cfg", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(system), Configuration.Configuration).AppSettings.Settings.Add("ResetPassword", "rahasia")
        Dim form = Ui.Open(Server)
        Ui.WaitFor(Function() form.Button2.Visible)
        Dim passwordBoxes = Function() Ui.Shown().Where(Function(f) f.Text = "Konfirmasi").SelectMany(Function(f) f.Controls.OfType(Of TextBox)())
        Dim reset = Sub(password As String)
                        ' Post, not Run, because the click opens a modal dialog and Invoke would
                        ' not return until it closed.
                        Ui.Post(Sub() form.Button2.PerformClick())
                        Ui.WaitFor(Function() passwordBoxes().Any())
                        Ui.Run(Sub() passwordBoxes().First().Text = password)
                        Ui.Answer("Konfirmasi", "OK")
                    End Sub
        ' A wrong password gives an Error dialog; the form returns and ak.log stays.
        reset("aksoftware")
        Ui.Answer("Error", "OK")
        Ui.WaitFor(Function() form.Visible)
        Assert.True(File.Exists("ak.log"))
        ' The setting's password leads to a Yes/No question; Yes deletes ak.log and shows awal.
        reset("rahasia")
        Ui.Answer("Konfirmasi", "Yes")
        Ui.WaitFor(Function() Not File.Exists("ak.log") AndAlso Global.ByNorlenoSync.My.MyProject.Forms.awal.Visible)
    End Sub

    <Fact>
    Public Sub Page_title_fills_the_fields_and_shows_progress_while_loading()
        Dim form = Ui.Open(Server)
        ' The title's six fields, split on "|", go to TextBox6, 9, 10, 12, 14 and 13 in that
        ' order: here Siswa, N, XII-IPA, 05.0717, pg and 3.
        Server.Seat("title=Siswa|N|XII-IPA|05.0717|pg|3")
        Dim progressShown As Boolean
        Ui.Run(Sub()
                   ' Navigated comes before DocumentCompleted, so this sees the bar in the middle
                   ' of loading; the final False shows it is hidden again afterwards.
                   AddHandler form.GeckoWebBrowser1.Navigated, Sub() progressShown = form.ProgressBar1.Visible
                   form.GeckoWebBrowser1.Navigate(form.TextBox5.Text & "/welcomescreenqwerty2ol6")
               End Sub)
        Assert.True(progressShown)
        Assert.Equal("Siswa N XII-IPA 05.0717 pg 3 False", Ui.Run(Function() String.Join(" ", form.TextBox6.Text, form.TextBox9.Text,
            form.TextBox10.Text, form.TextBox12.Text, form.TextBox14.Text, form.TextBox13.Text, form.ProgressBar1.Visible)))
    End Sub

    <Fact>
    Public Sub Offered_file_is_saved_where_the_save_dialog_says()
        Dim form = Ui.Open(Server)
        ' The server and the tests share this working folder, so the server finds the file by its
        ' bare name.
        File.WriteAllText(Path.Combine(CbtServer.Folder, "kisi-kisi.txt"), "soal nomor 1")
        Dim target = Path.Combine(CbtServer.Folder, "saved.txt")
        File.Delete(target)
        Server.Seat("file=kisi-kisi.txt")
        ' Post, since the attachment leads to mainform's download handler, whose Save As dialog is
        ' modal.
        Ui.Post(Sub() form.GeckoWebBrowser1.Navigate(form.TextBox5.Text & "/welcomescreenqwerty2ol6"))
        Ui.WaitFor(Function() Ui.Shown().Any(Function(f) f.Text = "Save As"))
        ' The name box starts with the name the server sent, and a full path here decides where
        ' the stub's persist copies the file.
        Ui.Run(Sub() Ui.Shown().First(Function(f) f.Text = "Save As").Controls.OfType(Of ComboBox).First(Function(c) c.Text = "kisi-kisi.txt").Text = target)
        Ui.Answer("Save As", "Save")
        Ui.WaitFor(Function() File.Exists(target) AndAlso File.ReadAllText(target) = "soal nomor 1")
    End Sub

    <Fact>
    Public Sub Page_alert_goes_to_the_debug_output_without_a_dialog()
        Dim form = Ui.Open(Server)
        Ui.WaitFor(Function() form.GeckoWebBrowser1.DocumentTitle <> "")
        Dim output As New StringWriter()
        Dim listener As New TextWriterTraceListener(output)
        Trace.Listeners.Add(listener)
        Try
            ' Nothing listens on port 1, so the stub's Navigate fails and reports through
            ' PromptFactory, and the form's prompt service must send that report to the trace
            ' output.
            Ui.Post(Sub() form.GeckoWebBrowser1.Navigate("http://127.0.0.1:1/"))
            Ui.WaitFor(Function() output.ToString().Contains("http://127.0.0.1:1/"))
        Finally
            Trace.Listeners.Remove(listener)
        End Try
        ' Only mainform is shown, so no message box appeared, and the failed Navigate returned
        ' before changing Url.
        Assert.Equal(1, Ui.Shown().Length)
        Assert.Equal("/welcomescreenqwerty2ol6", Ui.Run(Function() form.GeckoWebBrowser1.Url.AbsolutePath))
    End Sub
End Class
