' These two Form1 methods turn one comment, held in form fields set before the call, into a
' displayed row. kome_hyouji handles a live comment: it strips markup according to commentPremium,
' takes a nickname from text after "@", maps the user ID through dict and ht3, adds a row to
' DataGridView1 unless ListBox1 lists the user, colours it, records first-time posters in syoken,
' and may send an auto-reply through uneikome or read the text through bouyomi. kako_hyouji
' applies the same text cleanup to a past comment and collects rows in dt5, binding them to
' DataGridView2 once it reaches the number just below the first live row, and advancing
' ProgressBar1 meanwhile. Both share teishi, dict, usid, kao_url and the gyou_tsuika handshake. On
' the numeric-ID path, the gyou_tsuika handshake holds each call until other code signals.
Imports System.Runtime.InteropServices
Imports System.Net.Sockets
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.Text.Encoding
Imports System.Data.OleDb
Imports System.Data
Imports System.Drawing


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub kome_hyouji()
        ' Any text containing disconnect, from anyone, sets teishi, and the end of kome_hyouji then
        ' skips Timer2.Start once. Only the exact text "/disconnect" clicks ToolStripButton2.
        If commentText Like "*disconnect*" Then
            teishi = 1
        End If

        ' This only ever turns TopMost on; unchecking window_CheckBox does not turn it off in this
        ' method.
        If window_CheckBox.Checked = True Then
            TopMost = True
        End If

        ' bspColor stays empty unless a BSP "/press show" prefix below matches, and the colouring
        ' step near the end reads it to pick the cell colours.
        Dim bspColor = ""

        ' The colour word follows "/press show ". Each Remove count is 13 plus the length of that
        ' word, e.g. purple 13 + 6 = 19, red 13 + 3 = 16.
        If commentPremium = "BSP" Then
            Dim s As String
            ' Each pattern needs a space after the colour word, so a bare "/press show red" with
            ' nothing after it is left unchanged and gets no colour.
            If commentText Like "/press show purple *" Then
                s = commentText.Remove(0, 19)
                commentText = s
                bspColor = "purple"
            ElseIf commentText Like "/press show red *" Then
                s = commentText.Remove(0, 16)
                commentText = s
                bspColor = "red"
            ElseIf commentText Like "/press show pink *" Then
                s = commentText.Remove(0, 17)
                commentText = s
                bspColor = "pink"
            ElseIf commentText Like "/press show orange *" Then
                s = commentText.Remove(0, 19)
                commentText = s
                bspColor = "orange"
            ElseIf commentText Like "/press show blue *" Then
                s = commentText.Remove(0, 17)
                commentText = s
                bspColor = "blue"
            ElseIf commentText Like "/press show white *" Then
                s = commentText.Remove(0, 18)
                commentText = s
                bspColor = "white"
            ElseIf commentText Like "/press show green *" Then
                s = commentText.Remove(0, 18)
                commentText = s
                bspColor = "green"
            ElseIf commentText Like "/press show yellow *" Then
                s = commentText.Remove(0, 19)
                commentText = s
                bspColor = "yellow"
            ElseIf commentText Like "/press show cyan *" Then
                s = commentText.Remove(0, 17)
                commentText = s
                bspColor = "cyan"
            End If
        End If


        ' Comments from 放送主 have HTML fragments removed step by step; each block tests the text as
        ' left by the block before it.
        If commentPremium = "放送主" Then
            ' The whole text is replaced by the first quoted href value, so a comment containing
            ' community but no href="..." ends up empty.
            If commentText Like "*community*" Then
                Dim r As Regex
                Dim options As RegexOptions = _
                    RegexOptions.IgnoreCase Or _
                    RegexOptions.Singleline
                r = New Regex("href=""(.*?)""", options)
                Dim m As Match
                m = r.Match(commentText)
                Dim s As String
                If m.Success Then
                    s = m.Groups(1).Value
                Else
                    s = ""
                End If
                s = s.Replace("href=""", "")
                commentText = s
            End If

            ' After the community block the text is usually a bare URL without href=, so this
            ' block mostly acts on other comments that carry a link.
            If commentText Like "*href=*" Then
                Dim r As Regex
                Dim options As RegexOptions = _
                    RegexOptions.IgnoreCase Or _
                    RegexOptions.Singleline
                r = New Regex("href=""(.*?)""", options)
                Dim m As Match
                m = r.Match(commentText)
                Dim s As String
                If m.Success Then
                    s = m.Groups(1).Value
                Else
                    s = ""
                End If
                s = s.Replace("href=""", "")
                commentText = s
            End If
            ' With pure_CheckBox checked the text is emptied, so the row still appears but with a
            ' blank comment cell.
            If commentText Like "*ifseetno*" Then
                If pure_CheckBox.Checked = False Then
                    Dim s As String
                    s = commentText
                    s = s.Replace("/hb ifseetno", "一般を追い出しプレミアム会員が入室しました。　席番:")
                    commentText = s
                Else
                    commentText = ""
                End If
            End If
            ' The # is written as [#] because a bare # in a Like pattern matches any single digit
            ' rather than the character itself.
            If commentText Like "*font color=""[#]00ffff"">*" Then
                Dim s As String
                s = commentText
                s = s.Replace("<font color=""#00ffff"">", "")
                s = s.Replace("</font><font color=""#00ff00"">", "")
                s = s.Replace("<br />", "")
                s = s.Replace("</font>", "")
                commentText = s
            End If
            ' A 放送主 comment loses the "/press show red " prefix but gets no colour, since bspColor
            ' is only set for BSP.
            If commentText Like "*/press show red*" Then
                Dim s As String
                s = commentText
                s = s.Replace("/press show red ", "")
                commentText = s
            End If
            If commentText Like "*<font color=""[#]ff8080"">*" Then
                Dim s As String
                s = commentText
                s = s.Replace("<font color=""#ff8080"">", "")
                commentText = s
            End If
            If commentText Like "*</font><br /><u></u>*" Then
                Dim s As String
                s = commentText
                s = s.Replace("</font><br /><u></u>", "")
                commentText = s
            End If
            ' The Replace needs the full URL prefix, so text that matches the Like pattern with a
            ' different scheme or host prefix is left as it is.
            If commentText Like "*nicovideo.jp/watch/<u>*" Then
                Dim s As String
                s = commentText
                s = s.Replace("http://www.nicovideo.jp/watch/<u>", "")
                commentText = s
            End If
        End If

        ' Removes "cowhite" anywhere in a BSP comment, not only at its start.
        If commentPremium = "BSP" Then
            Dim s As String
            s = commentText
            s = s.Replace("cowhite", "")
            commentText = s
        End If

        ' Everything after the first "@" becomes the nickname in the field kote. Example:
        ' "hello@Taro" has length 10 and "@" at 6, so komekote becomes 7, komekote2 is 3 and Mid
        ' takes 4 characters, "Taro". With "@" last, the count is 0 and kote is "".
        Dim komelen As Integer
        komelen = Len(commentText)

        Dim komekote As Integer
        komekote = InStr(commentText, "@")

        ' InStr returns 0 when there is no "@", and a zero Integer tests as False, so kote keeps
        ' its previous value, which label a clears after each comment.
        If komekote Then
            komekote = komekote + 1
            Dim komekote2 As Integer
            komekote2 = komelen - komekote
            kote = Mid(commentText, komekote, komekote2 + 1)
        End If

        Try
            If iyayohihyouji_CheckBox.Checked <> True Then
                ' Compares this comment number with the last grid row. Example: last row 10 and
                ' commentNo 13 give nextNo 11, so one purple NG row numbered 11 is added before 13
                ' and 12 never appears. An empty grid or a non-numeric number throws and goes to
                ' the Catch.
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                Dim lastNo As Integer = Integer.Parse(Me.DataGridView1.Item(0, Txt_row).Value)
                Dim nextNo As Integer = lastNo + 1
                Dim thisNo As Integer = Integer.Parse(commentNo)
                If thisNo <> nextNo Then '前のコメ番と不整合ならNG表示
                    Me.DataGridView1.Rows.Add(nextNo, "", "", "※ ＮＧコメントです ※", "NG")
                    Me.DataGridView1.Item(3, Txt_row + 1).Style.ForeColor = Color.Purple
                End If
            End If

            ' For a non-numeric ID a row is added only while iyayohihyouji is unchecked; with it
            ' checked no row is added, yet the colouring steps after label a still act on whatever
            ' row is last.
            If IsDigit(commentUserID) = False Then
                If iyayohihyouji_CheckBox.Checked <> True Then
                    If kote_no2_CheckBox.Checked <> True Then
                        If kotenan2_CheckBox.Checked <> True Then
                            ' Hashtableにキーがないかチェック 
                            If ht3.ContainsKey(commentUserID) = False Then
                                If kote = "" Then
                                    '何もしない
                                Else
                                    ' キーを追加 
                                    ht3.Add(commentUserID, kote)
                                End If
                            End If
                        End If
                    End If
                    ' From here commentUserID holds the nickname, not the raw ID, so the block
                    ' list, the kote_color colours and the syoken first-timer check below all
                    ' match against the nickname.
                    If ht3.ContainsKey(commentUserID) Then
                        ' This local kote hides the field of the same name, so clearing it here
                        ' leaves the field alone; the field is cleared at label a.
                        Dim kote As String
                        kote = ht3.Item(commentUserID)
                        commentUserID = kote
                        kote = ""
                    End If

                    ' ListBox1 serves as a block list: ClearSelected leaves only the current match
                    ' selected, FindStringExact from -1 searches the whole list, and a listed user
                    ' gets a row holding only the number.
                    Dim index As Integer
                    Me.ListBox1.ClearSelected()
                    index = -1
                    index = ListBox1.FindStringExact(commentUserID, index)
                    If index <> -1 Then
                        ListBox1.SetSelected(index, True)
                        Me.DataGridView1.Rows.Add(commentNo, "", "", "", "")
                    Else
                        Me.DataGridView1.Rows.Add(commentNo, commentUserID, stime2, commentText, commentPremium)
                    End If
                    ' iyayo greys the text of the row just added, including a blocked user's empty
                    ' row.
                    If iyayo_CheckBox.Checked Then
                        Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                        Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.Gray
                    End If
                End If

                usid = ""
            ElseIf IsDigit(commentUserID) Then
                ' A numeric ID is first renamed through dict and only then through ht3, so ht3
                ' keys may be raw IDs or dict names; a nickname registered here is stored under
                ' the dict name when dict has one.
                Dim commentUserID_dict As String = ""
                If dict.TryGetValue(commentUserID, commentUserID_dict) Then ' ディクショナリーから呼び出し
                    commentUserID = commentUserID_dict
                End If
                ' For numeric IDs only kotenan2 stops a nickname from being registered;
                ' iyayohihyouji and kote_no2 do not apply on this path.
                If kotenan2_CheckBox.Checked <> True Then
                    ' Hashtableにキーがないかチェック 
                    If ht3.ContainsKey(commentUserID) = False Then
                        If kote = "" Then
                            '何もしない
                        Else
                            ' キーを追加 
                            ht3.Add(commentUserID, kote)
                        End If
                    End If
                End If
                If ht3.ContainsKey(commentUserID) Then
                    Dim kote As String
                    kote = ht3.Item(commentUserID)
                    commentUserID = kote
                    kote = ""
                End If
                ' Column 5 is the image column filled by the six-value row below; this width is
                ' set again for every numeric-ID comment.
                Me.DataGridView1.Columns(5).Width = 50

                Dim dai1 As String
                ' usid must hold at least four characters here, otherwise Substring throws and the
                ' Catch adds the row instead, skipping the block list and the wait below.
                dai1 = usid.Substring(0, 4)

                ' With gazou_no checked, a sixth cell holds the image GetWebImage returns for
                ' kao_url; a blocked user still gets six blank cells so the row shape matches.
                If gazou_no_CheckBox.Checked Then
                    Dim index As Integer
                    Me.ListBox1.ClearSelected()
                    index = -1
                    index = ListBox1.FindStringExact(commentUserID, index)
                    If index <> -1 Then
                        ListBox1.SetSelected(index, True)
                        Me.DataGridView1.Rows.Add(commentNo, "", "", "", "", "")
                    Else
                        Me.DataGridView1.Rows.Add(commentNo, commentUserID, stime2, commentText, commentPremium, GetWebImage(kao_url))
                    End If
                Else
                    Dim index As Integer
                    Me.ListBox1.ClearSelected()
                    index = -1
                    index = ListBox1.FindStringExact(commentUserID, index)
                    If index <> -1 Then
                        ListBox1.SetSelected(index, True)
                        Me.DataGridView1.Rows.Add(commentNo, "", "", "", "")
                    Else
                        Me.DataGridView1.Rows.Add(commentNo, commentUserID, stime2, commentText, commentPremium)
                    End If
                End If

                usid = ""
                dai1 = ""
                ' usid, dai1 and kao_url are cleared so the next comment does not reuse this one's
                ' user data.
                kao_url = ""

                ' Blocks until other code sets gyou_tsuika to 1, letting pending UI messages
                ' run meanwhile; if gyou_tsuika never becomes 1 this never returns. Resetting it
                ' to 0 makes the next comment wait again.
                Do Until gyou_tsuika = 1
                    Application.DoEvents()
                Loop 'ロード完了までループ
                gyou_tsuika = 0

            End If
        Catch ex As Exception
            ' Any exception in the Try lands here and adds a plain five-value row from the current
            ' fields; commentUserID may already hold the nickname, and the block list and
            ' gyou_tsuika wait are skipped. A second failure is ignored.
            Try
                Me.DataGridView1.Rows.Add(commentNo, commentUserID, stime2, commentText, commentPremium)
            Catch ex2 As Exception
            End Try
            ' Label a follows directly, so both the normal path and the Catch continue with the
            ' same steps.
            GoTo a
        End Try

