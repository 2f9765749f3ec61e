Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as its own start does (My.MyApplication on a thread of its own) and gives
''' the tests its main window, the site's stand-in and the cookie file of the browser they choose.
''' </summary>
Public Module AppHost
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public Const Port As Integer = 18790
    Private site As Process
    Private thread As Thread
    Private ReadOnly runs As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly idle As New ManualResetEvent(False)
    Private ReadOnly ended As New ManualResetEvent(False)
    Private waker As Control

    ''' <summary>Runs the stand-in for the site once for the whole test run.</summary>
    Public Sub StartSite()
        If site IsNot Nothing Then Exit Sub
        site = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" {1}", Path.Combine(Folder, "Site.exe"), Port)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        site.StandardOutput.ReadLine()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & Port)
        Dim p As Process = site
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not p.HasExited Then p.Kill()
    End Sub

    ''' <summary>Takes the site down, closing its connections; StartSite brings it back.</summary>
    Public Sub StopSite()
        site.Kill()
        site.WaitForExit()
        site = Nothing
    End Sub

    ''' <summary>Writes the chosen browser's cookie file with the session of a user of site.xml.</summary>
    Public Sub Cookie(ByVal browser As String, ByVal session As String)
        Dim dir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".cookiegetter")
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, browser & ".txt")
        If session Is Nothing Then
            IO.File.Delete(file)
        Else
            IO.File.WriteAllText(file, ".nicovideo.jp" & vbTab & "TRUE" & vbTab & "/" & vbTab & "FALSE" & vbTab & "0" & vbTab & "user_session" & vbTab & session & vbLf)
        End If
    End Sub

    ''' <summary>Starts the program and returns its main window once it is shown.</summary>
    Public Function Start(Optional ByVal keepFiles As Boolean = False, Optional ByVal keepSettings As Boolean = False) As Form1
        If Not keepFiles Then
            For Each name As String In {"kote.xml", "kote_color.xml", "nglist.txt", "repcome.xml"}
                File.Delete(Path.Combine(Folder, name))
            Next
        End If
        ' Every start runs on the same thread: Mono's Windows Forms keeps some state per first UI thread.
        If thread Is Nothing Then
            thread = New Thread(Sub()
                                    ' A control of this thread that outlives each run reaches its message loop.
                                    waker = New Control()
                                    Dim handle As IntPtr = waker.Handle
                                    AddHandler Application.Idle, Sub()
                                                                     If OpenForms().OfType(Of Form1)().Any(Function(x) x.Visible) Then idle.Set()
                                                                 End Sub
                                    For Each run As Action In runs.GetConsumingEnumerable()
                                        run()
                                        ended.Set()
                                    Next
                                End Sub)
            thread.SetApartmentState(ApartmentState.STA)
            thread.IsBackground = True
            thread.Start()
        End If
        idle.Reset()
        ended.Reset()
        runs.Add(Sub()
                     ' A new process would start without the dialogs' default instances of a previous run.
                     Global.My.MyProject.Forms.jidouautou = Nothing
                     Global.My.MyProject.Forms.bouyomichan = Nothing
                     ' Reload reads the settings saved on the last close, as a new process would.
                     If keepSettings Then Global.My.MySettings.Default.Reload() Else Global.My.MySettings.Default.Reset()
                     Global.My.MyApplication.Main(New String() {})
                 End Sub)
        idle.WaitOne(15000)
        Return OpenForms().OfType(Of Form1)().First()
    End Function

    ''' <summary>Closes the main window as the user does and waits for the program to end.</summary>
    Public Sub [Stop](ByVal f As Form1)
        For Each d As Form In OpenForms().Where(Function(x) x IsNot f)
            UI(d, Sub() d.Close())
        Next
        ' A connected window is stopped first, as a user does; the reader notices the stop with the
        ' next comment, so one is posted.
        If UI(f, Function() f.BackgroundWorker2.IsBusy) Then
            UI(f, Sub() f.ToolStripButton2.PerformClick())
            Post("viewer-session", UI(f, Function() f.lv_TextBox.Text), "おつ")
            WaitFor(Function() Not UI(f, Function() f.BackgroundWorker2.IsBusy), 5)
        End If
        UI(f, Sub() f.Close())
        ' Mono's message loop can lose its quit message when the main window is destroyed; then the
        ' host lets go of the window and asks the loop to end again.
        For i As Integer = 1 To 20
            If ended.WaitOne(500) Then Exit For
            waker.BeginInvoke(New Action(Sub()
                                             Global.My.MyProject.Application.ApplicationContext.MainForm = Nothing
                                             Application.ExitThread()
                                         End Sub))
        Next
    End Sub

    ''' <summary>The open windows; a message box of a reader's thread can change the list while it is read.</summary>
    Public Function OpenForms() As Form()
        Do
            Try
                Return Application.OpenForms.Cast(Of Form)().ToArray()
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Function

    Public Sub UI(ByVal c As Control, ByVal action As Action)
        c.Invoke(action)
    End Sub

    Public Function UI(Of T)(ByVal c As Control, ByVal f As Func(Of T)) As T
        Return CType(c.Invoke(f), T)
    End Function

    ''' <summary>The main grid's rows, the first five cells of each joined by "|".</summary>
    Public Function GridRows(ByVal f As Form1) As String()
        Return UI(f, Function() f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Take(5).Select(Function(c) Convert.ToString(c.Value)))).ToArray())
    End Function

    ''' <summary>Hands one chat to the window as its comment reader does.</summary>
    Public Sub Receive(ByVal f As Form1, ByVal no As Integer, ByVal user As String, ByVal text As String, Optional ByVal premium As String = Nothing, Optional ByVal mail As String = Nothing)
        Dim x As New XElement("chat", New XAttribute("thread", 1), New XAttribute("no", no), New XAttribute("vpos", 0), New XAttribute("date", 1700000000),
                              New XAttribute("user_id", user), text)
        If premium IsNot Nothing Then x.Add(New XAttribute("premium", premium))
        If mail IsNot Nothing Then x.Add(New XAttribute("mail", mail), New XAttribute("anonymity", 1))
        GetType(Form1).GetMethod("OnReceiveChat", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {x.ToString()})
    End Sub

    ''' <summary>Connects the window to a programme with the browser whose cookie file was written.</summary>
    Public Sub Connect(ByVal f As Form1, ByVal lv As String)
        UI(f, Sub()
                  f.browser_ComboBox.SelectedIndex = 1
                  f.lv_TextBox.Text = lv
                  f.ToolStripButton1.PerformClick()
              End Sub)
    End Sub

    ''' <summary>Clicks a menu item or button that opens a modal dialog and returns the dialog once shown.</summary>
    Public Function OpenDialog(Of T As Form)(ByVal f As Form1, ByVal click As Action) As T
        f.BeginInvoke(click)
        Dim d As T = Nothing
        WaitFor(Function()
                    d = OpenForms().OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                    Return d IsNot Nothing
                End Function)
        UI(f, Sub() Application.DoEvents())
        Return d
    End Function

    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 15)
        Dim limit As DateTime = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > limit Then Throw New TimeoutException("条件が満たされませんでした。")
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>Waits for a message box with the text and closes it; returns its text.</summary>
    Public Function CloseMessage(Optional ByVal seconds As Integer = 15) As String
        Dim box As Form = Nothing
        WaitFor(Function()
                    box = OpenForms().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm" AndAlso x.Visible)
                    Return box IsNot Nothing
                End Function, seconds)
        Dim text As String = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
        box.Invoke(Sub() box.Close())
        Return text
    End Function
