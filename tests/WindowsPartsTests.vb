Imports System.IO

' The program's Windows parts, through the stand-ins of user32, taskkill and Scripting.FileSystemObject.
<Collection("ui")>
Public Class WindowsPartsTests

    ' A program of that name: a copy of sleep
    Private Shared Function Running(name As String) As Process
        ' Each copy gets its own new folder so that several names can run at once and each process
        ' takes the name given; sleep 120 keeps it alive unless something ends it.
        Dim program = Path.Combine(Directory.CreateDirectory(Path.Combine(CbtServer.Folder, Guid.NewGuid().ToString("N"))).FullName, name)
        File.Copy("/bin/sleep", program, True)
        Return Process.Start(program, "120")
    End Function

    Private Shared Sub Hold(key As String, check As Action)
        Process.Start("xdotool", "keydown " & key).WaitForExit()
        Try
            check()
        Finally
            ' Releasing the key in Finally keeps a failed check from leaving it held down for the
            ' following tests.
            Process.Start("xdotool", "keyup " & key).WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub Student_page_ends_the_shell_tools_and_without_internet_the_browsers()
        ' A student page must end these four programs, while firefox survives as long as the
        ' second title field is Y.
        Dim tools = {"explorer", "taskmgr", "cmd", "regedit"}.Select(AddressOf Running).ToArray()
        Dim firefox = Running("firefox")
        OnPage("Siswa|Y|XII-IPA|05.0717|pg|1")
        For Each tool In tools
            Assert.True(tool.WaitForExit(20000), tool.StartInfo.FileName)
        Next
        Assert.False(firefox.HasExited)
        Dim chrome = Running("chrome")
        ' With N in the second field the browsers go too, including chrome, which was started
        ' after the page first loaded.
        Server.Seat("title=" & Uri.EscapeDataString("Siswa|N|XII-IPA|05.0717|pg|1"))
        Assert.True(firefox.WaitForExit(20000) AndAlso chrome.WaitForExit(20000))
    End Sub

    <Fact>
    Public Sub Keyboard_answers_a_numbered_question_and_refuses_on_an_essay()
        Dim form = OnPage("Siswa|Y|XII-IPA|05.0717|ui|3")
        Ui.WaitFor(Function() form.keybr.Visible)
        Ui.Post(Sub() form.keybr.PerformClick())
        ' On a "ui" question keybr only shows a Kesalahan Fungsi error, and Timer3 stays off.
        Ui.Answer("Kesalahan Fungsi", "OK")
        Assert.False(Ui.Run(Function() form.Timer3.Enabled))
        Server.Seat("title=" & Uri.EscapeDataString("Siswa|Y|XII-IPA|05.0717|pg|3"))
        Ui.WaitFor(Function() form.TextBox14.Text = "pg")
        Ui.Run(Sub() form.keybr.PerformClick())
        Assert.Equal("Keyboard OFF", Ui.Run(Function() form.keybr.Text))
        Dim output As New StringWriter(), original = Console.Out
        Console.SetOut(output)
        Try
            ' Without a key held, half a second passes with no click sent to the page.
            Threading.Thread.Sleep(500)
            Assert.DoesNotContain("click()", output.ToString())
            ' Holding A on question 3 clicks the element jbA3, the letter followed by the number
            ' in the sixth field, and no other choice such as jbB3 is clicked.
            Hold("a", Sub() Ui.WaitFor(Function() output.ToString().Contains("getElementById('jbA3').click()")))
        Finally
            Console.SetOut(original)
        End Try
        Assert.DoesNotContain("jbB3", output.ToString())
    End Sub

    <Fact>
    Public Sub Print_screen_held_leaves_a_blank_image_on_the_clipboard()
        Ui.Open(Server)
        Ui.Run(Sub() Clipboard.SetText("soal rahasia"))
        ' Left alone for 2.5 seconds, the text on the clipboard is not touched.
        Threading.Thread.Sleep(2500)
        Assert.Equal("soal rahasia", Ui.Run(Function() Clipboard.GetText()))
        Hold("Print", Sub() Ui.WaitFor(Function() Clipboard.ContainsImage()))
        Assert.False(Ui.Run(Function() Clipboard.ContainsText()))
    End Sub

    <Fact>
    Public Sub Drive_serial_is_the_file_system_id_and_server_check_answers()
        Dim form = Ui.Open(Server)
        ' Python prints f_fsid in upper-case hex with no leading zeros, so the form must give the
        ' serial in that same format.
        Dim statvfs = Process.Start(New ProcessStartInfo("python3", "-c ""import os, sys; print('%X' % os.statvfs(sys.argv[1]).f_fsid)"" " & AppDomain.CurrentDomain.BaseDirectory) With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim fsid = statvfs.StandardOutput.ReadToEnd().Trim()
        Assert.Equal(fsid, Ui.Run(Function() form.GetDriveSerialNumber()))
        Ui.WaitFor(Function() form.TextBox1.Text <> "")
        Assert.True(Ui.Run(Function() form.CekKoneksi1()))
        ' Port 1 has no listener, so the same check fails once TextBox1 points there.
        Ui.Run(Sub() form.TextBox1.Text = "http://127.0.0.1:1/")
        Assert.False(Ui.Run(Function() form.CekKoneksi1()))
    End Sub
End Class
