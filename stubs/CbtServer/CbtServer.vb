' Stand-in for the school's CBT web server, which can't be had here. It keeps one seat (one
' logged-in page) on 127.0.0.1 and answers the addresses the program asks for. The browser
' stand-in shows no forms, so /seat?title=T does what logging in or moving on in a page would do,
' and /seat?file=NAME makes the seat's page the file NAME (from the folder the server was started
' in), sent as an attachment. The seat's page loads itself again every 3 seconds; while its title
' is "Halaman Logout" it sends the browser to /logoutqwerty2ol6. Usage: CbtServer.exe PORT
Module CbtServer

    Private title As String = "Halaman Login System UKS"
    Private fileName As String = ""

    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("CBT stand-in server on http://127.0.0.1:" & args(0) & "/")
        Do
            Dim context = listener.GetContext()
            Dim request = context.Request, response = context.Response
            Console.WriteLine(request.HttpMethod & " " & request.RawUrl)
            Dim page As String
            Try
                Select Case request.Url.AbsolutePath
                    Case "/welcomescreenqwerty2ol6"
                        If fileName <> "" Then
                            response.AddHeader("Content-Disposition", "attachment; filename=""" & IO.Path.GetFileName(fileName) & """")
                            response.ContentType = "application/octet-stream"
                            Dim data = IO.File.ReadAllBytes(fileName)
                            response.OutputStream.Write(data, 0, data.Length)
                            response.Close()
                            Continue Do
                        End If
                        If title = "Halaman Logout" Then
                            response.Redirect("/logoutqwerty2ol6")
                            response.Close()
                            Continue Do
                        End If
                        Send(response, title, "<meta http-equiv=""refresh"" content=""3"">")
                        Continue Do
                    Case "/seat"
                        If request.QueryString("title") IsNot Nothing Then title = request.QueryString("title") : fileName = ""
                        If request.QueryString("file") IsNot Nothing Then fileName = request.QueryString("file")
                        page = "seat: " & If(fileName = "", title, fileName)
                    Case "/logoutqwerty2ol6"
                        title = "Halaman Login System UKS" : fileName = ""
                        page = "Halaman Logout"
                    Case "/serveroff"
                        Send(response, "Server off")
                        listener.Stop()
                        Return
                    Case Else
                        response.StatusCode = 404
                        page = "404 Not Found"
                End Select
            Catch ex As Exception
                response.StatusCode = 500
                page = "500 " & ex.Message
            End Try
            Send(response, page)
        Loop
    End Sub

    Private Sub Send(response As HttpListenerResponse, title As String, Optional head As String = "")
        Dim html = "<html><head>" & head & "<title>" & WebUtility.HtmlEncode(title) & "</title></head><body>" & WebUtility.HtmlEncode(title) & "</body></html>"
        Dim data = Text.Encoding.UTF8.GetBytes(html)
        response.ContentType = "text/html; charset=utf-8"
        response.OutputStream.Write(data, 0, data.Length)
        response.Close()
    End Sub
End Module