End Module

''' <summary>Another viewer of the site: posts through the stand-in as a second program would.</summary>
Public Module OtherClient
    Private Function Fetch(ByVal url As String, ByVal session As String) As String
        Using wc As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
            wc.Headers.Add("Cookie", "user_session=" & session)
            Return wc.DownloadString(url)
        End Using
    End Function

    ''' <summary>Posts an ordinary comment (mail 184 for an anonymous one) and returns its number.</summary>
    Public Function Post(ByVal session As String, ByVal lv As String, ByVal text As String, Optional ByVal mail As String = "") As Integer
        Dim ps As XElement = XElement.Parse(Fetch("http://live.nicovideo.jp/api/getplayerstatus?v=" & lv, session))
        Dim thread As String = ps.Element("ms").Element("thread").Value
        Using tc As New Net.Sockets.TcpClient("127.0.0.1", CInt(ps.Element("ms").Element("port").Value)), ns = tc.GetStream()
            Dim send = Sub(s As String)
                           Dim b = System.Text.Encoding.UTF8.GetBytes(s & vbNullChar)
                           ns.Write(b, 0, b.Length)
                       End Sub
            Dim read = Function(head As String) As XElement
                           Dim buf As New List(Of Byte)
                           Do
                               Dim b As Integer = ns.ReadByte()
                               If b > 0 Then buf.Add(CByte(b)) : Continue Do
                               Dim msg As String = System.Text.Encoding.UTF8.GetString(buf.ToArray())
                               buf.Clear()
                               If msg.StartsWith(head) Then Return XElement.Parse(msg)
                           Loop
                       End Function
            send("<thread thread=""" & thread & """ version=""20061206"" res_from=""0"" />")
            Dim th As XElement = read("<thread ")
            Dim key As String = Fetch("http://live.nicovideo.jp/api/getpostkey?thread=" & thread & "&block_no=" & ((CInt(th.@last_res) + 1) \ 100), session).Split("="c)(1)
            Dim chat As New XElement("chat", New XAttribute("thread", thread), New XAttribute("ticket", th.@ticket), New XAttribute("vpos", 0), New XAttribute("postkey", key), New XAttribute("mail", mail), New XAttribute("user_id", ps.Element("user").Element("user_id").Value), text)
            send(chat.ToString())
            Return CInt(read("<chat_result").@no)
        End Using
    End Function

    ''' <summary>Posts as the programme's owner through the broadcast address.</summary>
    Public Sub Broadcast(ByVal lv As String, ByVal body As String)
        Dim token As String = XElement.Parse(Fetch("http://live.nicovideo.jp/api/getpublishstatus?v=" & lv, "owner-session")).Descendants("token").First().Value
        Fetch("http://watch.live.nicovideo.jp/api/broadcast/" & lv & "?body=" & Uri.EscapeDataString(body) & "&token=" & token, "owner-session")
    End Sub
End Module

''' <summary>Stands in for the desktop's URL opener (xdg-open), recording what the program opens.</summary>
Public Module Opener
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "opener" & Process.GetCurrentProcess().Id)
    Public ReadOnly Log As String = Path.Combine(dir, "opened")

    Public Sub Install()
        If Directory.Exists(dir) Then Exit Sub
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Log & """" & vbLf)
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Process.Start(New ProcessStartInfo("chmod", "+x """ & Path.Combine(dir, "xdg-open") & """") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Public Function Opened() As String
        WaitFor(Function() File.Exists(Log))
        Threading.Thread.Sleep(200)
        Dim text As String = File.ReadAllText(Log).Trim()
        File.Delete(Log)
        Return text
    End Function
End Module
