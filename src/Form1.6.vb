Imports Hal.CookieGetterSharp

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim dt_end As DateTime
    Dim hotaru_kaishi As Integer = 0

    ''' <summary>
    ''' Reads the site's cookies from the browser chosen in the combo into m_cc, once per
    ''' connection; the stop button sets Get_cookie back to 0.
    ''' </summary>
    Private Sub cookie_shutoku()
        If Get_cookie = 0 Then
            Dim getter As ICookieGetter = CookieGetter.CreateInstance(browser_ComboBox.SelectedIndex)
            If getter.Status.IsAvailable = False Then
                MessageBox.Show("ブラウザが確認できませんでした。")
                Exit Sub
            End If
            m_cc.Add(getter.GetCookieCollection(New Uri("http://live.nicovideo.jp/")))
            Get_cookie = 1
        End If
    End Sub

    ''' <summary>The site's answer at the address, read with the cookies in m_cc.</summary>
    Private Function saito(ByVal url As String) As String
        Dim req As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        req.CookieContainer = m_cc
        Using res As WebResponse = req.GetResponse(), sr As New StreamReader(res.GetResponseStream(), Encoding.UTF8)
            Return sr.ReadToEnd().Replace(ChrW(65279), "")
        End Using
    End Function

    ''' <summary>
    ''' The programme's player status. A failed status has no stream element, so the callers'
    ''' lookups throw.
    ''' </summary>
    Private Function playerstatus() As XElement
        Return XElement.Parse(saito("http://live.nicovideo.jp/api/getplayerstatus?v=" & lv_TextBox.Text))
    End Function

    Private Shared Function unixtime(ByVal value As String) As DateTime
        Return DateTimeOffset.FromUnixTimeSeconds(CLng(value)).LocalDateTime
    End Function

    ''' <summary>
    ''' Shows the programme's title, broadcaster, picture and start time, and enables the
    ''' broadcaster box only for the programme's owner.
    ''' </summary>
    Private Sub housou_jyouhou()
        Dim st As XElement = playerstatus().Element("stream")
        title1 = st.Element("title").Value
        title_LinkLabel.Text = title1
        housou_title = title1
        housou_url = "http://live.nicovideo.jp/watch/" & lv_TextBox.Text
        nushi = st.Element("owner_name").Value
        housousya_LinkLabel.Text = nushi
        syashin_PictureBox.Image = GetWebImage(st.Element("picture_url").Value)
        dt = unixtime(st.Element("start_time").Value)
        dt_end = unixtime(st.Element("end_time").Value)
        unei_CheckBox.Enabled = (st.Element("is_owner").Value = "1")
        hotaru_kaishi = 0
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Reads one chat element into the given fields. The premium code becomes the label that
    ''' kome_hyouji compares: 3 放送主 (BSP for a /press show command), 2 運営, 1 プレミアム.
    ''' </summary>
    Private Shared Sub chat_bunkai(ByVal msg As String, ByRef no As String, ByRef vpos As String, ByRef hiduke As String, ByRef mail As String, ByRef user As String, ByRef premium As String, ByRef anonymity As String, ByRef text As String, ByRef jikan As String)
        Dim x As XElement = XElement.Parse(msg)
        no = x.@no
        vpos = x.@vpos
        hiduke = x.@date
        mail = x.@mail
        user = x.@user_id
        anonymity = x.@anonymity
        text = x.Value
        Select Case x.@premium
            Case "3"
                premium = If(text.StartsWith("/press show "), "BSP", "放送主")
            Case "2"
                premium = "運営"
            Case "1"
                premium = "プレミアム"
            Case Else
                premium = ""
        End Select
        jikan = unixtime(hiduke).ToString("HH:mm:ss")
    End Sub

    Private Sub OnReceiveChat(ByVal msg As String)
        chat_bunkai(msg, commentNo, commentVpos, commentDate, commentMaill, commentUserID, commentPremium, commentAnonymity, commentText, stime2)
        If IsDigit(commentUserID) Then
            userid()
        End If
        Me.Invoke(New SetDelegate(AddressOf kome_hyouji))
    End Sub

    Private Sub OnReceiveChat2(ByVal msg As String)
        chat_bunkai(msg, commentNo2, commentVpos2, commentDate2, commentMaill2, commentUserID2, commentPremium2, commentAnonymity2, commentText2, stime3)
        Me.Invoke(New SetDelegate(AddressOf kako_hyouji))
    End Sub

    ''' <summary>The image at the address, or Nothing when it can't be read.</summary>
    Private Function GetWebImage(ByVal url As String) As Image
        Try
            Using wc As New WebClient, ms As New MemoryStream(wc.DownloadData(url))
                Return New Bitmap(Image.FromStream(ms))
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>Opens the user page of the clicked name; a コテハン is mapped back to its name and a nickname to its id.</summary>
    Private Sub user_page()
        Dim id As String = linkc
        For Each de As DictionaryEntry In ht3
            If de.Value = linkc Then id = de.Key
        Next
        If dict2.ContainsKey(id) Then
            id = dict2(id)
        End If
        If IsDigit(id) Then
            burauza("http://www.nicovideo.jp/user/" & id)
        End If
    End Sub

    ''' <summary>Opens the address in the browser.</summary>
    Friend Shared Sub burauza(ByVal url As String)
        Try
            Process.Start(url)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono on Linux can't open an address itself; the desktop's opener does.
            Process.Start("xdg-open", url)
        End Try
    End Sub

    Private Shared Function csv_koumoku(ByVal value As Object) As String
        Dim s As String = If(TypeOf value Is Image, "", Convert.ToString(value))
        If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            s = """" & s.Replace("""", """""") & """"
        End If
        Return s
    End Function

    Private Sub SaveToCsv(ByVal dgv As DataGridView)
        If sfdCsvFile.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        Using sw As New StreamWriter(sfdCsvFile.FileName, False, Encoding.Default)
            sw.WriteLine(String.Join(",", dgv.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) csv_koumoku(c.HeaderText))))
            For Each row As DataGridViewRow In dgv.Rows
                sw.WriteLine(String.Join(",", row.Cells.Cast(Of DataGridViewCell)().Select(Function(c) csv_koumoku(c.Value))))
            Next
        End Using
    End Sub

    Private Sub kakikomi_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kakikomi_Button.Click
        Try
            BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Posts the comment box's text, or a fixed phrase's for come_select 1 to 3: as the
    ''' broadcaster or BSP through uneikome, otherwise through the comment server.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim sentaku As Integer = come_select
        Dim text As String
        Select Case sentaku
            Case 1
                text = TextBox_1.Text
            Case 2
                text = TextBox_2.Text
            Case 3
                text = TextBox_3.Text
            Case Else
                text = coment_TextBox.Text
        End Select
        come_select = 0
        Try
            If unei_CheckBox.Checked Then
                comtext = text
                jikakunin = 0
                uneikome()
            ElseIf bsp_CheckBox.Checked Then
                comtext = "/press show white " & text
                jikakunin = 0
                uneikome()
            Else
                Dim status As String = tsuujou_kome(text)
                If status <> "0" Then
                    MsgBox("コメントを送信できませんでした。(" & status & ")")
                    Exit Sub
                End If
            End If
            If sentaku = 0 Then
                Me.Invoke(Sub() coment_TextBox.Text = "")
            End If
        Catch ex As Exception
            MsgBox("コメント送信中に何らかのエラーが発生しました。")
        End Try
    End Sub

    ''' <summary>Sends an ordinary comment through the comment server and returns chat_result's status.</summary>
    Private Function tsuujou_kome(ByVal text As String) As String
        Dim ps As XElement = playerstatus()
        Dim ms As XElement = ps.Element("ms")
        m_ComSrvThread = ms.Element("addr").Value
        Dim thread As String = ms.Element("thread").Value
        Dim user As String = ps.Element("user").Element("user_id").Value
        Dim premium As String = ps.Element("user").Element("is_premium").Value
        Dim base_time As DateTime = unixtime(ps.Element("stream").Element("base_time").Value)

        Using tc As New Sockets.TcpClient(m_ComSrvThread, Integer.Parse(ms.Element("port").Value)), ns As Sockets.NetworkStream = tc.GetStream()
            Dim okuru = Sub(s As String)
                            Dim b As Byte() = Encoding.UTF8.GetBytes(s & vbNullChar)
                            ns.Write(b, 0, b.Length)
                        End Sub
            Dim yomu = Function(head As String) As XElement
                           Dim buf As New List(Of Byte)
                           Do
                               Dim b As Integer = ns.ReadByte()
                               If b < 0 Then Throw New IOException("切断されました。")
                               If b <> 0 Then
                                   buf.Add(CByte(b))
                               Else
                                   Dim msg As String = Encoding.UTF8.GetString(buf.ToArray())
                                   buf.Clear()
                                   If msg.StartsWith(head) Then Return XElement.Parse(msg)
                               End If
                           Loop
                       End Function
            okuru(String.Format("<thread thread=""{0}"" version=""20061206"" res_from=""0"" />", thread))
            Dim th As XElement = yomu("<thread ")
            comentnumber = th.@last_res
            block_no = (CULng(comentnumber) + 1UL) \ 100UL
            postk = saito(String.Format("http://live.nicovideo.jp/api/getpostkey?thread={0}&block_no={1}", thread, block_no))
            m_postkey = postk.Substring(postk.IndexOf("=") + 1)
            Dim vpos As Long = CLng((Now - base_time).TotalSeconds * 100)
            Dim chat As New XElement("chat", New XAttribute("thread", thread), New XAttribute("ticket", th.@ticket), New XAttribute("vpos", vpos), New XAttribute("postkey", m_postkey))
            If tokumei_CheckBox.Checked Then
                chat.Add(New XAttribute("mail", "184"))
            End If
            chat.Add(New XAttribute("user_id", user), New XAttribute("premium", premium))
            chat.Value = text
            okuru(chat.ToString(SaveOptions.DisableFormatting))
            Return yomu("<chat_result").@status
        End Using
    End Function

    ''' <summary>
    ''' Shows the elapsed time, and with closing music on starts BackgroundWorker4 once when the
    ''' programme's end is the set number of minutes or less away.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim keika As TimeSpan = Now - dt
        time_Label.Text = String.Format("{0:00}:{1:00}:{2:00}", Math.Floor(keika.TotalHours), keika.Minutes, keika.Seconds)
        If hotaru2_CheckBox.Checked AndAlso hotaru_kaishi = 0 Then
            If (dt_end - Now).TotalMinutes <= Val(syuryou_music_time_TextBox.Text) Then
                hotaru_kaishi = 1
                BackgroundWorker4.RunWorkerAsync()
            End If
        End If
    End Sub

    ''' <summary>Plays hotaru.mp3 beside the program under the alias that the stop button closes.</summary>
    Private Sub BackgroundWorker4_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        Dim path As String = My.Application.Info.DirectoryPath & "\hotaru.mp3"
        mciSendString("open """ & path & """ type mpegvideo alias " & aliasName, Nothing, 0, IntPtr.Zero)
        mciSendString("play " & aliasName, Nothing, 0, IntPtr.Zero)
    End Sub
End Class
