' Stand-in for the game server: HttpListener on 127.0.0.1 at the port given, accounts in memory.
Module Server
    ReadOnly accounts As New Dictionary(Of String, String)

    Sub Main(ByVal args As String())
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Do
            Answer(listener.GetContext())
        Loop
    End Sub

    Function Form(ByVal title As String, ByVal ParamArray ids As String()) As String
        Return "<h1>" & title & "</h1><form method=post>" & String.Concat(ids.Select(Function(id) "<input id=" & id & " name=" & id & ">")) & "</form>"
    End Function

    Sub Answer(ByVal c As Net.HttpListenerContext)
        Dim data = ParseQueryString(New IO.StreamReader(c.Request.InputStream).ReadToEnd())
        Dim name = data("name"), user = data("user"), pass = data("password"), post = c.Request.HttpMethod = "POST"
        Dim fehler As New List(Of String), html As String
        If c.Request.Url.AbsolutePath = "/admin/" Then
            html = "Konten: " & String.Join(", ", accounts.Keys.Select(AddressOf HtmlEncode))
        ElseIf c.Request.Url.AbsolutePath = "/register" Then
            html = Form("Registrieren", "name", "password", "password_confirm")
            If post AndAlso name = "" Then fehler.Add("Bitte einen Namen angeben.")
            If post AndAlso pass <> data("password_confirm") Then fehler.Add("Die Passwörter stimmen nicht überein.")
            If post AndAlso accounts.ContainsKey(name) Then fehler.Add("Der Name ist schon vergeben.")
            If post AndAlso fehler.Count = 0 Then
                accounts(name) = pass
                html = "<h1>Das Konto " & HtmlEncode(name) & " ist angelegt.</h1>"
            End If
        Else
            html = Form("Anmelden", "user", "password")
            If post AndAlso Not accounts.ContainsKey(user) Then
                fehler.Add("Unbekannter Benutzer.")
            ElseIf post AndAlso accounts(user) <> pass Then
                fehler.Add("Falsches Passwort.")
            ElseIf post Then
                html = "<h1>Willkommen, " & HtmlEncode(user) & "!</h1>"
            End If
        End If
        If fehler.Count > 0 Then html &= "<p id=fehler name=""" & HtmlAttributeEncode(String.Join("<br />", fehler)) & """>"
        Dim bytes = Text.Encoding.UTF8.GetBytes("<meta charset=utf-8>" & html)
        c.Response.OutputStream.Write(bytes, 0, bytes.Length)
        c.Response.Close()
    End Sub
End Module
