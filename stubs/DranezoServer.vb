' Stand-in for the admin.dranezo.example server, which can't be had here.
' DranezoServer.exe PORT USER:PASSWORD [USER:PASSWORD ...] serves on http://+:PORT/:
'   /windows_app/data.php?username=U&password=P  "403" when U and P are not an account,
'                                                "1" when a chat request waits for U, else "0"
'   /chat?username=U                             a visitor's chat request for U
'   /                                            the console page
Public Module DranezoServer

    Public Sub Main(ByVal args() As String)
        Dim accounts As New Dictionary(Of String, String)
        Dim waiting As New Dictionary(Of String, Integer)
        For Each account In args.Skip(1)
            Dim parts = account.Split(New Char() {":"c}, 2)
            accounts(parts(0)) = parts(1)
            waiting(parts(0)) = 0
        Next
        Dim listener As New System.Net.HttpListener()
        listener.Prefixes.Add("http://+:" & args(0) & "/")
        listener.Start()
        Do
            Dim context = listener.GetContext()
            Dim user = If(context.Request.QueryString("username"), "")
            Dim body = ""
            Select Case context.Request.Url.AbsolutePath
                Case "/windows_app/data.php"
                    If Not accounts.ContainsKey(user) OrElse accounts(user) <> context.Request.QueryString("password") Then
                        body = "403"
                    ElseIf waiting(user) > 0 Then
                        waiting(user) -= 1
                        body = "1"
                    Else
                        body = "0"
                    End If
                Case "/chat"
                    If accounts.ContainsKey(user) Then
                        waiting(user) += 1
                        body = "Chat request sent to " & user
                    Else
                        context.Response.StatusCode = 404
                    End If
                Case "/"
                    body = "<html><head><title>DraneZo Console</title></head><body><h1>DraneZo Live Chat Console</h1>" &
                           "<p>Chat requests waiting: " & waiting.Values.Sum() & "</p></body></html>"
                Case Else
                    context.Response.StatusCode = 404
            End Select
            Dim bytes = System.Text.Encoding.UTF8.GetBytes(body)
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
