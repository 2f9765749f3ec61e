Imports Hal.CookieGetterSharp

Public Class wakutori

    ''' <summary>
    ''' Posts the new programme to the site with the cookie of the browser chosen in the main
    ''' window, and puts the new lv id into the main window's lv box.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' The combo's index is passed as a BrowserType, so the combo's items must follow that
            ' enum's order.
            Dim getter As ICookieGetter = CookieGetter.CreateInstance(Form1.browser_ComboBox.SelectedIndex)
            If getter.Status.IsAvailable = False Then
                MessageBox.Show("ブラウザが確認できませんでした。")
                Exit Sub
            End If
            ' Only user_session is forwarded. If the browser holds no cookie of that name, Item
            ' gives Nothing and cookie.Value below throws, which ends in the catch's message.
            Dim cookie As System.Net.Cookie = getter.GetCookieCollection(New Uri("http://live.nicovideo.jp/")).Item("user_session")
            Dim body As String = String.Format("title={0}&description={1}&category={2}&community_only={3}&timeshift={4}&face={5}&totu={6}",
                Uri.EscapeDataString(TextBox1.Text), Uri.EscapeDataString(TextBox2.Text), Uri.EscapeDataString(ComboBox1.Text),
                CInt(CheckBox1.Checked) And 1, CInt(CheckBox2.Checked) And 1, CInt(CheckBox3.Checked) And 1, CInt(CheckBox4.Checked) And 1)
            Dim wc As New WebClient
            wc.Encoding = Encoding.UTF8
            wc.Headers.Add("Cookie", "user_session=" & cookie.Value)
            wc.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
            ' The answer is XML: its status attribute is ok on success, and its id child holds the
            ' new lv id that goes into Form1's lv box.
            Dim res As XElement = XElement.Parse(wc.UploadString("http://live.nicovideo.jp/editstream", body))
            wc.Dispose()
            If res.@status <> "ok" Then
                MsgBox("番組を登録できませんでした。")
                Exit Sub
            End If
            Form1.lv_TextBox.Text = res.Element("id").Value
            Me.Close()
        Catch ex As Exception
            MsgBox("番組を登録できませんでした。")
        End Try
    End Sub
End Class