a:
        kote = "" 'ここでクリアしないと次コメにも反映される（カオメはレス重視、コテは全件対象）

        ' kote_color holds a colour string for ColorConverter, such as a colour name or "#RRGGBB".
        ' A string it cannot parse throws outside the Try and ends kome_hyouji early.
        If kote_color.ContainsKey(commentUserID) Then
            '色付で表示(実験)
            '############################
            Dim Desirablecolor As Object
            Dim Colorchange As New ColorConverter

            ' The colour fills the whole row, and the lookup key is the name after ht3 mapping.
            Desirablecolor = Colorchange.ConvertFromString(kote_color.Item(commentUserID))
            Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
            Me.DataGridView1.Rows(Txt_row).DefaultCellStyle.BackColor = Desirablecolor
            '############################
        End If

        ' Text colours go on the last grid row; for BSP each bspColor word gives its own text and
        ' background pair, and an unmatched colour leaves the row as is.
        If commentPremium = "放送主" Then
            Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
            Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.OrangeRed
        ElseIf commentPremium = "運営" Then
            Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
            Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.Red
        ElseIf commentPremium = "BSP" Then
            If bspColor = "purple" Then
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.Purple
                Me.DataGridView1.Item(3, Txt_row).Style.BackColor = Color.Thistle
            ElseIf bspColor = "red" Then
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.Red
                Me.DataGridView1.Item(3, Txt_row).Style.BackColor = Color.Pink
            ElseIf bspColor = "pink" Then
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.HotPink
                Me.DataGridView1.Item(3, Txt_row).Style.BackColor = Color.MistyRose
            ElseIf bspColor = "orange" Then
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.DarkOrange
                Me.DataGridView1.Item(3, Txt_row).Style.BackColor = Color.AntiqueWhite
            ElseIf bspColor = "blue" Then
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.Blue
                Me.DataGridView1.Item(3, Txt_row).Style.BackColor = Color.LightBlue
            ElseIf bspColor = "white" Then
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.White
                Me.DataGridView1.Item(3, Txt_row).Style.BackColor = Color.DarkGray
            ElseIf bspColor = "green" Then
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.DarkGreen
                Me.DataGridView1.Item(3, Txt_row).Style.BackColor = Color.LightGreen
            ElseIf bspColor = "yellow" Then
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.Gold
                Me.DataGridView1.Item(3, Txt_row).Style.BackColor = Color.LightYellow
            ElseIf bspColor = "cyan" Then
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                Me.DataGridView1.Item(3, Txt_row).Style.ForeColor = Color.DarkCyan
                Me.DataGridView1.Item(3, Txt_row).Style.BackColor = Color.LightCyan
            End If

        End If


        ' syoken remembers every name seen; a name's first comment adds it, so the number colour
        ' from TextBox2 is applied only to that first comment.
        If syoken.Contains(commentUserID) Then
        Else
            syoken.Add(commentUserID)
            If syoken_CheckBox.Checked = True Then
                Dim Txt_row As Integer = Me.DataGridView1.Rows.Count - 1
                ' A colour string that ColorConverter does not accept leaves the number uncoloured.
                Try
                    Me.DataGridView1(0, Txt_row).Style.ForeColor = New ColorConverter().ConvertFromString(TextBox2.Text)
                Catch ex As Exception
                End Try
            End If
        End If

        ' Only an exact "/disconnect" presses ToolStripButton2; the teishi flag set at the top
        ' applies to any text containing disconnect.
        If commentText = "/disconnect" Then
            ToolStripButton2.PerformClick()
        End If

        ' Auto-reply depends on unei_CheckBox being enabled, not checked, together with jidououtou
        ' being checked.
        If unei_CheckBox.Enabled = True Then
            If jidououtou_CheckBox.Checked = True Then
                If commentPremium <> "放送主" Then
                    Dim d As Integer = 0 'カウンタ変数を初期化
                    ' Looks for each keyword cell inside the comment text and stops at the first row
                    ' whose keyword it contains. The reply goes to uneikome through jicome, comeno and
                    ' jikakunin. Comments from 放送主 are not answered, since every reply is posted as one.
                    Do Until (d > DataGridView3.RowCount - 1)
                        Dim keyword As String
                        ' An empty keyword cell matches any non-empty comment, since InStr with an
                        ' empty search string returns 1.
                        keyword = DataGridView3.Item(0, d).Value
                        Dim pos As Integer = InStr(commentText, keyword)
                        If pos <> 0 Then
                            jicome = DataGridView3.Item(1, d).Value
                            comeno = commentNo
                            jikakunin = 1
                            uneikome()
                            Exit Do
                        End If
                        d = d + 1 'カウンタ変数を1増やす
                    Loop
                End If
            End If

        End If

        ' Only comments that are neither 運営 nor 放送主 are read aloud.
        If bouyomi_CheckBox.Checked Then
            If commentPremium <> "運営" Then
                If commentPremium <> "放送主" Then
                    ' Errors from bouyomi are swallowed so one failed read does not stop the rest
                    ' of kome_hyouji.
                    Try
                        bouyomi()
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If

        ' teishi is reset to 0 so the skip applies to this one call; the next comment starts
        ' Timer2 again.
        If teishi = 1 Then
            teishi = 0
            Exit Sub
        End If

        ' Timer2 is started at the end of every comment except one flagged by teishi.
        Timer2.Start()
    End Sub

    ''' <summary>
    ''' Handles one past comment from the fields ending in 2. Uses the same text cleanup as
    ''' kome_hyouji, but rows go into dt5 instead of the grid, with no nickname, block list, colouring,
    ''' auto-reply or reading aloud.
    ''' </summary>
    Public Sub kako_hyouji()
        ' No user page is read for a past comment. This local keeps usid, which the live reader
        ' sets meanwhile for its own comment, out of kako_hyouji.
        Dim usid As String = ""
        ' kako_hyouji never reads teishi, so a past comment containing disconnect makes the next
        ' kome_hyouji call skip Timer2.Start.
        If commentText2 Like "*disconnect*" Then
            teishi = 1
        End If

        Dim bspColor = ""

        ' Same prefix lengths as in kome_hyouji: 13 plus the colour word, e.g. cyan 13 + 4 = 17.
        If commentPremium2 = "BSP" Then
            Dim s As String
            If commentText2 Like "/press show purple *" Then
                s = commentText2.Remove(0, 19)
                commentText2 = s
                bspColor = "purple"
            ElseIf commentText2 Like "/press show red *" Then
                s = commentText2.Remove(0, 16)
                commentText2 = s
                bspColor = "red"
            ElseIf commentText2 Like "/press show pink *" Then
                s = commentText2.Remove(0, 17)
                commentText2 = s
                bspColor = "pink"
            ElseIf commentText2 Like "/press show orange *" Then
                s = commentText2.Remove(0, 19)
                commentText2 = s
                bspColor = "orange"
            ElseIf commentText2 Like "/press show blue *" Then
                s = commentText2.Remove(0, 17)
                commentText2 = s
                bspColor = "blue"
            ElseIf commentText2 Like "/press show white *" Then
                s = commentText2.Remove(0, 18)
                commentText2 = s
                bspColor = "white"
            ElseIf commentText2 Like "/press show green *" Then
                s = commentText2.Remove(0, 18)
                commentText2 = s
                bspColor = "green"
            ElseIf commentText2 Like "/press show yellow *" Then
                s = commentText2.Remove(0, 19)
                commentText2 = s
                bspColor = "yellow"
            ElseIf commentText2 Like "/press show cyan *" Then
                s = commentText2.Remove(0, 17)
                commentText2 = s
                bspColor = "cyan"
            End If
        End If

        ' Unlike kome_hyouji, only community links are reduced here; other href text stays as it
        ' is.
        If commentPremium2 = "放送主" Then
            If commentText2 Like "*community*" Then
                Dim r As Regex
                Dim options As RegexOptions = _
                    RegexOptions.IgnoreCase Or _
                    RegexOptions.Singleline
                r = New Regex("href=""(.*?)""", options)
                Dim m As Match
                m = r.Match(commentText2)
                Dim s As String
                If m.Success Then
                    s = m.Groups(1).Value
                Else
                    s = ""
                End If
                s = s.Replace("href=""", "")
                commentText2 = s
            End If
            ' With pure_CheckBox checked the past comment is kept in dt5 with empty text.
            If commentText2 Like "*ifseetno*" Then
                If pure_CheckBox.Checked = False Then
                    Dim s As String
                    s = commentText2
                    s = s.Replace("/hb ifseetno", "一般を追い出しプレミアム会員が入室しました。　席番:")
                    commentText2 = s
                Else
                    commentText2 = ""
                End If
            End If
            If commentText2 Like "*font color=""[#]00ffff"">*" Then
                Dim s As String
                s = commentText2
                s = s.Replace("<font color=""#00ffff"">", "")
                s = s.Replace("</font><font color=""#00ff00"">", "")
                s = s.Replace("<br />", "")
                s = s.Replace("</font>", "")
                commentText2 = s
            End If
            If commentText2 Like "*/press show red*" Then
                Dim s As String
                s = commentText2
                s = s.Replace("/press show red ", "")
                commentText2 = s
            End If
            If commentText2 Like "*<font color=""[#]ff8080"">*" Then
                Dim s As String
                s = commentText2
                s = s.Replace("<font color=""#ff8080"">", "")
                commentText2 = s
            End If
            If commentText2 Like "*</font><br /><u></u>*" Then
                Dim s As String
                s = commentText2
                s = s.Replace("</font><br /><u></u>", "")
                commentText2 = s
            End If
            If commentText2 Like "*nicovideo.jp/watch/<u>*" Then
                Dim s As String
                s = commentText2
                s = s.Replace("http://www.nicovideo.jp/watch/<u>", "")
                commentText2 = s
            End If
        End If

        ' Removes "cowhite" anywhere in a past BSP comment's text.
        If commentPremium2 = "BSP" Then
            Dim s As String
            s = commentText2
            s = s.Replace("cowhite", "")
            commentText2 = s
        End If

        Try
            ' A non-numeric ID goes into dt5 as it is; dict and ht3 are not consulted for it.
            If IsDigit(commentUserID2) = False Then
                ' dr is a form-level row variable reused for each past comment; each NewRow call
                ' gives it a fresh row before filling the five columns.
                dr = dt5.NewRow()
                dr(0) = commentNo2
                dr(1) = commentUserID2
                dr(2) = stime3
                dr(3) = commentText2
                dr(4) = commentPremium2
                dt5.Rows.Add(dr)
                usid = ""
            ElseIf IsDigit(commentUserID2) Then
                Dim commentUserID_dict As String = ""
                ' Only dict renames past numeric IDs; nicknames from ht3 are not applied to past
                ' comments.
                If dict.TryGetValue(commentUserID2, commentUserID_dict) Then ' ディクショナリーから呼び出し
                    commentUserID2 = commentUserID_dict
                End If
                ' The width is set on DataGridView2's column 5 even though dt5 rows carry five
                ' values.
                DataGridView2.Columns(5).Width = 50

                Dim dai1 As String
                dai1 = usid.Substring(0, 4)

                If gazou_no_CheckBox.Checked = False Then
                    dr = dt5.NewRow()
                    dr(0) = commentNo2
                    dr(1) = commentUserID2
                    dr(2) = stime3
                    dr(3) = commentText2
                    dr(4) = commentPremium2
                    dt5.Rows.Add(dr)
                Else
                    dr = dt5.NewRow()
                    dr(0) = commentNo2
                    dr(1) = commentUserID2
                    dr(2) = stime3
                    dr(3) = commentText2
                    dr(4) = commentPremium2
                    dt5.Rows.Add(dr)
                End If

                usid = ""
                dai1 = ""
                kao_url = ""

                Do Until gyou_tsuika = 1
                    Application.DoEvents()
                Loop 'ロード完了までループ
                gyou_tsuika = 0

            End If
        Catch ex As Exception
            ' Any exception in the Try still leaves the comment in dt5, using whatever
            ' commentUserID2 holds at that point.
            dr = dt5.NewRow()
            dr(0) = commentNo2
            dr(1) = commentUserID2
            dr(2) = stime3
            dr(3) = commentText2
            dr(4) = commentPremium2
            dt5.Rows.Add(dr)
            GoTo a
        End Try

a:
        Try

            ' stopNo is the number in DataGridView1's first row minus 2: with 120 there, loading
            ' stops once a past row numbered 118 is in dt5. Only then is dt5 bound to
            ' DataGridView2, and the progress update is skipped. An empty grid throws here and is
            ' ignored.
            Dim stopNo As Integer = DataGridView1.Item(0, 0).Value
            stopNo = stopNo - 2
            ' The filter uses Like without wildcards, so it matches a コメ番 equal to stopNo; Exit
            ' Sub leaves on the first match, so binding and kako_teishi happen once per matching
            ' call.
            For Each dr As DataRow In dt5.Select(String.Format("{0} Like '{1}'", _
                                     "コメ番", _
                                     stopNo))
                ' AutoGenerateColumns lets DataGridView2 build its columns from dt5's own columns
                ' when it is bound.
                DataGridView2.AutoGenerateColumns = True
                DataGridView2.DataSource = dt5
                ' kako_teishi is set to 1 for other code to read once past loading has reached the
                ' live rows.
                kako_teishi = 1
                Exit Sub '2012.6/21に追加
            Next
        Catch ex As Exception

        End Try

        Try
            ' kako_kensuu counts past comments handled. With 300 in the first live row the bar
            ' hides after the 296th, or after the 981st regardless. The bar stays full once
            ' kako_kensuu passes that number. An empty DataGridView1 throws and shows the message box.
            kako_kensuu = kako_kensuu + 1
            ' saisho_no is stored in a field and taken again from DataGridView1's first row on
            ' every call, so the bar's range follows that first live number.
            saisho_no = DataGridView1.Item(0, 0).Value
            ProgressBar1.Maximum = saisho_no
            ' Math.Min keeps Value within Maximum, which ProgressBar would otherwise reject with
            ' an exception that would show the message below.
            ProgressBar1.Value = Math.Min(kako_kensuu, saisho_no)
            If kako_kensuu > saisho_no - 5 Or kako_kensuu > 980 Then
                ProgressBar1.Visible = False
            End If
        Catch ex As Exception
            ' The message also appears whenever DataGridView1's first cell cannot be converted to
            ' an Integer, not only when the grid is empty.
            MsgBox("過去コメは有りませんでした。")
        End Try

    End Sub

End Class
