' Runs a locked-down client window around an embedded Gecko browser that loads pages from a server
' whose address is read from an encrypted local log file. Each page reports its state through a
' "|"-separated document title. Several handlers split that title into hidden text boxes holding a
' role, a flag, a version value, a mode code and a question number, and those boxes are the state
' the timers share. tmr polls the title and switches between the login and logout layouts, turning
' Timer1 and Timer2 on or off. Timer1 applies either a relaxed layout for staff roles or a locked
' one that ends the desktop shell and other processes, while Timer2 logs out when the role or
' version is unexpected. Load must run buka before the first navigation so the server address is
' in place.
Imports Gecko
Imports Gecko.Events
Imports System.Runtime.InteropServices
Imports System.IO


Partial Public Class mainform

    'Easy ways to disable the windows close button
    Const hilangkan_close = &H200  ' Removes ALT+F4 close

    Const SC_MOVE As Long = &HF010& 'pindahkan form
    Const MF_BYCOMMAND = &H0& 'pindahkan form

    ''' <summary>
    ''' The handler is attached here rather than with Handles, so Form1_Load runs on the Load event,
    ''' after InitializeComponent has built every control it touches.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf Form1_Load
    End Sub

    ''' <summary>
    ''' Takes whichever adapter GetAllNetworkInterfaces lists first and returns its physical address
    ''' as hex digits without separators; with no adapters the index access throws.
    ''' </summary>
    Public Function getMacAddress()
        Dim adapter() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        Return adapter(0).GetPhysicalAddress.ToString
    End Function
    Private mPingAddresses As List(Of String)
    ''' <summary>
    ''' Resolved once, when the form instance is constructed, keeping the first address of the local
    ''' host name; a resolution failure throws from the constructor.
    ''' </summary>
    Private ipAddress As System.Net.IPAddress = System.Net.Dns.Resolve(System.Net.Dns.GetHostName).AddressList(0)

    Private trSendMessage As System.Threading.Thread
    Private trSendMessageser As System.Threading.Thread
    Private trlisten As System.Threading.Thread
    Private trShutdown As System.Threading.Thread
    Private trReboot As System.Threading.Thread
    Private trLogOff As System.Threading.Thread
    Private trpaksa As System.Threading.Thread
    Private trOpenExp As System.Threading.Thread
    Private trtoken As System.Threading.Thread

    'the client's hostname
    Private strHostName As String

    Private Current As Integer = 3

    ''' <summary>
    ''' Joins the ProcessorId of every processor WMI reports. With two processors whose IDs are X
    ''' and Y, the loop builds ", X, Y" and Substring(2) strips the leading separator to give "X,
    ''' Y". With no processors the empty string is returned unchanged.
    ''' </summary>
    Private Function CpuId() As String

        'Uses the WMI interface for the Win32_Processor proc class
        'and can return more than one proc (so it uses a seperator
        'to display that)
        Dim computer As String = "."
        ' Late-bound COM call with no error handler, so a missing or failing WMI service raises
        ' straight to the caller.
        Dim wmi As Object = GetObject("winmgmts:" _
            & "{impersonationLevel=impersonate}!\\" & computer & "\root\cimv2")
        Dim processes As Object = wmi.ExecQuery("Select * from Win32_Processor")
        Dim cpu_ids As String = ""

        For Each cpu As Object In processes
            cpu_ids = cpu_ids & ", " & cpu.ProcessorId
        Next cpu

        If cpu_ids.Length > 0 Then cpu_ids = cpu_ids.Substring(2)
        Return cpu_ids

    End Function

    ''' <summary>
    ''' Reads the volume serial number of the drive holding the application folder through the
    ''' scripting FileSystemObject and returns it as hex. A drive that is not ready gives -1, which
    ''' Hex of a Long renders as sixteen F digits.
    ''' </summary>
    Public Function GetDriveSerialNumber() As String

        Dim fso As Object = CreateObject("Scripting.FileSystemObject")
        Dim drv = fso.GetDrive(fso.GetDriveName(AppDomain.CurrentDomain.BaseDirectory))
        Dim ret As Long

        If drv.IsReady Then
            ret = drv.SerialNumber
        Else
            'no media in floppy drive
            ret = -1
        End If

        drv = Nothing : fso = Nothing
        Return Hex(ret)

    End Function

    Private sv As New SaveFileDialog

    ''' <summary>
    ''' Returns True only for an HTTP 200 response from a fixed public site. Any other status falls
    ''' out of the Try, and the function returns the Boolean default, False. A WebException, which
    ''' GetResponse raises for most error statuses, also becomes False.
    ''' </summary>
    Public Function CekKoneksi() As Boolean
        Try
            Dim myRequest As Net.HttpWebRequest = Net.HttpWebRequest.Create("http://www.google.com")
            Dim myResponse As Net.HttpWebResponse = myRequest.GetResponse
            myRequest.Abort()
            If myResponse.StatusCode = 200 Then
                Return True
            End If
        Catch exX As Net.WebException
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same check against whatever is typed in TextBox1; an empty or malformed address makes Create
    ''' throw, and the general Catch turns that into False.
    ''' </summary>
    Public Function CekKoneksi1() As Boolean
        Try
            Dim myRequest As Net.HttpWebRequest = Net.HttpWebRequest.Create(TextBox1.Text)
            Dim myResponse As Net.HttpWebResponse = myRequest.GetResponse
            myRequest.Abort()
            If myResponse.StatusCode = 200 Then
                Return True
            End If
        Catch exX As Net.WebException
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub mainform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Call Me.Show()
        End Select
    End Sub

    ''' <summary>
    ''' The class style is read only when the window handle is created, so the flag takes effect for
    ''' the form's lifetime from creation; changing it later would need the handle recreated.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            'Override method to disable the windows close button
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or hilangkan_close
            Return cp
        End Get
    End Property
    Private sFrm As Form
    Private sPoint As Point
    Private selsize As Size
    Private selstrt As Boolean = False
    Private selmade As Boolean = False
    Private mDown As Boolean = False
    Private hasilnya() As String
    ''' <summary>
    ''' The result's sign bit is set while the key is down, and its low bit is set if the key was
    ''' pressed since the previous call. The If tests elsewhere treat any nonzero Short as pressed,
    ''' so a press between ticks also counts.
    ''' </summary>
    <DllImport("user32", EntryPoint:="GetAsyncKeyState", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function GetAsyncKeyState(ByVal vKey As Integer) As Short
    End Function
    Declare Function GetSystemMenu Lib "user32.dll" (ByVal hwnd As Integer, ByVal bRevert As Integer) As Integer
    Declare Function RemoveMenu Lib "user32.dll" (ByVal hMenu As Integer, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
    Private Declare Function inet_addr Lib "wsock32.dll" (ByVal s As String) As Integer
    Private Declare Function SendARP Lib "iphlpapi.dll" (ByVal DestIP As Integer, ByVal SrcIP As Integer, ByRef pMACAddr As Integer, ByRef PhyAddrLen As Integer) As Integer
    Private Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" (ByRef dst As Byte, ByRef src As Integer, ByVal bcount As Integer)
    Private listKata As New List(Of String)()
    ''' <summary>
    ''' A relative path, so the log is read and written in the process's current working directory,
    ''' which need not be the application folder.
    ''' </summary>
    Private filePath As String = "ak.log"
    ''' <summary>
    ''' The key shared by Encryptlama and Decryptlama; changing it makes existing log files decrypt
    ''' to different text.
    ''' </summary>
    Private encryptionKey As String = "AKsoftware"




    Private Sub LoadDataFromEncryptedLog()
        If File.Exists(filePath) Then
            ' Membaca data terenkripsi dari file log
            Dim encryptedData As String = File.ReadAllText(filePath)

            ' Dekripsi data terenkripsi menggunakan fungsi Decryptlama
            Dim decryptedData As String = Decryptlama(encryptedData, encryptionKey)

            ' Parsing data yang telah didekripsi
            Dim dataArray() As String = decryptedData.Split("#"c)
            Dim dataArray1() As String = decryptedData.Split("@"c)

            ' Mengambil data sesuai indeks yang telah ditentukan
            Dim data1 As String = If(dataArray.Length > 1, dataArray(0), String.Empty)
            Dim data2 As String = dataArray1(0)
            Dim serverAddress As String = dataArray1(1).Replace("#aks", "")


            ' Menentukan nilai TextBox5
            TextBox5.Text = "http://" & serverAddress
        End If
    End Sub

    ''' <summary>
    ''' Reverses Encryptlama by subtracting, from each character code, the code of the key character
    ''' at position i Mod key.Length() + 1. For a 10-character key, text position 1 uses key
    ''' character 2, position 9 uses character 10, and position 10 wraps to character 1. Returns
    ''' Object because no type is declared.
    ''' </summary>
    Public Shared Function Decryptlama(ByVal cipherTxt As String, ByVal key As String)
        Dim s As String = ""
        For i = 1 To cipherTxt.Length()
            Dim cipher As Integer = AscW(GetChar(cipherTxt, i)) - AscW(GetChar(key, i Mod key.Length() + 1))
            s &= ChrW(cipher)
        Next
        Return s
    End Function
    ''' <summary>
    ''' Raises each character code by a key character's code, using the same cyclic position as
    ''' Decryptlama, so the output has the input's length and the two functions round-trip. A sum
    ''' above 65535 makes ChrW throw.
    ''' </summary>
    Public Shared Function Encryptlama(ByVal plainTxt As String, ByVal key As String)
        Dim s As String = ""
        For i = 1 To plainTxt.Length()
            Dim cipher As Integer = AscW(GetChar(plainTxt, i)) + AscW(GetChar(key, i Mod key.Length() + 1))
            s &= ChrW(cipher)
        Next
        Return s
    End Function
    ''' <summary>
    ''' Overwrites any earlier log and appends the "#aks" marker that LoadDataFromEncryptedLog
    ''' strips. For the load side to find a server address, the token must contain "@" followed by
    ''' the host.
    ''' </summary>
    Public Sub SaveDataToEncryptedLog(ByVal token As String) 'simpan token ke logger
        File.WriteAllText(filePath, Encryptlama(token & "#aks", encryptionKey))
    End Sub
    ''' <summary>
    ''' On Error Resume Next lets any load failure, such as a missing "@" or an unreadable file,
    ''' skip the rest of the load instead of stopping startup.
    ''' </summary>
    Public Sub buka() 'tampilkan data dari logger
        On Error Resume Next
        Call LoadDataFromEncryptedLog()
    End Sub


    ''' <summary>
    ''' Order matters. The download hook and prompt factory are set before any page loads, buka
    ''' fills TextBox5 before it builds the first URL, and tmr starts last, so its polling reads a
    ''' page that has already been requested.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs)
        AddHandler LauncherDialog.Download, AddressOf LauncherDialog_Download
        PromptFactory.PromptServiceCreator = AddressOf PromptServiceCreator
        Call buka()
        ' With no log file, TextBox5 keeps its designer value, which then serves as the server
        ' base.
        GeckoWebBrowser1.Navigate(TextBox5.Text & "/welcomescreenqwerty2ol6")
        tmr.Enabled = True
    End Sub

    ''' <summary>
    ''' Enter navigates to the typed text as given, without adding a scheme.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            GeckoWebBrowser1.Navigate(TextBox1.Text)
        End If
    End Sub

    ''' <summary>
    ''' Polls the page title on every tick. A title like "Siswa|Y|a|v|ui|7" splits into role, flag,
    ''' third field, version, mode code and question number; field 5 goes to TextBox13 and field 4
    ''' to TextBox14. With fewer fields, each failing index is skipped by On Error Resume Next, and
    ''' those boxes keep their old values.
    ''' </summary>
    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        On Error Resume Next
        TextBox8.Text = GeckoWebBrowser1.DocumentTitle
        hasilnya = Split(TextBox8.Text, "|")
        TextBox6.Text = Trim(hasilnya(0))
        TextBox9.Text = hasilnya(1)
        TextBox10.Text = hasilnya(2)
        TextBox12.Text = hasilnya(3)
        TextBox13.Text = hasilnya(5)
        TextBox14.Text = hasilnya(4)
        verf.Visible = True
        Label3.Location = New Point(199, 10)
        Panel1.Width = Me.Size.Width - 10
        Panel1.Location = New Point(1, Me.Size.Height - 57)
        Label4.Location = New Point(Me.Size.Width - 110, 9)

        ' Replacing the clipboard with a 1×1 bitmap whenever Print Screen has been pressed
        ' discards the captured screen image.
        If GetAsyncKeyState(Keys.PrintScreen) Then Clipboard.SetImage(New System.Drawing.Bitmap(1, 1))

        ' An empty role or the login title restores the desktop shell if it is absent, switches to
        ' the Panel2 layout and stops Timer1 so its lockdown does not run; any other title enables
        ' Timer1 and Timer2.
        If TextBox6.Text = "" Or TextBox6.Text = "Halaman Login System UKS" Then
            MaximizeBox = True
            MinimizeBox = True
            Button6.Visible = True
            Button7.Text = "Reload Interface"
            pks.Text = ""
            Panel2.Show()
            Panel1.Hide()
            Const Name As String = "explorer"
            Dim Exists As Boolean = False
            ' GetProcessesByName already filters by name, so Exists becomes True as soon as a
            ' returned process reports that name; otherwise the shell is started from a fixed
            ' Windows path.
            For Each pList As Process In System.Diagnostics.Process.GetProcessesByName("explorer")
                If Name = pList.ProcessName Then
                    Exists = True
                End If
            Next
            If Exists = False Then
                Call Shell("C:\WINDOWS\explorer.exe", vbMinimizedFocus)
            End If
            TextBox25.Text = "capture"
            Timer1.Enabled = False
        Else
            Button6.Visible = False
            Button7.Text = "Reload Interface"
            Timer1.Enabled = True
            Timer2.Enabled = True
        End If

        ' Checked after the previous If, so a logout title first enables Timer1 in that Else
        ' branch, then disables it here, restores the shell and navigates to the welcome page.
        ' Every tick that still sees this title repeats the navigation until the new page's title
        ' replaces it.
        If TextBox6.Text = "Halaman Logout" Then
            Timer1.Enabled = False
            pks.Text = ""
            Button6.Visible = True
            Button7.Text = "Reload Interface"
            Panel1.Show()
            Panel2.Hide()
            pks.Text = ""
            verf.Visible = False
            TextBox25.Text = "capture"
            Button11.Visible = False
            Label3.Location = New Point(85, 9)
            Label4.Location = New Point(Me.Size.Width - 80, 9)
            Panel1.Location = New Point(1, Me.Size.Height - 57)
            If Me.TopMost = True Then Me.TopMost = False
            Const Name As String = "explorer"
            Dim Exists As Boolean = False
            For Each pList As Process In System.Diagnostics.Process.GetProcessesByName("explorer")
                If Name = pList.ProcessName Then
                    Exists = True
                End If
            Next
            If Exists = False Then
                Call Shell("C:\WINDOWS\explorer.exe", vbMinimizedFocus)
            End If
            GeckoWebBrowser1.Navigate(TextBox5.Text & "/welcomescreenqwerty2ol6")
        End If

    End Sub

    Private Sub mainform_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged

    End Sub

    ''' <summary>
    ''' Keeps both bottom bars 10 pixels narrower than the form and 57 pixels above its bottom edge;
    ''' for a 1024×768 form they are 1014 wide at y = 711.
    ''' </summary>
    Private Sub mainform_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Panel1.Width = Me.Size.Width - 10
        Panel1.Location = New Point(1, Me.Size.Height - 57)
        Panel2.Width = Me.Size.Width - 10
        Panel2.Location = New Point(1, Me.Size.Height - 57)
        Label4.Location = New Point(Me.Size.Width - 110, 9)
        Label8.Location = New Point(Me.Size.Width - 110, 9)
    End Sub

    ''' <summary>
    ''' Any role outside the accepted set is treated as a lost connection. The session is logged out
    ''' on the server, this form hides, Timer2 stops, and the matiweb form shows a message. Only the
    ''' two admin roles make Button7 visible here.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If TextBox6.Text = "Siswa" Or TextBox6.Text = "Guru" Or TextBox6.Text = "Administrator" Or TextBox6.Text = "Superadministrator" Or TextBox6.Text = "" Or TextBox6.Text = "Halaman Login System UKS" Or TextBox6.Text = "Halaman Logout" Then
            If TextBox6.Text = "Administrator" Or TextBox6.Text = "Superadministrator" Then
                Button7.Visible = True
            End If
        Else
            GeckoWebBrowser1.Navigate(TextBox5.Text & "/logoutqwerty2ol6")
            Me.Hide()
            Timer2.Enabled = False
            matiweb.Show()
            matiweb.TextBox3.ForeColor = Color.YellowGreen
            matiweb.TextBox3.Text = "Mohon Maaf Koneksi Data Center CBT SELREBEX SMAN CONTOH Terputus."
        End If

        ' When pks holds "keluarkan", Timer2 is disabled before the logout request, so the logout
        ' is requested once.
        If pks.Text = "keluarkan" Then
            Timer2.Enabled = False
            GeckoWebBrowser1.Navigate(TextBox5.Text & "/logoutqwerty2ol6")
        Else
        End If


        ' Title field 3, copied into TextBox12, must equal ver.Text. On a mismatch, the form
        ' hides, both polling timers stop, and TextBox6 is set to the login title.
        If ver.Text = TextBox12.Text Then
        Else
            Me.Hide()
            Timer2.Enabled = False
            tmr.Enabled = False
            MsgBox("Silahkan CLose dan Buka Lagi," & vbNewLine & "KONEKSI JARINGAN ANDA KE DATA CENTER CBT SELREBEX SMAN CONTOH ONLINE KURANG BAIK." & vbNewLine & vbNewLine & "                 Terima Kasih" & vbNewLine & "                        TTD " & vbNewLine & "    Founder dan Developer Aplikasi" & vbNewLine & vbNewLine & "AKsoftware", MsgBoxStyle.Critical, "KONEKSI KE DATA CENTER KURANG BAIK")
            TextBox6.Text = "Halaman Login System UKS"
        End If
    End Sub
    ''' <summary>
    ''' Fires whenever any handler writes the title into TextBox8. A question number of "0" is shown
    ''' as "1" and leaves TextBox14 as it was; an empty field 4 or 5 clears both boxes. Handlers
    ''' that assign the fields directly afterwards overwrite these values.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        On Error Resume Next
        hasilnya = Split(TextBox8.Text, "|")
        If hasilnya(5) = "" Or hasilnya(4) = "" Then
            TextBox13.Text = ""
            TextBox14.Text = ""
        Else
            If hasilnya(5) = "0" Then
                TextBox13.Text = "1"
            Else
                TextBox13.Text = hasilnya(5)
                TextBox14.Text = hasilnya(4)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts the desktop shell from its fixed Windows path when no process of that name is
    ''' running; the same check appears inline in tmr_Tick, Button7_Click, Label4_Click,
    ''' Label8_Click and Timer1_Tick.
    ''' </summary>
    Public Sub openexplo()
        On Error Resume Next
        Const Name As String = "explorer"
        Dim Exists As Boolean = False
        For Each pList As Process In System.Diagnostics.Process.GetProcessesByName("explorer")
            If Name = pList.ProcessName Then
                Exists = True
            End If
        Next
        If Exists = False Then
            Call Shell("C:\WINDOWS\explorer.exe", vbMinimizedFocus)
        End If
    End Sub
    ''' <summary>
    ''' Hides the form and disables Button11; nothing shown here re-enables it.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        On Error Resume Next
        Me.Hide()
        Button11.Enabled = False
    End Sub


    ''' <summary>
    ''' End stops the whole process at once, without raising FormClosing or FormClosed.
    ''' </summary>
    Private Sub Button6_Click_1(sender As Object, e As EventArgs) Handles Button6.Click
        On Error Resume Next
        End
    End Sub

    ''' <summary>
    ''' In modes ui, sa and cp, the button submits the page form named theform through a javascript:
    ''' URL. In other modes it drops TopMost, restores the shell and reloads the welcome page. Any
    ''' other caption does nothing.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        On Error Resume Next
        If TextBox14.Text = "ui" Or TextBox14.Text = "sa" Or TextBox14.Text = "cp" Then
            If Button7.Text = "Reload Interface" Then
                GeckoWebBrowser1.Focus()
                GeckoWebBrowser1.Navigate("javascript:void(document.theform.submit())")
            End If
        Else
            If Button7.Text = "Reload Interface" Then
                On Error Resume Next
                Me.TopMost = False

                Const Name As String = "explorer"
                Dim Exists As Boolean = False
                For Each pList As Process In System.Diagnostics.Process.GetProcessesByName("explorer")
                    If Name = pList.ProcessName Then
                        Exists = True
                    End If
                Next
                If Exists = False Then
                    Call Shell("C:\WINDOWS\explorer.exe", vbMinimizedFocus)
                End If
                GeckoWebBrowser1.Navigate(TextBox5.Text & "/welcomescreenqwerty2ol6")
            Else

            End If
        End If
    End Sub
    ''' <summary>
    ''' Routes page alerts to debug output so they never open a dialog over the window; other prompt
    ''' kinds keep the base PromptService behaviour.
    ''' </summary>
    Public Class NoPromptService
        Inherits Gecko.PromptService
        Public Overrides Sub Alert(ByVal dialogTitle As String, ByVal text As String)
            Debug.WriteLine(text)
        End Sub

    End Class

    ''' <summary>
    ''' Assigned to PromptFactory.PromptServiceCreator in Form1_Load, so each prompt service Gecko
    ''' requests after that is a NoPromptService.
    ''' </summary>
    Public Function PromptServiceCreator() 'override componentfactory
        Return New NoPromptService()
    End Function

    Dim DownloadMan As Gecko.nsIDownloadManager = Nothing
    Private myStream As System.IO.Stream
    ''' <summary>
    ''' Runs when Gecko offers a download. It asks for a save location, and cancelling ends the
    ''' handler. Otherwise it turns the source URL and the chosen path into Gecko URIs, registers
    ''' the transfer with the download manager, and lets nsIWebBrowserPersist write the file while
    ''' reporting progress to that entry. On Error Resume Next skips any failing step.
    ''' </summary>
    Private Sub LauncherDialog_Download(ByVal sender As Object, ByVal e As LauncherDialogEvent)
        On Error Resume Next
        Dim tempFile = Xpcom.CreateInstance(Of Gecko.nsILocalFile)("@mozilla.org/file/local;1")
        Using tempPath As New nsAString(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\temp.tmp")
            tempFile.InitWithPath(tempPath)
        End Using

        Dim saveDialog = New SaveFileDialog()

        saveDialog.Filter = "All files (*.*)|*.*"
        saveDialog.FilterIndex = 2
        saveDialog.RestoreDirectory = True
        saveDialog.FileName = e.Filename

        If saveDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim source = IOService.CreateNsIUri(e.Url)
        ' The chosen path is converted to a file: URI because CreateNsIUri and SaveURI work with
        ' URIs, not plain paths.
        Dim target = IOService.CreateNsIUri(New Uri(saveDialog.FileName).AbsoluteUri)
        Dim name As nsAString = New nsAString(IO.Path.GetFileName(saveDialog.FileName))
        Dim persist = Xpcom.CreateInstance(Of nsIWebBrowserPersist)("@mozilla.org/embedding/browser/nsWebBrowserPersist;1")

        Dim DownloadMan As nsIDownloadManager
        DownloadMan = Xpcom.CreateInstance(Of nsIDownloadManager)("@mozilla.org/download-manager;1")

        Dim dl = DownloadMan.AddDownload(0, source, target, name, e.Mime, 0, Nothing, persist, False)
        If dl IsNot Nothing Then
            persist.SetPersistFlagsAttribute(16418UI)
            persist.SetProgressListenerAttribute(dl)
            persist.SaveURI(source, Nothing, Nothing, Nothing, Nothing, target, Nothing)
        End If
        myStream.Close()

    End Sub
    Private Shared Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return target
    End Function

    Private Sub HDDCheck()
        ProgressBar1.Visible = True
    End Sub
    ''' <summary>
    ''' On a finished load, the URL and title are copied out and split as in tmr_Tick, with field 0
    ''' trimmed. When field 0 is blank, TextBox6 gets the entire title instead.
    ''' </summary>
    Private Sub GeckoWebBrowser1_DocumentCompleted(sender As Object, e As GeckoDocumentCompletedEventArgs) Handles GeckoWebBrowser1.DocumentCompleted
        On Error Resume Next
        ProgressBar1.Visible = False
        TextBox1.Text = GeckoWebBrowser1.Url.ToString
        TextBox8.Text = GeckoWebBrowser1.DocumentTitle
        hasilnya = Split(TextBox8.Text, "|")
        TextBox6.Text = Trim(hasilnya(0))
        TextBox9.Text = hasilnya(1)
        TextBox10.Text = hasilnya(2)
        TextBox12.Text = hasilnya(3)
        ' Fields 4 and 5 are written only as a pair; if either is empty, both boxes are cleared.
        If hasilnya(5) = "" Or hasilnya(4) = "" Then
            TextBox13.Text = ""
            TextBox14.Text = ""
        Else
            TextBox13.Text = hasilnya(5)
            TextBox14.Text = hasilnya(4)
        End If
        If TextBox6.Text = "" Then
            TextBox6.Text = TextBox8.Text
        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread, so the loop steps the bar through 11 values, 0 to 40 in steps of 4,
    ''' without waiting; Sleep(0) only yields the time slice. Unlike DocumentCompleted, field 0 is
    ''' not trimmed here.
    ''' </summary>
    Private Sub GeckoWebBrowser1_Navigated1(sender As Object, e As GeckoNavigatedEventArgs) Handles GeckoWebBrowser1.Navigated
        On Error Resume Next
        ProgressBar1.Visible = True
        ProgressBar1.Width = Me.Size.Width - 2
        With ProgressBar1
            .Minimum = 0
            .Maximum = 40
            .Step = 5
        End With
        Dim tam As Integer
        For tam = 0 To 40 Step 4
            ProgressBar1.Value = tam
            Threading.Thread.Sleep(0)
        Next
        TextBox1.Text = GeckoWebBrowser1.Url.ToString
        TextBox8.Text = GeckoWebBrowser1.DocumentTitle
        hasilnya = Split(TextBox8.Text, "|")
        TextBox6.Text = hasilnya(0)
        TextBox9.Text = hasilnya(1)
        TextBox10.Text = hasilnya(2)
        TextBox12.Text = hasilnya(3)
        TextBox13.Text = hasilnya(5)
        TextBox14.Text = hasilnya(4)
    End Sub

    ''' <summary>
    ''' In modes other than ui or sa, closing the message restores the shell, starts LouncherUKS.exe
    ''' from the application folder if it exists, and ends this process. In ui or sa mode only the
    ''' message shows. Label4_Click does the same.
    ''' </summary>
    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        On Error Resume Next
        If TextBox14.Text = "ui" Or TextBox14.Text = "sa" Then
            MsgBox("AKsoftware - POST Contoh. Official Jl Contoh No.1 Contoh", MsgBoxStyle.Critical, "AKsoftware - Contoh")
        Else
            MsgBox("AKsoftware - POST Contoh. Official Jl Contoh No.1 Contoh", MsgBoxStyle.Critical, "AKsoftware - Contoh")
            Const Name As String = "explorer"
            Dim Exists As Boolean = False
            For Each pList As Process In System.Diagnostics.Process.GetProcessesByName("explorer")
                If Name = pList.ProcessName Then
                    Exists = True
                End If
            Next
            If Exists = False Then
                Call Shell("C:\WINDOWS\explorer.exe", vbMinimizedFocus)
            End If
            Dim strPath1 As String = Application.StartupPath & "\LouncherUKS.exe"
            If System.IO.File.Exists(strPath1) Then
                Call Shell(Application.StartupPath & "\LouncherUKS.exe", vbMinimizedFocus)
            End If
            End
        End If
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        On Error Resume Next
        If TextBox14.Text = "ui" Or TextBox14.Text = "sa" Then
            MsgBox("AKsoftware - POST Contoh. Official Jl Contoh No.1 Contoh", MsgBoxStyle.Critical, "AKsoftware - Contoh")
        Else
            MsgBox("AKsoftware - POST Contoh. Official Jl Contoh No.1 Contoh", MsgBoxStyle.Critical, "AKsoftware - Contoh")
            Const Name As String = "explorer"
            Dim Exists As Boolean = False
            For Each pList As Process In System.Diagnostics.Process.GetProcessesByName("explorer")
                If Name = pList.ProcessName Then
                    Exists = True
                End If
            Next
            If Exists = False Then
                Call Shell("C:\WINDOWS\explorer.exe", vbMinimizedFocus)
            End If
            Dim strPath1 As String = Application.StartupPath & "\LouncherUKS.exe"
            If System.IO.File.Exists(strPath1) Then
                Call Shell(Application.StartupPath & "\LouncherUKS.exe", vbMinimizedFocus)
            End If
            End
        End If
    End Sub

    ''' <summary>
    ''' Roles Guru, Administrator and Superadministrator get the relaxed layout: TopMost is turned
    ''' off, the shell is restored, and Button1 is shown only for the two admin roles. Every other
    ''' role gets the locked layout. matikanproses ends the shell and tool processes, the window
    ''' turns TopMost in mode ui or sa once a question number exists, and Print Screen blanks the
    ''' clipboard.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If TextBox6.Text = "Guru" Or TextBox6.Text = "Administrator" Or TextBox6.Text = "Superadministrator" Then
            If Me.TopMost = True Then Me.TopMost = False
            If TextBox6.Text = "Administrator" Or TextBox6.Text = "Superadministrator" Then
                Me.Button7.Location = New Point(120, 3)
                Me.Label9.Location = New Point(340, 10)
                Me.Button1.Location = New Point(3, 3)
                Button1.Visible = True
            Else
                Button1.Visible = False
            End If
            If TextBox6.Text = "Guru" Then
                Me.Button7.Location = New Point(88, 3)
                Me.Label9.Location = New Point(340, 10)
            End If
            Button7.Visible = True
            MaximizeBox = True
            MinimizeBox = True
            keybr.Visible = False
            Panel2.Show()
            Label8.Location = New Point(Me.Size.Width - 80, 9)
            Panel2.Location = New Point(1, Me.Size.Height - 57)
            If TextBox25.Text = "soalinput" Then
                Button11.Visible = True
                ' Height / 2 is a Double that is rounded to Integer for the Point; a 767-pixel
                ' form gives 383.5, which rounds to the even 384.
                Me.Button11.Location = New Point(Me.Size.Width - 100, Me.Size.Height / 2)
            Else
                Button11.Visible = False
            End If
            Const Name As String = "explorer"
            Dim Exists As Boolean = False
            For Each pList As Process In System.Diagnostics.Process.GetProcessesByName("explorer")
                If Name = pList.ProcessName Then
                    Exists = True
                End If
            Next
            If Exists = False Then
                Call Shell("C:\WINDOWS\explorer.exe", vbMinimizedFocus)
            End If
        Else
            MaximizeBox = False
            MinimizeBox = False
            Call matikanproses()
            If TextBox13.Text <> "" And TextBox14.Text = "ui" Then
                Me.TopMost = True
            End If
            If TextBox13.Text <> "" And TextBox14.Text = "sa" Then
                Me.TopMost = True
            End If
            Panel2.Show()
            Button7.Visible = True
            keybr.Visible = True
            Me.keybr.Location = New Point(Me.Size.Width - 180, 3)
            Label9.Location = New Point(340, 10)
            Label8.Location = New Point(Me.Size.Width - 80, 9)
            Panel2.Location = New Point(1, Me.Size.Height - 57)
            ' Ends any process whose name matches this text exactly, on every tick of the locked
            ' layout.
            For Each proc As Process In Process.GetProcesses()
                If proc.ProcessName = "Lightshot" Then
                    proc.Kill()
                End If
            Next
            If GetAsyncKeyState(Keys.PrintScreen) Then Clipboard.SetImage(New System.Drawing.Bitmap(1, 1))
            Panel1.Hide()

        End If


        ' When title field 1 is "N", processes whose main window title contains "Google" are
        ' ended. So are processes with either of two fixed names, compared case-insensitively.
        If TextBox9.Text = "N" Then
            For Each proc As Process In Process.GetProcesses()
                If proc.MainWindowTitle.Contains("Google") Then
                    proc.Kill()
                End If
            Next
            For Each proc As Process In Process.GetProcesses()
                If String.Compare(proc.ProcessName, "firefox", True) = 0 Then
                    proc.Kill()
                End If
            Next
            For Each proc As Process In Process.GetProcesses()
                If String.Compare(proc.ProcessName, "chrome", True) = 0 Then
                    proc.Kill()
                End If
            Next
        End If
        ' Re-reads the title at the end of each tick so the next tick's checks see current values.
        ' An empty TextBox5 hides the form and ends the process.
        TextBox8.Text = GeckoWebBrowser1.DocumentTitle
        hasilnya = Split(TextBox8.Text, "|")
        TextBox6.Text = hasilnya(0)
        TextBox9.Text = hasilnya(1)
        TextBox10.Text = hasilnya(2)
        TextBox12.Text = hasilnya(3)
        TextBox13.Text = hasilnya(5)
        TextBox14.Text = hasilnya(4)
        If TextBox5.Text = "" Then
            Me.Hide()
            tmr.Enabled = False
            End
        End If
        ' Re-enables Timer2 on every tick, including after Timer2 stopped itself, for as long as
        ' Timer1 keeps running.
        Timer2.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs taskkill hidden and waits for it to end the shell, then ends processes with the four
    ''' tool names and maximizes the form. Timer1 calls this on every locked tick, so a shell
    ''' restarted in between is ended again.
    ''' </summary>
    Public Sub matikanproses()
        On Error Resume Next
        Dim taskkillProcessInfo As New ProcessStartInfo("taskkill", "/F /IM explorer.exe")
        taskkillProcessInfo.WindowStyle = ProcessWindowStyle.Hidden
        Dim pTaskmgr As New Process
        pTaskmgr.StartInfo = taskkillProcessInfo
        pTaskmgr.Start()
        pTaskmgr.WaitForExit()
        For Each proc As Process In Process.GetProcesses()
            If String.Compare(proc.ProcessName, "msconfig", True) = 0 Then
                proc.Kill()
            End If
        Next
        For Each proc As Process In Process.GetProcesses()
            If String.Compare(proc.ProcessName, "cmd", True) = 0 Then
                proc.Kill()
            End If
        Next
        For Each proc As Process In Process.GetProcesses()
            If String.Compare(proc.ProcessName, "taskmgr", True) = 0 Then
                proc.Kill()
            End If
        Next
        For Each proc As Process In Process.GetProcesses()
            If String.Compare(proc.ProcessName, "regedit", True) = 0 Then
                proc.Kill()
            End If
        Next
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Toggles Timer3 and the caption. Turning it on needs a question number and a mode other than
    ''' ui. The Exit Sub is required; without it, the second If would see "Keyboard OFF" and switch
    ''' straight back.
    ''' </summary>
    Private Sub keybr_Click(sender As Object, e As EventArgs) Handles keybr.Click
        On Error Resume Next
        If Me.keybr.Text = "Keyboard ON" Then
            If TextBox13.Text <> "" And TextBox14.Text <> "ui" Then
                Me.Timer3.Enabled = True
                Me.keybr.Text = "Keyboard OFF"
                GeckoWebBrowser1.Focus()
                Exit Sub
            Else
                Me.Timer3.Enabled = False
                MsgBox("Mohon maaf anda tidak di area interface Kerjakan Soal/Anda Berada Di Interface Soal Uraian.Anda tidak bisa mengaktifkan fitur ini.", MsgBoxStyle.Critical, "Kesalahan Fungsi")
                GeckoWebBrowser1.Focus()
            End If
        End If
        If Me.keybr.Text = "Keyboard OFF" Then
            Me.Timer3.Enabled = False
            Me.keybr.Text = "Keyboard ON"
        End If
    End Sub
    ''' <summary>
    ''' Checks keys A to E on each tick and clicks the page element named by the letter plus the
    ''' question number; with TextBox13 = "7", pressing B clicks jbB7. Backspace and Space click the
    ''' previous and next buttons. A key held across several ticks clicks once per tick.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        If GetAsyncKeyState(Keys.A) Then
            GeckoWebBrowser1.Navigate("javascript:void( document.getElementById('jbA" & TextBox13.Text & "').click() ) ")
        End If
        If GetAsyncKeyState(Keys.B) Then
            GeckoWebBrowser1.Navigate("javascript:void( document.getElementById('jbB" & TextBox13.Text & "').click() ) ")
        End If
        If GetAsyncKeyState(Keys.C) Then
            GeckoWebBrowser1.Navigate("javascript:void( document.getElementById('jbC" & TextBox13.Text & "').click() ) ")
        End If
        If GetAsyncKeyState(Keys.D) Then
            GeckoWebBrowser1.Navigate("javascript:void( document.getElementById('jbD" & TextBox13.Text & "').click() ) ")
        End If
        If GetAsyncKeyState(Keys.E) Then
            GeckoWebBrowser1.Navigate("javascript:void( document.getElementById('jbE" & TextBox13.Text & "').click() ) ")
        End If

        If GetAsyncKeyState(Keys.Back) Then
            GeckoWebBrowser1.Navigate("javascript:void( document.getElementById('btnPrev').click() ) ")
        End If
        If GetAsyncKeyState(Keys.Space) Then
            GeckoWebBrowser1.Navigate("javascript:void( document.getElementById('btnNext').click() ) ")
        End If

    End Sub
    ''' <summary>
    ''' Clicking verf ends the process immediately.
    ''' </summary>
    Private Sub verf_Click(sender As Object, e As EventArgs) Handles verf.Click
        End
    End Sub

    ''' <summary>
    ''' After confirmation, it requests the server's serveroff path and ends this process as soon as
    ''' the message box closes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim result As Integer = MessageBox.Show("Apakah anda benar-benar ingin mematikan VM SERVER,Pastikan Server Tidak Sedang Diakses Orang.", "Proses Kontrol PC Client", MessageBoxButtons.YesNo)
        If result = DialogResult.No Then
        ElseIf result = DialogResult.Yes Then
            GeckoWebBrowser1.Navigate(TextBox5.Text & "/serveroff")
            MsgBox("Server SELREBEX akan segera dimatikan,Terima kasih", MsgBoxStyle.Critical, "Informasi #EOF Developer")
            End
        End If

    End Sub
    ''' <summary>
    ''' The form hides during the check and is shown again after a wrong password or a declined
    ''' confirmation. Confirming deletes the log, so the next load finds no stored server address,
    ''' and shows the awal form.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Meminta konfirmasi password
        Dim password As String = InputBox("Masukkan password untuk melanjutkan:", "Konfirmasi")
        Me.Hide()
        ' Memeriksa password dengan ResetPassword di ByNorlenoSync.exe.config (tanpa setting: selalu salah)
        If password.Equals(System.Configuration.ConfigurationManager.AppSettings("ResetPassword")) Then
            ' Menampilkan box pilihan ya atau tidak
            Dim result As MsgBoxResult = MsgBox("Apakah Anda yakin ingin melanjutkan?", MsgBoxStyle.YesNo, "Konfirmasi")
            If result = MsgBoxResult.Yes Then

                ' Menghapus data dalam file log
                System.IO.File.Delete(filePath)
                Me.Hide()
                awal.Show()
                awal.Refresh()
                awal.Opacity = 100

            Else

                System.Windows.Forms.MessageBox.Show("Token Xambro Tidak tereset.")
                Me.Show()
            End If
        Else
            System.Windows.Forms.MessageBox.Show("Password yang dimasukkan salah.", "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Me.Show()
        End If
    End Sub
End Class
