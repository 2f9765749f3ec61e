Public Class DialogTests

    <Fact>
    Public Sub Settings_CopyReachesTheRule_Anonymous184Hidden()
        Dim f As Form1 = AppHost.Start()
        Try
            Receive(f, 1, "a1", "最初")
            Dim d As Settei = OpenDialog(Of Settei)(f, Sub() f.設定SToolStripMenuItem.PerformClick())
            UI(d, Sub()
                      d.CheckBox3.Checked = True
                      d.Button1.PerformClick()
                  End Sub)
            Assert.True(UI(f, Function() f.iyayohihyouji_CheckBox.Checked))
            Receive(f, 2, "anon184", "隠れる", mail:="184")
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
            Dim d As wakutori = Application.OpenForms.OfType(Of wakutori)().First()
            UI(d, Sub()
                      d.TextBox1.Text = "新しい放送"
                      d.Button1.PerformClick()
                  End Sub)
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
                      d.Close()
                  End Sub)
            WaitFor(Function() GridRows(f).Any(Function(r) r.Contains("|いちこめ|")))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class
