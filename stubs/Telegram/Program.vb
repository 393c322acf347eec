' Stand-in for the Telegram Bot API (api.telegram.org), the two methods Telegrams.vb calls, for any bot token:
'   GET /bot<token>/sendMessage?chat_id=&text=...  keeps the message, answers {"ok":true,"result":{message}}
'   GET /bot<token>/getUpdates[?offset=N]         hands out the waiting updates (those below offset are confirmed
'                                                  and dropped), {"ok":true,"result":[...]}
' Test/run side: POST /updates?chat_id=&text=&name=  queues a user's message as an update; GET /sent lists
' the kept messages (JSON array of {chat_id,text}).
Module Program
    ReadOnly Updates As New List(Of JsonObject), Sent As New JsonArray()
    Dim NextUpdate As Integer = 1, NextMessage As Integer = 1

    Sub Main(args As String())
        Dim port = If(args.Length > 1 AndAlso args(0) = "--port", args(1), "8082")
        Dim l As New HttpListener()
        l.Prefixes.Add("http://127.0.0.1:" & port & "/")
        l.Start()
        Console.WriteLine("Telegram Bot API stand-in on 127.0.0.1:" & port)
        Do
            Dim c = l.GetContext()
            Try
                Dim q = c.Request.QueryString, path = c.Request.Url.AbsolutePath, answer As String
                SyncLock Updates
                    If path = "/updates" Then
                        Dim uid = Long.Parse(q("chat_id"))
                        Dim u As New JsonObject From {{"update_id", NextUpdate}, {"message", New JsonObject From {{"message_id", NextMessage},
                            {"from", New JsonObject From {{"id", uid}, {"is_bot", False}, {"first_name", If(q("name"), "User")}}},
                            {"chat", New JsonObject From {{"id", uid}, {"type", "private"}}}, {"date", DateTimeOffset.Now.ToUnixTimeSeconds()}, {"text", q("text")}}}}
                        NextUpdate += 1 : NextMessage += 1
                        Updates.Add(u) : answer = u.ToJsonString()
                    ElseIf path = "/sent" Then
                        answer = Sent.ToJsonString()
                    ElseIf path.StartsWith("/bot") AndAlso path.EndsWith("/getUpdates") AndAlso path.Length > "/bot/getUpdates".Length Then
                        Dim offset = If(q("offset") Is Nothing, 0, CInt(q("offset")))
                        Updates.RemoveAll(Function(u) CInt(u("update_id")) < offset)
                        answer = "{""ok"":true,""result"":[" & String.Join(",", Updates.Select(Function(u) u.ToJsonString())) & "]}"
                    ElseIf path.StartsWith("/bot") AndAlso path.EndsWith("/sendMessage") AndAlso path.Length > "/bot/sendMessage".Length Then
                        Sent.Add(New JsonObject From {{"chat_id", q("chat_id")}, {"text", q("text")}})
                        Dim m As New JsonObject From {{"message_id", NextMessage}, {"chat", New JsonObject From {{"id", q("chat_id")}}}, {"text", q("text")}}
                        NextMessage += 1
                        answer = New JsonObject From {{"ok", True}, {"result", m}}.ToJsonString()
                    Else
                        c.Response.StatusCode = 404
                        answer = "{""ok"":false,""error_code"":404,""description"":""Not Found""}"
                    End If
                End SyncLock
                Dim b = Encoding.UTF8.GetBytes(answer)
                c.Response.ContentType = "application/json"
                c.Response.OutputStream.Write(b, 0, b.Length)
                c.Response.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Try : c.Response.StatusCode = 500 : c.Response.Close() : Catch : c.Response.Abort() : End Try
            End Try
        Loop
    End Sub
End Module
