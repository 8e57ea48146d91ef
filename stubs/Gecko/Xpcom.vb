' Stand-in for the Gecko engine's download parts (LauncherDialog and the XPCOM objects that
' mainform's LauncherDialog_Download calls), only those members: the persist copies the source
' address to the target file for real.
Namespace Gecko

    Public Class LauncherDialog
        Public Shared Event Download As EventHandler(Of LauncherDialogEvent)

        Friend Shared Sub OnDownload(sender As Object, e As LauncherDialogEvent)
            RaiseEvent Download(sender, e)
        End Sub
    End Class

    Public Class LauncherDialogEvent
        Inherits EventArgs

        Public Sub New(url As String, filename As String, mime As String)
            Me.Url = url
            Me.Filename = filename
            Me.Mime = mime
        End Sub

        Public ReadOnly Property Url As String
        Public ReadOnly Property Filename As String
        Public ReadOnly Property Mime As String
    End Class

    Public Class Xpcom
        Public Shared Function CreateInstance(Of T As New)(contractID As String) As T
            Return New T()
        End Function
    End Class

    Public Class nsAString
        Implements IDisposable

        Public Sub New(value As String)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class nsILocalFile
        Public Sub InitWithPath(path As nsAString)
        End Sub
    End Class

    Public Class IOService
        Public Shared Function CreateNsIUri(url As String) As Uri
            Return New Uri(url)
        End Function
    End Class

    Public Class nsIDownloadManager
        ' The download is the file it writes; the persist that is handed it does the copying.
        Public Function AddDownload(type As Integer, source As Uri, target As Uri, name As nsAString, mime As String, startTime As Long, tempFile As Object, persist As nsIWebBrowserPersist, isPrivate As Boolean) As Object
            Return target
        End Function
    End Class

    Public Class nsIWebBrowserPersist
        Public Sub SetPersistFlagsAttribute(flags As UInteger)
        End Sub

        Public Sub SetProgressListenerAttribute(listener As Object)
        End Sub

        Public Sub SaveURI(source As Uri, cacheKey As Object, referrer As Uri, postData As Object, extraHeaders As String, target As Uri, privacyContext As Object)
            Using client As New WebClient()
                client.DownloadFile(source, target.LocalPath)
            End Using
        End Sub
    End Class
End Namespace
