''' <summary>
''' Opens the form's dialogs and checks that what is done in them reaches the main form. The cases
''' are a settings tick that hides 184 comments, a new programme's lv id, the comment getter's post,
''' the row menu's nickname and NG steps, a checkbox that closes only its own window, and the help
''' and tweet addresses. Comments are fed in through Receive or the local site, and rows are read
''' back as pipe-joined text from GridRows. Modal dialogs are opened with OpenDialog so the test
''' thread keeps control. Dialogs that close themselves are waited on through IsDisposed before the
''' next comment arrives.
''' </summary>
Public Class DialogTests

    <Fact>
    Public Sub Settings_CopyReachesTheRule_Anonymous184Hidden()
        Dim f As Form1 = AppHost.Start()
        Try
            ' A first row exists before the setting changes, so the single-row check below shows
            ' that the 184 comment added nothing.
            Receive(f, 1, "a1", "最初")
            Dim d As Settei = OpenDialog(Of Settei)(f, Sub() f.設定SToolStripMenuItem.PerformClick())
            UI(d, Sub()
                      d.CheckBox3.Checked = True
                      d.Button1.PerformClick()
                  End Sub)
            Assert.True(UI(f, Function() f.iyayohihyouji_CheckBox.Checked))
            Receive(f, 2, "anon184", "隠れる", mail:="184")
            ' With the copied setting on, the 184-mail comment adds no row, leaving only comment
            ' 1.
            Assert.Single(GridRows(f))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub NewProgramme_GivesLvIdThatConnects()
        StartSite()
        Cookie("Firefox", "owner-session")
        Dim f As Form1 = AppHost.Start()
        Try
            UI(f, Sub()
                      f.browser_ComboBox.SelectedIndex = 1
                      f.新規番組登録NToolStripMenuItem.PerformClick()
                  End Sub)
            ' The menu click returns inside UI, so this window is not modal and is found among the
            ' open forms.
            Dim d As wakutori = OpenForms().OfType(Of wakutori)().First()
            UI(d, Sub()
                      d.TextBox1.Text = "新しい放送"
                      d.Button1.PerformClick()
                  End Sub)
            ' The dialog writes the new programme's id into lv_TextBox, and Start then connects to
            ' it with broadcaster rights.
            Dim lv As String = UI(f, Function() f.lv_TextBox.Text)
            Assert.Matches("^lv\d+$", lv)
            UI(f, Sub() f.ToolStripButton1.PerformClick())
            Assert.Equal("新しい放送", UI(f, Function() f.title_LinkLabel.Text))
            Assert.True(UI(f, Function() f.unei_CheckBox.Enabled))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub CommentGetter_PostsItsText()
        StartSite()
        Cookie("Firefox", "viewer-session")
        Dim f As Form1 = AppHost.Start()
        Try
            Connect(f, "lv100")
            WaitFor(Function() GridRows(f).Length >= 1)
            Dim d As onecome = OpenDialog(Of onecome)(f, Sub() f.コメゲッターToolStripMenuItem.PerformClick())
            UI(d, Sub()
                      d.TextBox1.Text = "いちこめ"
                      d.Button1.PerformClick()
                      ' The dialog is closed straight after its button, yet the comment must still
                      ' arrive in the grid.
                      d.Close()
                  End Sub)
            WaitFor(Function() GridRows(f).Any(Function(r) r.Contains("|いちこめ|")))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub RowMenu_Kotehan_NgAdd_NgRemove()
        Dim f As Form1 = AppHost.Start()
        Try
            Receive(f, 1, "abc", "最初")
            Dim mouseDown = GetType(Form1).GetMethod("DataGridView1_CellMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' rightClick invokes the private handler with column 1, the given row and the right
            ' mouse button, which is how the row menu learns its row.
            Dim rightClick = Sub(row As Integer) UI(f, Sub() mouseDown.Invoke(f, {f.DataGridView1, New DataGridViewCellMouseEventArgs(1, row, 0, 0, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))}))
            ' A right-click on the column header selects no row.
            rightClick(-1)
            ' Row 0 is abc's comment, so the menu actions below act on that id.
            rightClick(0)
            Dim k As kote = OpenDialog(Of kote)(f, Sub() f.ToolStripMenuItem1.PerformClick())
            UI(k, Sub()
                      k.TextBox1.Text = "ねこ先輩"
                      ' Pink set here comes back below as the back colour of abc's next row.
                      k.TextBox2.BackColor = Color.Pink
                      k.Button1.PerformClick()
                  End Sub)
            ' The dialog closes itself; waiting for that makes sure the nickname is stored before
            ' comment 2 arrives.
            WaitFor(Function() k.IsDisposed)
            Receive(f, 2, "abc", "二回目")
            ' Comment 2 lands in row 1 and shows the nickname in place of the id.
            Assert.StartsWith("2|ねこ先輩|", GridRows(f).Last())
            Assert.Equal(Color.Pink.Name, UI(f, Function() f.DataGridView1.Rows(1).DefaultCellStyle.BackColor.Name))
            rightClick(1)
            Dim ng As nglist = OpenDialog(Of nglist)(f, Sub() f.NG登録ToolStripMenuItem.PerformClick())
            UI(ng, Sub()
                       ng.Button1.PerformClick()
                       ng.Button2.PerformClick()
                   End Sub)
            ' After these two clicks abc is on the NG list, so comment 3 becomes a row holding
            ' only its number.
            WaitFor(Function() ng.IsDisposed)
            Receive(f, 3, "abc", "見えない")
            Assert.Equal("3||||", GridRows(f).Last())
            Dim ng2 As nglist2 = OpenDialog(Of nglist2)(f, Sub() f.ＮＧ解除ToolStripMenuItem.PerformClick())
            UI(ng2, Sub()
                        ' Index 0 is the only entry here; removing it lets abc's comments show
                        ' again with the nickname kept.
                        ng2.ListBox1.SelectedIndex = 0
                        ng2.Button1.PerformClick()
                        ng2.Button2.PerformClick()
                    End Sub)
            WaitFor(Function() ng2.IsDisposed)
            Receive(f, 4, "abc", "また見える")
            Assert.StartsWith("4|ねこ先輩|", GridRows(f).Last())
            ' The first row still shows the id; its コテハン is deleted from there.
            rightClick(0)
            k = OpenDialog(Of kote)(f, Sub() f.ToolStripMenuItem1.PerformClick())
            k.BeginInvoke(Sub() k.Button3.PerformClick())
            WaitFor(Function() k.IsDisposed)
            ' Comment 5 shows the id abc again, so the nickname is gone and not merely hidden.
            Receive(f, 5, "abc", "名前に戻る")
            Assert.StartsWith("5|abc|", GridRows(f).Last())
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub Chikuran_UncheckClosesItsWindow_NotAnother()
        Dim f As Form1 = AppHost.Start()
        Try
            UI(f, Sub()
                      ' ToolStripButton4 leaves a wakutori window open; ticking and then unticking
                      ' CheckBox1 must close chikuran and leave that other window alone.
                      f.ToolStripButton4.PerformClick()
                      f.CheckBox1.Checked = True
                      f.CheckBox1.Checked = False
                  End Sub)
            Assert.Empty(OpenForms().OfType(Of chikuran)())
            Assert.Single(OpenForms().OfType(Of wakutori)())
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub Help_AndTweet_OpenTheirAddresses_ProgramKeepsRunning()
        Opener.Install()
        Dim f As Form1 = AppHost.Start()
        Try
            UI(f, Sub() f.ヘルプHToolStripMenuItem1.PerformClick())
            Assert.Equal("http://help.example/", Opened())
            Dim t As twitter = OpenDialog(Of twitter)(f, Sub() f.Twitter投稿WToolStripMenuItem.PerformClick())
            UI(t, Sub() t.Button1.PerformClick())
            ' Only the prefix is fixed; the rest carries the encoded tweet text.
            Assert.StartsWith("https://twitter.com/intent/tweet?text=", Opened())
            ' The form must still be shown after both addresses were handed out.
            Assert.True(UI(f, Function() f.Visible))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class
