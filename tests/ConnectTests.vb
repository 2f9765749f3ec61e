''' <summary>
''' Drives the form against the local site over a real connection. It checks that programme details
''' and comments arrive on the grid, that the form recovers after the site goes down, and that user
''' links work for nicknamed posters; CookieTests checks the refusal to connect when the chosen
''' browser has no cookie file. Each test starts the site, plants a session cookie and starts a
''' fresh form. The form is stopped in Finally, so a failing assertion still ends it. Controls are
''' read through UI so the reads run on the form's thread.
''' </summary>
Public Class ConnectTests

    <Fact>
    Public Sub Connect_ShowsProgrammeAndCommentsAsTheyCome()
        StartSite()
        Cookie("Firefox", "viewer-session")
        Dim f As Form1 = AppHost.Start()
        Try
            Connect(f, "lv100")
            WaitFor(Function() GridRows(f).Length >= 1)
            Assert.Equal("テスト放送", UI(f, Function() f.title_LinkLabel.Text))
            Assert.Equal("たろう", UI(f, Function() f.housousya_LinkLabel.Text))
            Assert.Equal("http://live.nicovideo.jp/watch/lv100", f.housou_url)
            Assert.NotNull(UI(f, Function() f.syashin_PictureBox.Image))
            ' A viewer session gets no broadcaster rights, so this box stays disabled; with the
            ' owner session in DialogTests it is enabled.
            Assert.False(UI(f, Function() f.unei_CheckBox.Enabled))
            Assert.NotEqual("0 ", UI(f, Function() f.ToolStripStatusLabel4.Text))
            ' Ticked before the post so the new row gets an image in column 5, which the check
            ' below reads.
            UI(f, Sub() f.gazou_no_CheckBox.Checked = True)
            Dim no As Integer = Post("viewer-session", "lv100", "テストです")
            ' Post returns the number the site gave the comment, so the wait matches that row by
            ' its leading number and separator.
            WaitFor(Function() GridRows(f).Any(Function(r) r.StartsWith(no & "|")))
            Dim row As String() = GridRows(f).Last().Split("|"c)
            ' Column 2 holds the time, which depends on the local clock, so it is checked by
            ' pattern below.
            Assert.Equal({no.ToString(), "はなこ", "テストです", ""}, {row(0), row(1), row(3), row(4)})
            Assert.Matches("^\d\d:\d\d:\d\d$", row(2))
            Assert.IsAssignableFrom(Of Image)(UI(f, Function() f.DataGridView1.Rows(f.DataGridView1.Rows.Count - 1).Cells(5).Value))
            ' Long enough for several reads of the socket, so characters fall across their ends.
            Dim nagai As String = New String("あ"c, 700) & "a" & New String("い"c, 800)
            no = Post("viewer-session", "lv100", nagai)
            WaitFor(Function() GridRows(f).Any(Function(r) r.StartsWith(no & "|")))
            ' The text is compared whole, so any character lost or altered at a read boundary
            ' fails here.
            Assert.Equal(nagai, GridRows(f).Last().Split("|"c)(3))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub SiteDown_ShowsMessage_ThenConnectsAgainWithoutStop()
        StartSite()
        Cookie("Firefox", "viewer-session")
        Dim f As Form1 = AppHost.Start()
        Try
            Connect(f, "lv100")
            WaitFor(Function() GridRows(f).Length >= 1)
            StopSite()
            ' Stopping the site ends the live reader; waiting until the worker is idle lets Start
            ' begin afresh.
            WaitFor(Function() Not UI(f, Function() f.BackgroundWorker2.IsBusy))
            ' BeginInvoke instead of UI because the click raises a modal message box; a blocking
            ' call would not return until CloseMessage dismisses it.
            f.BeginInvoke(Sub() f.ToolStripButton1.PerformClick())
            Assert.Equal("番組情報の取得中に何らかのエラーが発生しました。", CloseMessage())
            StartSite()
            ' The reconnect follows the error directly, with no press of the stop button in
            ' between.
            Connect(f, "lv100")
            Dim no As Integer = Post("viewer-session", "lv100", "戻りました")
            WaitFor(Function() GridRows(f).Any(Function(r) r.StartsWith(no & "|")))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub UserLink_OpensTheUserPage_OfNicknameAndKotehan()
        StartSite()
        Opener.Install()
        Cookie("Firefox", "viewer-session")
        Dim f As Form1 = AppHost.Start()
        Try
            Connect(f, "lv110")
            WaitFor(Function() GridRows(f).Length >= 1)
            Post("viewer-session", "lv110", "リンク")
            WaitFor(Function() GridRows(f).Last().Contains("|はなこ|"))
            ' The handler is private, so it is found by reflection and invoked for column 1 of the
            ' newest row, as a click on the user cell would be.
            Dim click = GetType(Form1).GetMethod("DataGridView1_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            UI(f, Sub() click.Invoke(f, {f.DataGridView1, New DataGridViewCellEventArgs(1, f.DataGridView1.Rows.Count - 1)}))
            Assert.Equal("http://www.nicovideo.jp/user/2000002", Opened())
            Post("viewer-session", "lv110", "こてはん@はなっち")
            WaitFor(Function() GridRows(f).Last().Contains("|はなっち|"))
            UI(f, Sub() click.Invoke(f, {f.DataGridView1, New DataGridViewCellEventArgs(1, f.DataGridView1.Rows.Count - 1)}))
            ' The address is the same after the shown name becomes a コテハン, so the link follows the
            ' user's id, not the displayed name.
            Assert.Equal("http://www.nicovideo.jp/user/2000002", Opened())
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class

Public Class CookieTests

    <Fact>
    Public Sub BrowserWithoutCookieFile_ShowsMessage_AndDoesNotConnect()
        StartSite()
        ' This browser is given no cookie file, so pressing Start must stop at the message.
        Cookie("Opera", Nothing)
        Dim f As Form1 = AppHost.Start()
        Try
            f.BeginInvoke(Sub()
                              f.browser_ComboBox.SelectedIndex = 3
                              f.lv_TextBox.Text = "lv100"
                              f.ToolStripButton1.PerformClick()
                          End Sub)
            Assert.Equal("ブラウザが確認できませんでした。", CloseMessage())
            ' DoEvents runs any work the click queued before the worker and title are checked.
            UI(f, Sub() Application.DoEvents())
            Assert.False(UI(f, Function() f.BackgroundWorker2.IsBusy))
            Assert.Equal("", UI(f, Function() f.title_LinkLabel.Text))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class
