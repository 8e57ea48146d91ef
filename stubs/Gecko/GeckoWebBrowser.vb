' Stand-in for the Gecko engine's browser control (the engine is a renderer and is not rebuilt here).
' It has no renderer and no script engine: Navigate fetches the http(s) page for real, keeps its
' address and <title>, raises Navigated and DocumentCompleted, and paints the title and address.
' A page's <meta http-equiv="refresh" content="N"> loads it again after N seconds.
Imports System.Text.RegularExpressions
Imports Gecko.Events

Namespace Gecko

    Public Class GeckoWebBrowser
        Inherits Control

        Private ReadOnly cookies As New CookieContainer()
        Private WithEvents refresh As New Timer()

        Public Property UseHttpActivityObserver As Boolean
        Public ReadOnly Property Url As Uri
        Public ReadOnly Property DocumentTitle As String = ""

        Public Event Navigated As EventHandler(Of GeckoNavigatedEventArgs)
        Public Event DocumentCompleted As EventHandler(Of GeckoDocumentCompletedEventArgs)

        Public Sub Navigate(url As String)
            Console.WriteLine("navigate: " & url)
            ' A javascript: address is only written to the console and otherwise ignored here,
            ' while the real Gecko browser runs the script in the current page.
            If url.StartsWith("javascript:", StringComparison.OrdinalIgnoreCase) Then Return
            refresh.Stop()
            Try
                Dim request = CType(WebRequest.Create(New Uri(url)), HttpWebRequest)
                request.CookieContainer = cookies
                request.Timeout = 5000
                Dim response As HttpWebResponse
                Try
                    response = CType(request.GetResponse(), HttpWebResponse)
                Catch ex As WebException When ex.Response IsNot Nothing
                    response = CType(ex.Response, HttpWebResponse)
                End Try
                Using response
                    Dim disposition = If(response.Headers("Content-Disposition"), "")
                    If disposition.StartsWith("attachment", StringComparison.OrdinalIgnoreCase) Then
                        Dim name = Regex.Match(disposition, "filename=""?([^"";]+)").Groups(1).Value
                        If name = "" Then name = IO.Path.GetFileName(response.ResponseUri.LocalPath)
                        LauncherDialog.OnDownload(Me, New LauncherDialogEvent(response.ResponseUri.ToString(), name, response.ContentType))
                        Return
                    End If
                    Dim html = New IO.StreamReader(response.GetResponseStream()).ReadToEnd()
                    Dim title = Regex.Match(html, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                    _Url = response.ResponseUri
                    _DocumentTitle = Regex.Replace(WebUtility.HtmlDecode(title.Groups(1).Value), "\s+", " ").Trim()
                    ' Only a refresh tag written exactly in this attribute order with a bare
                    ' number is picked up; a real browser engine also honours other forms, such as
                    ' one with a url= part.
                    Dim seconds = Regex.Match(html, "<meta http-equiv=""refresh"" content=""(\d+)""", RegexOptions.IgnoreCase)
                    If seconds.Success Then refresh.Interval = CInt(seconds.Groups(1).Value) * 1000 : refresh.Start()
                End Using
            Catch ex As Exception
                PromptFactory.Create().Alert("Gecko", url & ": " & ex.Message)
                Return
            End Try
            Invalidate()
            RaiseEvent Navigated(Me, New GeckoNavigatedEventArgs())
            RaiseEvent DocumentCompleted(Me, New GeckoDocumentCompletedEventArgs())
        End Sub

        Private Sub refresh_Tick(sender As Object, e As EventArgs) Handles refresh.Tick
            Navigate(Url.ToString())
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            refresh.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(Color.White)
            e.Graphics.DrawString(DocumentTitle & Environment.NewLine & Convert.ToString(Url), Font, Brushes.Black, 10, 30)
        End Sub
    End Class

    Public Class PromptService
        Public Overridable Sub Alert(dialogTitle As String, text As String)
            MessageBox.Show(text, dialogTitle)
        End Sub
    End Class

    Public Class PromptFactory
        Public Shared Property PromptServiceCreator As Func(Of PromptService)

        Friend Shared Function Create() As PromptService
            Return If(PromptServiceCreator Is Nothing, New PromptService(), PromptServiceCreator.Invoke())
        End Function
    End Class
End Namespace

Namespace Gecko.Events

    Public Class GeckoNavigatedEventArgs
        Inherits EventArgs
    End Class

    Public Class GeckoDocumentCompletedEventArgs
        Inherits EventArgs
    End Class
End Namespace
