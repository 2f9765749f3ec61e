''' <summary>
''' Posts from the form to the local site and checks how the posts come back on the grid. The cases
''' are an ordinary post by a premium user, an anonymous post, a broadcaster post, a BSP post and a
''' fixed phrase. Other tests cover the error message for an unknown programme and the automatic
''' reply to a matching comment. Send waits for the posted text to appear in a row, then for
''' BackgroundWorker1 to be idle, so each post starts only after the previous one has ended.
''' </summary>
Public Class PostTests

    ''' <summary>Ticks the box, writes the text, and returns its row once the post has ended.</summary>
    Private Shared Function Send(ByVal f As Form1, ByVal box As CheckBox, ByVal text As String) As String()
        UI(f, Sub()
                  box.Checked = True
                  f.coment_TextBox.Text = text
                  f.kakikomi_Button.PerformClick()
              End Sub)
        ' The row proves the post arrived; the idle worker lets the next post start.
        Dim row As String() = LastRow(f, text)
        WaitFor(Function() Not UI(f, Function() f.BackgroundWorker1.IsBusy))
        Return row
    End Function

    Private Shared Function LastRow(ByVal f As Form1, ByVal text As String) As String()
        WaitFor(Function() GridRows(f).Any(Function(r) r.Contains("|" & text & "|")))
        ' The last match is taken so that an earlier comment with the same text is not returned.
        Return GridRows(f).Last(Function(r) r.Contains("|" & text & "|")).Split("|"c)
    End Function

    <Fact>
    Public Sub Post_Ordinary184BroadcasterBspAndFixedPhrase()
        StartSite()
        Cookie("Firefox", "owner-session")
        Dim f As Form1 = AppHost.Start()
        Try
            Connect(f, "lv200")
            WaitFor(Function() GridRows(f).Length >= 1)
            UI(f, Sub()
                      f.coment_TextBox.Text = "普通です"
                      f.kakikomi_Button.PerformClick()
                  End Sub)
            ' Columns 1 to 4 without time (i=1) and comment (i=2) leave name and info: the owner
            ' posts as a premium user.
            Assert.Equal({"たろう", "プレミアム"}, LastRow(f, "普通です").Skip(1).Take(4).Where(Function(c, i) i <> 1 AndAlso i <> 2))
            ' The box is cleared after a successful post; that is awaited before the next one.
            WaitFor(Function() UI(f, Function() f.coment_TextBox.Text = "" AndAlso Not f.BackgroundWorker1.IsBusy))

            Dim row As String() = Send(f, f.tokumei_CheckBox, "名無しです")
            ' An anonymous post must show neither the owner's name nor the owner's id.
            Assert.DoesNotContain(row(1), {"たろう", "1000001"})

            ' Braces, plus, ampersand, percent and hash must reach the site intact for the row to
            ' be found.
            Assert.Equal("放送主", Send(f, f.unei_CheckBox, "主です {笑} 1+1=2 & 100% #1")(4))

            Assert.Equal("BSP", Send(f, f.bsp_CheckBox, "宣伝です")(4))

            UI(f, Sub()
                      ' BSP is unticked so that the fixed phrase goes out as an ordinary post.
                      f.bsp_CheckBox.Checked = False
                      f.TextBox_2.Text = "定型文です"
                      f.Button4.PerformClick()
                  End Sub)
            LastRow(f, "定型文です")
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub Post_ToUnknownProgramme_ShowsMessage()
        StartSite()
        Cookie("Firefox", "viewer-session")
        Dim f As Form1 = AppHost.Start()
        Try
            UI(f, Sub()
                      f.browser_ComboBox.SelectedIndex = 1
                      f.lv_TextBox.Text = "lv999"
                      f.ToolStripButton1.PerformClick()
                      f.coment_TextBox.Text = "届かない"
                      f.kakikomi_Button.PerformClick()
                  End Sub)
            Assert.Equal("コメント送信中に何らかのエラーが発生しました。", CloseMessage())
            ' On failure the comment stays in the box.
            Assert.Equal("届かない", UI(f, Function() f.coment_TextBox.Text))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub AutoReply_AnswersMatchingComment()
        StartSite()
        Cookie("Firefox", "owner-session")
        Dim ds As New DataSet1
        ds.商品リスト.Rows.Add("おはよう", "おはよう！")
        ' The reply rule is written before the form starts, so it is loaded with the other files.
        ds.商品リスト.WriteXml(Path.Combine(Folder, "repcome.xml"))
        Dim f As Form1 = AppHost.Start(keepFiles:=True)
        Try
            Dim d As jidouautou = OpenDialog(Of jidouautou)(f, Sub() f.自動応答JToolStripMenuItem.PerformClick())
            UI(d, Sub()
                      d.CheckBox1.Checked = True
                      d.Button1.PerformClick()
                  End Sub)
            ' The dialog closes itself and ticks the main box; both are awaited before connecting.
            WaitFor(Function() UI(f, Function() f.jidououtou_CheckBox.Checked AndAlso OpenForms().OfType(Of jidouautou)().Count() = 0))
            UI(f, Sub() Application.DoEvents())
            Connect(f, "lv300")
            WaitFor(Function() GridRows(f).Length >= 1)
            Dim no As Integer = Post("viewer-session", "lv300", "みなさんおはよう")
            ' The reply quotes the matched comment's number after >> and is posted as broadcaster.
            Assert.Equal("放送主", LastRow(f, ">>" & no & "さん おはよう！")(4))
            Threading.Thread.Sleep(2000)
            ' Two seconds later the reply still appears once, so it did not set itself off again.
            Assert.Single(GridRows(f).Where(Function(r) r.Contains("おはよう！")))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class
