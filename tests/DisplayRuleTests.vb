''' <summary>The rules of Form1.kome_hyouji() for chats as the comment reader hands them on.</summary>
Public Class DisplayRuleTests

    ''' <summary>
    ''' Returns the style of one cell in the newest row, read on the form's thread; column 0 holds
    ''' the number and column 3 the comment.
    ''' </summary>
    Private Shared Function Cell(ByVal f As Form1, ByVal column As Integer) As DataGridViewCellStyle
        Return UI(f, Function() f.DataGridView1.Rows(f.DataGridView1.Rows.Count - 1).Cells(column).Style)
    End Function

    <Fact>
    Public Sub Nickname_NgList_AndGapInNumbers()
        Dim f As Form1 = AppHost.Start()
        Try
            ' Numbering starts at 9, so the jump from 12 to 14 below is the only gap.
            Receive(f, 9, "a1", "最初")
            ' A trailing @name sets that user's nickname in ht3, and later comments show it.
            Receive(f, 10, "abc", "こんばんは@ねこ")
            Assert.Equal("ねこ", f.ht3("abc"))
            Receive(f, 11, "abc", "二回目")
            Assert.StartsWith("11|ねこ|", GridRows(f).Last())
            ' Putting the nickname on the NG list hides abc's comments, leaving just the number.
            UI(f, Sub() f.ListBox1.Items.Add("ねこ"))
            Receive(f, 12, "abc", "見えない")
            Assert.Equal("12||||", GridRows(f).Last())
            Receive(f, 14, "def", "飛んだ")
            ' Comment 13 never came, so a filler row for 13 with the NG text and NG info is placed
            ' before 14. Skip(4) passes over rows 9 to 12.
            Assert.Equal({"13※ ＮＧコメントです ※NG", "14飛んだ"}, GridRows(f).Skip(4).Select(Function(r) r.Split("|"c)(0) & r.Split("|"c)(3) & r.Split("|"c)(4)))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub Anonymous_GreyOrHidden()
        Dim f As Form1 = AppHost.Start()
        Try
            Receive(f, 1, "a1", "最初")
            ' iyayo greys 184 comments; iyayohihyouji then drops them, leaving two rows.
            UI(f, Sub() f.iyayo_CheckBox.Checked = True)
            Receive(f, 2, "anon184", "名無し", mail:="184")
            Assert.Equal(Color.Gray, Cell(f, 3).ForeColor)
            UI(f, Sub() f.iyayohihyouji_CheckBox.Checked = True)
            Receive(f, 3, "anon184", "隠れる", mail:="184")
            Assert.Equal(2, GridRows(f).Length)
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub FirstComment_Broadcaster_Staff_AndBspColours()
        Dim f As Form1 = AppHost.Start()
        Try
            Receive(f, 1, "a1", "最初")
            UI(f, Sub()
                      ' TextBox2 names the colour for a user's first comment: u1's first gets a
                      ' red number and its second does not.
                      f.syoken_CheckBox.Checked = True
                      f.TextBox2.Text = "Red"
                  End Sub)
            Receive(f, 2, "u1", "はじめて")
            Assert.Equal(Color.Red, Cell(f, 0).ForeColor)
            Receive(f, 3, "u1", "二回目")
            Assert.NotEqual(Color.Red, Cell(f, 0).ForeColor)
            ' Re is no colour name; later comments must still be received and coloured as below.
            UI(f, Sub() f.TextBox2.Text = "Re")
            Receive(f, 4, "u2", "色の名前が途中")
            ' premium 3 marks the broadcaster and 2 the staff, each with its own info text and
            ' colour.
            Receive(f, 5, "owner", "お知らせ", premium:="3")
            Assert.Equal({"放送主", Color.OrangeRed.Name}, {GridRows(f).Last().Split("|"c)(4), Cell(f, 3).ForeColor.Name})
            Receive(f, 6, "system", "運営からのお知らせ", premium:="2")
            Assert.Equal({"運営", Color.Red.Name}, {GridRows(f).Last().Split("|"c)(4), Cell(f, 3).ForeColor.Name})
            ' "/press show blue" is stripped to its text and labelled BSP, blue on light blue.
            ' Receive stamps chats at Unix time 1700000000, shown here in local time.
            Receive(f, 7, "owner", "/press show blue 宣伝です", premium:="3")
            Assert.Equal("7|owner|" & DateTimeOffset.FromUnixTimeSeconds(1700000000).LocalDateTime.ToString("HH:mm:ss") & "|宣伝です|BSP", GridRows(f).Last())
            Assert.Equal({Color.Blue, Color.LightBlue}, {Cell(f, 3).ForeColor, Cell(f, 3).BackColor})
            ' Spaces and Latin letters after the colour word are kept as written.
            Receive(f, 8, "owner", "/press show white Tired? Buy now", premium:="3")
            Assert.Equal({"Tired? Buy now", Color.White.Name}, {GridRows(f).Last().Split("|"c)(3), Cell(f, 3).ForeColor.Name})
            ' Font markup is removed, leaving only its text.
            Receive(f, 9, "owner", "<font color=""#00ffff"">お知らせ</font>", premium:="3")
            Assert.Equal("お知らせ", GridRows(f).Last().Split("|"c)(3))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub BroadcasterDisconnect_Stops()
        StartSite()
        Cookie("Firefox", "viewer-session")
        Dim f As Form1 = AppHost.Start()
        Try
            Connect(f, "lv900")
            ' Waits for the live timer and a first row, so the disconnect reaches a running
            ' connection.
            WaitFor(Function() UI(f, Function() f.rai_ruu_Timer.Enabled AndAlso f.DataGridView1.Rows.Count > 0))
            Broadcast("lv900", "/disconnect")
            WaitFor(Function() Not UI(f, Function() f.rai_ruu_Timer.Enabled OrElse f.Timer1.Enabled))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class
