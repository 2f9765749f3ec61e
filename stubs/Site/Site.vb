' Stand-in for the live-streaming site, which can't be had here. It is an HTTP proxy on 127.0.0.1
' (start the program with http_proxy=http://127.0.0.1:PORT) that answers the site's absolute URLs
' itself, and a comment server on the next port. Users and programmes come from site.xml beside
' it; everything else (visits, comments, tokens, post keys) is kept in memory while it runs.
' Usage: mono Site.exe PORT [site.xml]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports System.Web
Imports System.Xml.Linq

Public Module Site

    Class User
        Public Session, Id, Nickname As String
        Public Premium As Integer
    End Class

    Class Chat
        Public No, Vpos, Premium As Integer
        Public [Date] As Long
        Public UserId, Mail, Text As String
        Public Anonymous As Boolean
    End Class

    Class Programme
        Public Id, Title, Owner As String
        Public Thread As Integer
        Public StartTime, EndTime As Long
        Public Visits As Integer
        Public Chats As New List(Of Chat)
        Public Listeners As New List(Of NetworkStream)
    End Class

    ReadOnly users As New List(Of User)
    ReadOnly programmes As New List(Of Programme)
    ReadOnly tickets As New Dictionary(Of String, Integer)
    ReadOnly secret As Byte() = Guid.NewGuid().ToByteArray()
    ReadOnly gate As New Object
    Dim commentPort As Integer

    Sub Main(ByVal args As String())
        Dim port As Integer = Integer.Parse(args(0))
        commentPort = port + 1
        Dim data As XDocument = XDocument.Load(If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "site.xml")))
        For Each u As XElement In data.Root.Elements("user")
            users.Add(New User With {.Session = u.@session, .Id = u.@id, .Nickname = u.@nickname, .Premium = CInt(u.@premium)})
        Next
        Dim now As Long = UnixNow()
        For Each p As XElement In data.Root.Elements("programme")
            Dim prog As New Programme With {.Id = p.@id, .Title = p.@title, .Owner = p.@owner, .Thread = CInt(p.@thread)}
            prog.StartTime = now - CLng(p.@start) * 60
            prog.EndTime = prog.StartTime + CLng(p.@minutes) * 60
            programmes.Add(prog)
            For Each c As XElement In p.Elements("comment")
                AddChat(prog, FindUser(Function(x) x.Id = c.@user), c.Value, If(c.@mail, ""), -1)
            Next
        Next
        Dim http As New TcpListener(IPAddress.Loopback, port)
        Dim comments As New TcpListener(IPAddress.Loopback, commentPort)
        http.Start()
        comments.Start()
        Console.WriteLine("site stand-in: proxy 127.0.0.1:{0}, comment server 127.0.0.1:{1}", port, commentPort)
        Dim t As New Thread(Sub()
                                Do
                                    Dim c As TcpClient = comments.AcceptTcpClient()
                                    Call New Thread(Sub() ServeComments(c)) With {.IsBackground = True}.Start()
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
        Do
            Dim c As TcpClient = http.AcceptTcpClient()
            Call New Thread(Sub() ServeHttp(c)) With {.IsBackground = True}.Start()
        Loop
    End Sub

    Function UnixNow() As Long
        Return CLng((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalSeconds)
    End Function

    Function FindUser(ByVal match As Predicate(Of User)) As User
        SyncLock gate
            Return users.Find(match)
        End SyncLock
    End Function

    Function FindProgramme(ByVal match As Predicate(Of Programme)) As Programme
        SyncLock gate
            Return programmes.Find(match)
        End SyncLock
    End Function

    Function Hash(ByVal ParamArray parts As String()) As String
        Using h As New HMACSHA1(secret)
            Return BitConverter.ToString(h.ComputeHash(Encoding.UTF8.GetBytes(String.Join("|", parts)))).Replace("-", "").ToLowerInvariant()
        End Using
    End Function

    ''' <summary>Adds a chat and sends it to every connection of the thread; premium -1 takes the user's own.</summary>
    Function AddChat(ByVal prog As Programme, ByVal user As User, ByVal text As String, ByVal mail As String, ByVal premium As Integer) As Chat
        SyncLock gate
            Dim anonymous As Boolean = (" " & mail & " ").Contains(" 184 ")
            Dim c As New Chat With {.No = prog.Chats.Count + 1, .Date = UnixNow(), .Text = text, .Mail = mail, .Anonymous = anonymous,
                                    .Premium = If(premium < 0, user.Premium, premium),
                                    .UserId = If(anonymous, AnonymousId(user.Id, prog.Thread), user.Id)}
            c.Vpos = CInt((c.Date - prog.StartTime) * 100)
            prog.Chats.Add(c)
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(ChatXml(prog, c) & vbNullChar)
            For Each s As NetworkStream In prog.Listeners.ToArray()
                Try
                    s.Write(bytes, 0, bytes.Length)
                Catch ex As Exception
                    prog.Listeners.Remove(s)
                End Try
            Next
            Return c
        End SyncLock
    End Function

    ''' <summary>A non-numeric id, the same for one user within one thread.</summary>
    Function AnonymousId(ByVal id As String, ByVal thread As Integer) As String
        Return "a" & Hash("184", id, thread.ToString()).Substring(0, 26)
    End Function

    Function ChatXml(ByVal prog As Programme, ByVal c As Chat) As String
        Dim x As New XElement("chat", New XAttribute("thread", prog.Thread), New XAttribute("no", c.No), New XAttribute("vpos", c.Vpos), New XAttribute("date", c.Date))
        If c.Mail <> "" Then x.Add(New XAttribute("mail", c.Mail))
        x.Add(New XAttribute("user_id", c.UserId))
        If c.Premium <> 0 Then x.Add(New XAttribute("premium", c.Premium))
        If c.Anonymous Then x.Add(New XAttribute("anonymity", 1))
        x.Value = c.Text
        Return x.ToString(SaveOptions.DisableFormatting)
    End Function

    '----------------------------------------------------------------- comment server
    Sub ServeComments(ByVal client As TcpClient)
        Dim s As NetworkStream = client.GetStream()
        Dim pending As New List(Of Byte)
        Dim buf(4095) As Byte
        Try
            Do
                Dim n As Integer = s.Read(buf, 0, buf.Length)
                If n = 0 Then Exit Do
                For i As Integer = 0 To n - 1
                    If buf(i) <> 0 Then
                        pending.Add(buf(i))
                    ElseIf pending.Count > 0 Then
                        Dim msg As String = Encoding.UTF8.GetString(pending.ToArray()).Trim()
                        pending.Clear()
                        Dim reply As String = CommentMessage(XElement.Parse(msg), s)
                        If reply <> "" Then
                            Dim bytes As Byte() = Encoding.UTF8.GetBytes(reply)
                            SyncLock gate
                                s.Write(bytes, 0, bytes.Length)
                            End SyncLock
                        End If
                    End If
                Next
            Loop
        Catch ex As Exception
        End Try
        SyncLock gate
            For Each p As Programme In programmes
                p.Listeners.Remove(s)
            Next
        End SyncLock
        client.Close()
    End Sub

    Function CommentMessage(ByVal x As XElement, ByVal s As NetworkStream) As String
        Dim prog As Programme = FindProgramme(Function(p) p.Thread.ToString() = x.@thread)
        If x.Name = "thread" Then
            If prog Is Nothing Then Return String.Format("<thread resultcode=""1"" thread=""{0}""/>", x.@thread) & vbNullChar
            SyncLock gate
                Dim ticket As String = Hash("ticket", prog.Thread.ToString(), Guid.NewGuid().ToString()).Substring(0, 10)
                tickets(ticket) = prog.Thread
                Dim sb As New StringBuilder
                sb.AppendFormat("<thread resultcode=""0"" thread=""{0}"" last_res=""{1}"" ticket=""{2}"" server_time=""{3}""/>", prog.Thread, prog.Chats.Count, ticket, UnixNow()).Append(vbNullChar)
                Dim from As Integer = Math.Min(Math.Abs(CInt(If(x.@res_from, "0"))), prog.Chats.Count)
                For Each c As Chat In prog.Chats.GetRange(prog.Chats.Count - from, from)
                    sb.Append(ChatXml(prog, c)).Append(vbNullChar)
                Next
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(sb.ToString())
                s.Write(bytes, 0, bytes.Length)
                prog.Listeners.Add(s)
            End SyncLock
            Return ""
        ElseIf x.Name = "chat" Then
            Dim status As Integer = 0
            Dim no As Integer = 0
            Dim user As User = FindUser(Function(u) u.Id = x.@user_id)
            SyncLock gate
                If prog Is Nothing OrElse user Is Nothing Then
                    status = 1
                ElseIf Not tickets.ContainsKey(If(x.@ticket, "")) OrElse tickets(x.@ticket) <> prog.Thread Then
                    status = 2
                ElseIf x.@postkey <> PostKey(prog.Thread, (prog.Chats.Count + 1) \ 100, user.Id) Then
                    status = 4
                Else
                    no = AddChat(prog, user, x.Value, If(x.@mail, ""), -1).No
                End If
            End SyncLock
            Return String.Format("<chat_result thread=""{0}"" status=""{1}""{2}/>", x.@thread, status, If(no > 0, " no=""" & no & """", "")) & vbNullChar
        End If
        Return ""
    End Function

    Function PostKey(ByVal thread As Integer, ByVal block As Integer, ByVal userId As String) As String
        Return Hash("postkey", thread.ToString(), block.ToString(), userId).Substring(0, 20)
    End Function

    Function PublishToken(ByVal prog As Programme) As String
        Return Hash("token", prog.Id, prog.Owner)
    End Function

    '----------------------------------------------------------------- HTTP proxy
    Sub ServeHttp(ByVal client As TcpClient)
        Try
            Dim s As NetworkStream = client.GetStream()
            Dim head As New List(Of Byte)
            Do Until head.Count >= 4 AndAlso head(head.Count - 4) = 13 AndAlso head(head.Count - 3) = 10 AndAlso head(head.Count - 2) = 13 AndAlso head(head.Count - 1) = 10
                Dim b As Integer = s.ReadByte()
                If b < 0 Then Exit Sub
                head.Add(CByte(b))
            Loop
            Dim lines As String() = Encoding.ASCII.GetString(head.ToArray()).Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim request As String() = lines(0).Split(" "c)
            Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each l As String In lines.Skip(1)
                Dim i As Integer = l.IndexOf(":"c)
                If i > 0 Then headers(l.Substring(0, i).Trim()) = l.Substring(i + 1).Trim()
            Next
            Dim body As Byte() = New Byte(If(headers.ContainsKey("Content-Length"), CInt(headers("Content-Length")), 0) - 1) {}
            Dim read As Integer = 0
            Do While read < body.Length
                Dim n As Integer = s.Read(body, read, body.Length - read)
                If n = 0 Then Exit Do
                read += n
            Loop
            Dim url As New Uri(request(1))
            Dim session As String = ""
            If headers.ContainsKey("Cookie") Then
                For Each part As String In headers("Cookie").Split(";"c)
                    Dim kv As String() = part.Trim().Split(New Char() {"="c}, 2)
                    If kv.Length = 2 AndAlso kv(0) = "user_session" Then session = kv(1)
                Next
            End If
            Dim form As Specialized.NameValueCollection = HttpUtility.ParseQueryString(If(request(0) = "POST", Encoding.UTF8.GetString(body), url.Query))
            Dim user As User = FindUser(Function(u) u.Session = session)
            Dim status As String = "200 OK"
            Dim type As String = "text/xml; charset=utf-8"
            Dim content As Byte() = Answer(url, form, user, status, type)
            Dim header As String = String.Format("HTTP/1.1 {0}{3}Content-Type: {1}{3}Content-Length: {2}{3}Connection: close{3}{3}", status, type, content.Length, vbCrLf)
            s.Write(Encoding.ASCII.GetBytes(header), 0, Encoding.ASCII.GetByteCount(header))
            s.Write(content, 0, content.Length)
            s.Flush()
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        Finally
            client.Close()
        End Try
    End Sub

    Function Answer(ByVal url As Uri, ByVal form As Specialized.NameValueCollection, ByVal user As User, ByRef status As String, ByRef type As String) As Byte()
        Dim path As String = url.AbsolutePath
        Dim text As String
        If url.Host = "live.nicovideo.jp" AndAlso path = "/api/getplayerstatus" Then
            text = PlayerStatus(form("v"), user)
        ElseIf url.Host = "live.nicovideo.jp" AndAlso path = "/api/getpostkey" Then
            text = If(user Is Nothing, "postkey=", "postkey=" & PostKey(CInt(form("thread")), CInt(form("block_no")), user.Id))
        ElseIf url.Host = "live.nicovideo.jp" AndAlso path = "/api/getpublishstatus" Then
            Dim prog As Programme = FindProgramme(Function(p) p.Id = form("v"))
            If prog Is Nothing OrElse user Is Nothing OrElse prog.Owner <> user.Id Then
                text = "<?xml version=""1.0"" encoding=""utf-8""?><getpublishstatus status=""fail""><error><code>notowner</code></error></getpublishstatus>"
            Else
                text = String.Format("<?xml version=""1.0"" encoding=""utf-8""?><getpublishstatus status=""ok""><stream><id>{0}</id><token>{1}</token></stream></getpublishstatus>", prog.Id, PublishToken(prog))
            End If
        ElseIf url.Host = "watch.live.nicovideo.jp" AndAlso path.StartsWith("/api/broadcast/") Then
            Dim prog As Programme = FindProgramme(Function(p) p.Id = path.Substring("/api/broadcast/".Length))
            If prog Is Nothing OrElse form("token") <> PublishToken(prog) OrElse String.IsNullOrEmpty(form("body")) Then
                text = "status=error"
            Else
                AddChat(prog, FindUser(Function(u) u.Id = prog.Owner), form("body"), "", 3)
                text = "status=ok"
            End If
        ElseIf url.Host = "live.nicovideo.jp" AndAlso path = "/editstream" Then
            If user Is Nothing OrElse String.IsNullOrEmpty(form("title")) Then
                text = "<?xml version=""1.0"" encoding=""utf-8""?><editstream status=""fail""><error><code>" & If(user Is Nothing, "notlogin", "notitle") & "</code></error></editstream>"
            Else
                SyncLock gate
                    Dim prog As New Programme With {.Id = "lv" & (1000 + programmes.Count), .Title = form("title"), .Owner = user.Id,
                                                    .Thread = 5001 + programmes.Count, .StartTime = UnixNow(), .EndTime = UnixNow() + 30 * 60}
                    programmes.Add(prog)
                    text = String.Format("<?xml version=""1.0"" encoding=""utf-8""?><editstream status=""ok""><id>{0}</id><category>{1}</category></editstream>", prog.Id, SecurityElementEscape(form("category")))
                End SyncLock
            End If
        ElseIf url.Host = "www.nicovideo.jp" AndAlso path.StartsWith("/user/") Then
            Dim u As User = FindUser(Function(x) x.Id = path.Substring(6))
            type = "text/html; charset=utf-8"
            If u Is Nothing Then
                status = "404 Not Found"
                text = "<html><body>not found</body></html>"
            Else
                text = String.Format("<html><body><div class=""accountFace""><img src=""http://live.nicovideo.jp/stub/image/{0}.png"" alt=""""></div><h2><strong>{1}</strong></h2></body></html>", u.Id, SecurityElementEscape(u.Nickname))
            End If
        ElseIf path.StartsWith("/stub/image/") Then
            type = "image/png"
            Return Picture(path.Substring(12))
        Else
            status = "404 Not Found"
            text = "not found"
        End If
        Return Encoding.UTF8.GetBytes(text)
    End Function

    Function SecurityElementEscape(ByVal s As String) As String
        Return System.Security.SecurityElement.Escape(If(s, ""))
    End Function

    Function PlayerStatus(ByVal lv As String, ByVal user As User) As String
        Dim prog As Programme = FindProgramme(Function(p) p.Id = lv)
        ' A programme whose EndTime has passed still gets status ok here, so the only error codes
        ' are notlogin and closed. The site instead reports an ended programme as closed.
        If user Is Nothing OrElse prog Is Nothing Then
            Return "<?xml version=""1.0"" encoding=""utf-8""?><getplayerstatus status=""fail""><error><code>" & If(user Is Nothing, "notlogin", "closed") & "</code></error></getplayerstatus>"
        End If
        Dim owner As User = FindUser(Function(u) u.Id = prog.Owner)
        SyncLock gate
            prog.Visits += 1
            Dim x As New XElement("getplayerstatus", New XAttribute("status", "ok"), New XAttribute("time", UnixNow()),
                New XElement("stream",
                    New XElement("id", prog.Id), New XElement("title", prog.Title),
                    New XElement("owner_id", prog.Owner), New XElement("owner_name", If(owner Is Nothing, "", owner.Nickname)),
                    New XElement("is_owner", If(prog.Owner = user.Id, 1, 0)),
                    New XElement("picture_url", "http://live.nicovideo.jp/stub/image/" & prog.Id & ".png"),
                    New XElement("watch_count", prog.Visits), New XElement("comment_count", prog.Chats.Count),
                    New XElement("base_time", prog.StartTime), New XElement("start_time", prog.StartTime), New XElement("end_time", prog.EndTime)),
                New XElement("user", New XElement("user_id", user.Id), New XElement("nickname", user.Nickname), New XElement("is_premium", If(user.Premium = 1, 1, 0))),
                New XElement("ms", New XElement("addr", "127.0.0.1"), New XElement("port", commentPort), New XElement("thread", prog.Thread)))
            Return "<?xml version=""1.0"" encoding=""utf-8""?>" & x.ToString(SaveOptions.DisableFormatting)
        End SyncLock
    End Function

    ''' <summary>A small PNG in a colour made from the name.</summary>
    Function Picture(ByVal name As String) As Byte()
        ' Every image address gets a 32×32 PNG in one colour, made from the name's hash code. The
        ' site instead serves the programme's or user's own picture.
        Dim h As Integer = name.GetHashCode()
        Using bmp As New Bitmap(32, 32), ms As New MemoryStream
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.FromArgb(255, (h >> 16) And 255, (h >> 8) And 255, h And 255))
            End Using
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function
End Module
