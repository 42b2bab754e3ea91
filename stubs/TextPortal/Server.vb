' Stand-in for www.textportal.example, the web site that Text Portal sends through, which can't be
' had here. Text Portal reaches it through the proxy setting (http_proxy=http://127.0.0.1:8090),
' so the addresses in its code stay as they are. gateway.php takes mode, name, cell, mobile (the
' carrier's index) and message, keeps each message it gets and answers with a short page saying
' what it did; a request lacking cell or message is refused. ad.php and ad1.php serve a short ad.
' Start: dotnet run --project stubs/TextPortal [port]   (8090 unless given)
Imports System.Net
Imports System.Text

Module Server

    ReadOnly Messages As New List(Of String)

    Sub Main(ByVal args As String())
        Dim port As String = If(args.Length > 0, args(0), "8090")
        Dim listener As New HttpListener
        ' A proxy request names the site's own host, so every host is taken.
        listener.Prefixes.Add("http://+:" & port & "/")
        listener.Start()
        Console.WriteLine("textportal.example stand-in on port " & port)
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Dim query = context.Request.QueryString
            Dim page As String
            Select Case context.Request.Url.AbsolutePath
                Case "/ad.php", "/ad1.php"
                    page = "Text Portal: free text messages to any carrier."
                Case "/gateway.php"
                    If String.IsNullOrEmpty(query("cell")) Or String.IsNullOrEmpty(query("message")) Then
                        context.Response.StatusCode = 400
                        page = "Refused: cell and message are required."
                    Else
                        Messages.Add(query("message"))
                        page = "Message " & Messages.Count & " from " & query("name") & " sent to " & query("cell") &
                            " (carrier " & query("mobile") & ", mode " & query("mode") & "): " & query("message")
                    End If
                Case Else
                    context.Response.StatusCode = 404
                    page = "Not found."
            End Select
            Console.WriteLine(context.Request.Url.ToString() & " -> " & page)
            Dim body As Byte() = Encoding.UTF8.GetBytes("<html><body>" & WebUtility.HtmlEncode(page) & "</body></html>")
            context.Response.ContentType = "text/html; charset=utf-8"
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        End While
    End Sub

End Module
