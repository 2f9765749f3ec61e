Imports System.Xml.Linq
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Hal.CookieGetterSharp
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows
Imports Microsoft.Win32
Imports System
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.IO.Path

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reads the stream's viewer and comment counts into the status bar, opens a socket to the
    ''' comment server named in the player status, asks for recent comments and then reads until the
    ''' server closes, a stop flag is set or the worker is cancelled.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' Static keeps the cookie for a later start of this worker without a stop in between.
        Static cookie As System.Net.Cookie
        Try

            ' The cookie is read only while Get_cookie2 is 0. It is set to 1 below, and the stop
            ' button sets it back to 0.
            If Get_cookie2 = 0 Then
                Dim browsers As BrowserType
                ' The combo's SelectedIndex is cast straight to BrowserType, so the order of its
                ' items must match the order of that enumeration.
                browsers = browser_ComboBox.SelectedIndex
                Dim getter As ICookieGetter = CookieGetter.CreateInstance(browsers)
                If getter.Status.IsAvailable = False Then
                    MessageBox.Show("ブラウザが確認できませんでした。")
                    Exit Sub
                End If
                Dim cookies As System.Net.CookieCollection = getter.GetCookieCollection(New Uri("http://live.nicovideo.jp/"))
                cookie = cookies.Item("user_session")
            End If
            Get_cookie2 = 1
            Dim live As String
            Dim Cli As New System.Net.WebClient
            Cli.Headers.Add("Cookie", "user_session=" + cookie.Value)
            Dim EncodeGet As System.Text.Encoding = System.Text.Encoding.UTF8
            live = lv_TextBox.Text


            Dim Dlfile As Byte() = Cli.DownloadData("http://live.nicovideo.jp/api/getplayerstatus?v=" + live)
            Dim mm As String
            mm = EncodeGet.GetString(Dlfile)
            ' U+FEFF, the byte order mark, is kept as a character by GetString. It is removed so
            ' that nothing comes before the XML declaration.
            mm = mm.Replace(ChrW(65279), "")
            Dim commentXDoc As XDocument = XDocument.Parse(mm)
            ' Each value is the first matching element's text. Text that is not numeric throws,
            ' and the outer Catch handles it.
            Dim watchCount As Integer = commentXDoc.Descendants("stream").Descendants("watch_count").Value
            Dim commentCount As Integer = commentXDoc.Descendants("stream").Descendants("comment_count").Value
            Dim threadid As Integer = commentXDoc.Descendants("ms").Descendants("thread").Value
            Dim port As Integer = commentXDoc.Descendants("ms").Descendants("port").Value
            Dim addr As String = commentXDoc.Descendants("ms").Descendants("addr").Value
            Dim watchCountText As String
            ' Example: 12345 becomes "12,345 " with a trailing space.
            watchCountText = String.Format("{0:#,0} ", watchCount)
            Dim commentCountText As String
            commentCountText = String.Format("{0:#,0} ", commentCount)
            Me.Invoke(Sub()
                          ToolStripStatusLabel4.Text = watchCountText
                          ToolStripStatusLabel6.Text = commentCountText
                      End Sub)
            Dim pending As String = ""

            Dim kakoIndex As Integer
            kakoIndex = kako_kome_ComboBox.SelectedIndex
            Dim threadTag As String = ""
            ' Indexes 0 to 3 choose res_from -1, -10, -50 or -100. Any other index leaves threadTag
            ' empty.
            Select Case kakoIndex
                Case 0
                    ' The trailing space is needed: its byte is overwritten with the null
                    ' terminator after encoding, so the tag itself stays whole. The same holds for
                    ' the other three cases.
                    threadTag = String.Format("<thread thread=""{0}"" version=""20061206"" res_from=""-1"" /> ", threadid)
                Case 1
                    threadTag = String.Format("<thread thread=""{0}"" version=""20061206"" res_from=""-10"" /> ", threadid)
                Case 2
                    threadTag = String.Format("<thread thread=""{0}"" version=""20061206"" res_from=""-50"" /> ", threadid)
                Case 3
                    threadTag = String.Format("<thread thread=""{0}"" version=""20061206"" res_from=""-100"" /> ", threadid)
            End Select
            Dim tc As Net.Sockets.TcpClient = New Net.Sockets.TcpClient(addr, port)
            'サーバーから送られたデータを受信するためのNetworkStreamを取得する
            Dim ns As System.Net.Sockets.NetworkStream = tc.GetStream()
            'データを送信する
            'System.Text.Encodingを使用して送信する
            Dim sendBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(threadTag)
            'This protocol is end with null.
            sendBytes(sendBytes.Length - 1) = 0
            'データを送信する
            ns.Write(sendBytes, 0, sendBytes.Length)

            'サーバーから送られたデータを受信する
            ' One decoder for the whole connection keeps the bytes of a character split across two
            ' reads until the rest arrives.
            Dim dec As System.Text.Decoder = System.Text.Encoding.UTF8.GetDecoder()
            Do
                ' New Byte(2048) gives an upper bound of 2048, which is 2049 bytes.
                Dim resBytes As Byte() = New Byte(2048) {}
                Dim resSize As Integer = ns.Read(resBytes, 0, resBytes.Length)
                '受信したデータが0バイトの時は、切断されたと判断
                If resSize = 0 Then
                    tc.Close()
                    Exit Sub
                End If

                '受信したデータを文字列に変換
                Dim chars As Char() = New Char(resSize) {}
                Dim resMsg As String = New String(chars, 0, dec.GetChars(resBytes, 0, resSize, chars, 0))
                ' A piece held over from the previous read is put in front, so a chat split across
                ' two reads is joined again.
                resMsg = pending + resMsg
                pending = ""
                'This protocol is end with null, so use split.
                Dim msgs As String() = resMsg.Split(New String() {vbNullChar}, StringSplitOptions.RemoveEmptyEntries)
                For Each msg As String In msgs
                    If msg.StartsWith("<chat") AndAlso msg.EndsWith("</chat>") Then
                        OnReceiveChat(msg)
                    ElseIf msg.StartsWith("<thread resultcode=") Then
                        ' 何もしない
                    ElseIf msg.StartsWith("<view_counter") Then
                        ' 何もしない
                    ElseIf Not msg.Contains("</chat>") Then
                        ' Only the latest piece without "</chat>" is kept. It is joined to the
                        ' start of the next read.
                        pending = msg
                    Else
                        'ignore wrong message
                    End If
                Next
                ' The stop flag is only checked after a read returns, so a stop takes effect once
                ' the server sends more data or closes the socket.
                If teishi = 1 Then
                    teishi = 0
                    Cli.Dispose()
                    tc.Close()
                    ns.Close()
                    e.Cancel = True
                    Exit Sub
                End If
                If Me.BackgroundWorker2.CancellationPending Then
                    tc.Close()
                    e.Cancel = True
                    Return
                End If
            Loop While ns.CanRead = True
        Catch ix As Exception
            ' Any failure, including a missing user_session cookie or a dropped connection, ends
            ' the read with this message.
            MsgBox("コメント取得中に何らかのエラーが発生しました。")
        End Try
    End Sub

    ''' <summary>
    ''' Runs only for all-digit user IDs. It reads the user's page for an avatar URL and a nickname
    ''' and caches the nickname both ways. WebException is swallowed; other exceptions reach the
    ''' caller.
    ''' </summary>
    Private Sub userid()
        Try
            Dim browser As BrowserType
            browser = browser_ComboBox.SelectedIndex
            If IsDigit(commentUserID) = True Then
                usid = commentUserID
                Dim getter As ICookieGetter = CookieGetter.CreateInstance(browser)

                If getter.Status.IsAvailable = False Then
                    MessageBox.Show("ブラウザが確認できませんでした。")
                    Exit Sub
                End If
                Dim cookies As System.Net.CookieCollection = getter.GetCookieCollection(New Uri("http://live.nicovideo.jp/"))
                Dim cookie As System.Net.Cookie = cookies.Item("user_session")
                Dim userGetNicknameClient As New System.Net.WebClient
                userGetNicknameClient.Headers.Add("Cookie", "user_session=" + cookie.Value)
                Dim EncodeGet As System.Text.Encoding = System.Text.Encoding.UTF8
                Dim Dlfile As Byte() = userGetNicknameClient.DownloadData("http://www.nicovideo.jp/user/" & commentUserID)
                Dim text As String = EncodeGet.GetString(Dlfile)
                userGetNicknameClient.Dispose()
                Dim reo As RegexOptions = RegexOptions.Singleline Or RegexOptions.IgnoreCase
                ' The non-greedy group captures the src of the first img tag right after
                ' accountFace">.
                Dim faceRegex As Regex = New Regex("accountFace"">" & "<img src=""(.*?)""", reo)

                Dim faceMatch As Match = faceRegex.Match(text)
                If faceMatch.Success Then
                    Dim groups As GroupCollection = faceMatch.Groups
                    kao_url = groups.Item(1).Value
                Else
                    ' When no avatar is found, kao_url holds the user ID itself.
                    kao_url = commentUserID
                End If
                ' A cached nickname skips the second match, but the page is still downloaded and
                ' the avatar re-read on every call.
                If dict.ContainsKey(commentUserID) Then
                Else
                    Dim nameRegex As Regex = New Regex("<strong>" & "(.*?)" & "</strong>", reo)

                    Dim nameMatch As Match = nameRegex.Match(text)
                    Dim nickname As String
                    If nameMatch.Success Then
                        Dim groups2 As GroupCollection = nameMatch.Groups
                        nickname = groups2.Item(1).Value
                    Else
                        nickname = commentUserID
                    End If
                    dict.Item(commentUserID) = nickname
                    ' If two IDs share a nickname, the later ID replaces the earlier one in dict2.
                    dict2.Item(nickname) = commentUserID
                End If
            End If
        Catch ex As System.Net.WebException
        End Try


    End Sub
    ''' <summary>
    ''' True only for a non-empty string made entirely of characters matching [0-9]. "" and Nothing
    ''' give False because Len is 0.
    ''' </summary>
    Private Function IsDigit(ByVal Value As String) As Boolean

        IsDigit = (Len(Value) <> 0)
        For i As Long = 1 To Len(Value)
            If Not Mid$(Value, i, 1) Like "[0-9]" Then
                IsDigit = False
                Exit For
            End If
        Next i
    End Function
    ''' <summary>
    ''' Keeps the newest row in view unless the mouse is over the grid. With no rows the index is
    ''' -1, which throws, and the exception is swallowed.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try
            If downup = 0 Then
                DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown
        ' A right-click on a column header has row index -1 and selects nothing.
        If e.Button = System.Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 Then

            ' Right-click leaves exactly one row selected, so the copy menu acts on the row under
            ' the cursor.
            DataGridView1.ClearSelection()
            DataGridView1.Rows(e.RowIndex).Selected = True
            DataGridView1.DefaultCellStyle.SelectionBackColor = Color.LightGreen
        End If
    End Sub

    Private Sub DataGridView1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.MouseEnter
        downup = 1
    End Sub

    Private Sub DataGridView1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.MouseLeave
        downup = 0
    End Sub
    ''' <summary>
    ''' Same flow as BackgroundWorker2 but for past comments. It always re-reads the cookie, always
    ''' asks for res_from -1000 and hands chats to OnReceiveChat2. The two flags below or the stop
    ''' button's CancelAsync stop it.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        Dim comentcount As String
        Dim getter As ICookieGetter
        Dim cookies As System.Net.CookieCollection

        Try
            Dim browsers As BrowserType
            browsers = browser_ComboBox.SelectedIndex
            getter = CookieGetter.CreateInstance(browsers)
            If getter.Status.IsAvailable = False Then
                MessageBox.Show("ブラウザが確認できませんでした。")
                Exit Sub
            End If
            cookies = getter.GetCookieCollection(New Uri("http://live.nicovideo.jp/"))
            Dim cookie As System.Net.Cookie = cookies.Item("user_session")

            Dim live As String
            Dim Cli As New System.Net.WebClient
            Cli.Headers.Add("Cookie", "user_session=" + cookie.Value)
            Dim EncodeGet As System.Text.Encoding = System.Text.Encoding.UTF8
            live = lv_TextBox.Text


            Dim Dlfile As Byte() = Cli.DownloadData("http://live.nicovideo.jp/api/getplayerstatus?v=" + live)
            Dim mm As String
            mm = EncodeGet.GetString(Dlfile)
            mm = mm.Replace(ChrW(65279), "")
            Dim commentXDoc As XDocument = XDocument.Parse(mm)
            Dim watchCount As Integer = commentXDoc.Descendants("stream").Descendants("watch_count").Value
            Dim commentCount As Integer = commentXDoc.Descendants("stream").Descendants("comment_count").Value
            Dim threadid As Integer = commentXDoc.Descendants("ms").Descendants("thread").Value
            Dim port As Integer = commentXDoc.Descendants("ms").Descendants("port").Value
            Dim addr As String = commentXDoc.Descendants("ms").Descendants("addr").Value
            Dim watchCountText As String
            watchCountText = String.Format("{0:#,0} ", watchCount)
            comentcount = String.Format("{0:#,0} ", commentCount)

            Me.Invoke(Sub()
                          ToolStripStatusLabel4.Text = watchCountText
                          ToolStripStatusLabel6.Text = comentcount
                      End Sub)
            Dim pending As String = ""

            Dim threadTag As String

            threadTag = String.Format("<thread thread=""{0}"" version=""20061206"" res_from=""-1000"" /> ", threadid)

            Dim tc As Net.Sockets.TcpClient = New Net.Sockets.TcpClient(addr, port)
            'サーバーから送られたデータを受信するためのNetworkStreamを取得する
            Dim ns As System.Net.Sockets.NetworkStream = tc.GetStream()
            'データを送信する
            'System.Text.Encodingを使用して送信する
            Dim sendBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(threadTag)
            'This protocol is end with null.
            sendBytes(sendBytes.Length - 1) = 0
            'データを送信する
            ns.Write(sendBytes, 0, sendBytes.Length)

            'サーバーから送られたデータを受信する
            Dim dec As System.Text.Decoder = System.Text.Encoding.UTF8.GetDecoder()
            Do
                Dim resBytes As Byte() = New Byte(2048) {}
                Dim resSize As Integer = ns.Read(resBytes, 0, resBytes.Length)
                '受信したデータが0バイトの時は、切断されたと判断
                If resSize = 0 Then
                    tc.Close()
                    Exit Sub
                End If

                '受信したデータを文字列に変換
                Dim chars As Char() = New Char(resSize) {}
                Dim resMsg As String = New String(chars, 0, dec.GetChars(resBytes, 0, resSize, chars, 0))
                resMsg = pending + resMsg
                pending = ""
                'This protocol is end with null, so use split.
                Dim msgs As String() = resMsg.Split(New String() {vbNullChar}, StringSplitOptions.RemoveEmptyEntries)
                For Each msg As String In msgs
                    If msg.StartsWith("<chat") AndAlso msg.EndsWith("</chat>") Then
                        OnReceiveChat2(msg)
                    ElseIf msg.StartsWith("<thread resultcode=") Then
                        ' 何もしない
                    ElseIf msg.StartsWith("<view_counter") Then
                        ' 何もしない
                    ElseIf Not msg.Contains("</chat>") Then
                        pending = msg
                    Else
                        'ignore wrong message
                    End If
                Next
                ' Either flag ends this loop, and only the flag that fired is reset.
                If kako_teishi = 1 Then
                    kako_teishi = 0
                    Cli.Dispose()
                    tc.Close()
                    ns.Close()
                    e.Cancel = True
                    Exit Sub
                End If
                If teishi = 1 Then
                    teishi = 0
                    Cli.Dispose()
                    tc.Close()
                    ns.Close()
                    e.Cancel = True
                    Exit Sub
                End If
                ' teishi is shared with the live reader, which may have reset it first.
                If Me.BackgroundWorker3.CancellationPending Then
                    tc.Close()
                    e.Cancel = True
                    Return
                End If
            Loop While ns.CanRead
        Catch ix As Exception
            MsgBox("コメント取得中に何らかのエラーが発生しました。")
        End Try
    End Sub
    Private Sub coment_TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles coment_TextBox.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' RunWorkerAsync throws while the worker is busy, and the Catch discards it, so
                ' pressing Enter during a send does nothing.
                BackgroundWorker1.RunWorkerAsync()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub coment_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles coment_TextBox.KeyPress
        ' [Enter]キーは、ビープ音を鳴らすため、入力を無効とする。
        If e.KeyChar = Chr(Keys.Enter) OrElse e.KeyChar = Chr(Keys.Escape) Then
            ' Escape is suppressed here as well.
            e.Handled = True
        End If
    End Sub
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        gyou_tsuika = 1
    End Sub
    ''' <summary>
    ''' Resets kako_kaishi and Get_cookie2 so the next start reads the cookie again and the past-log
    ''' worker can run again. MCI needs stop before close for aliasName.
    ''' </summary>
    Private Sub teishi_Button_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        teishi = 1
        kako_kaishi = 0
        BackgroundWorker1.CancelAsync()
        BackgroundWorker2.CancelAsync()
        BackgroundWorker3.CancelAsync()
        BackgroundWorker4.CancelAsync()
        Get_cookie = 0
        Get_cookie2 = 0
        unei_CheckBox.Enabled = False
        rai_ruu_Timer.Stop()
        Timer1.Stop()
        Timer2.Stop()
        Dim command As String
        command = "stop " & aliasName : mciSendString(command, Nothing, 0, System.IntPtr.Zero)

        command = "close " & aliasName : mciSendString(command, Nothing, 0, System.IntPtr.Zero)
    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim clickedColumn As DataGridView = CType(sender, DataGridView)
        If clickedColumn.Columns(e.ColumnIndex).Name = "Column2" Then
            linkc = DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            user_page()

            Dim cell As DataGridViewLinkCell = CType(clickedColumn(e.ColumnIndex, e.RowIndex), DataGridViewLinkCell)

            '訪問されたセルに設定する
            cell.LinkVisited = True
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            Dim chikuranForm As New chikuran

            chikuranForm.Show()
        Else
            ' Closes the chikuran windows still open, whichever other windows are open too.
            For Each chikuranForm As chikuran In Application.OpenForms.OfType(Of chikuran)().ToArray()
                chikuranForm.Close()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Refreshes only the two counts. Parse and network errors are silent, but an unavailable
    ''' browser shows a message box on every tick.
    ''' </summary>
    Private Sub rai_ruu_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rai_ruu_Timer.Tick
        Dim comentcount As Integer
        Dim comentcount2 As String


        Try
            Dim browsers As BrowserType
            browsers = browser_ComboBox.SelectedIndex
            Dim getter As ICookieGetter = CookieGetter.CreateInstance(browsers)
            If getter.Status.IsAvailable = False Then
                MessageBox.Show("ブラウザが確認できませんでした。")
                Exit Sub
            End If

            Dim cookies As System.Net.CookieCollection = getter.GetCookieCollection(New Uri("http://live.nicovideo.jp/"))

            Dim cookie As System.Net.Cookie = cookies.Item("user_session")


            Dim Cli As New System.Net.WebClient
            Cli.Headers.Add("Cookie", "user_session=" + cookie.Value)
            Dim EncodeGet As System.Text.Encoding = System.Text.Encoding.UTF8
            Dim live As String
            live = lv_TextBox.Text


            Dim Dlfile As Byte() = Cli.DownloadData("http://live.nicovideo.jp/api/getplayerstatus?v=" + live)
            Dim mm As String
            mm = EncodeGet.GetString(Dlfile)
            mm = mm.Replace(ChrW(65279), "")

            Dim commentXDoc As XDocument = XDocument.Parse(mm)
            Dim watchCount As Integer = commentXDoc.Descendants("stream").Descendants("watch_count").Value
            comentcount = commentXDoc.Descendants("stream").Descendants("comment_count").Value
            Dim watchCountText As String
            watchCountText = String.Format("{0:#,0} ", watchCount)
            comentcount2 = String.Format("{0:#,0} ", comentcount)


            ToolStripStatusLabel4.Text = watchCountText
            ToolStripStatusLabel6.Text = comentcount2


        Catch ex As Exception

        End Try

    End Sub
    Private Sub pure_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pure_CheckBox.CheckedChanged

        If pure_CheckBox.Checked = True Then
            commentText = ""
        End If

    End Sub
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing


        ' The browser index is kept through combox_no_TextBox so it is saved with the other
        ' settings.
        combox_no_TextBox.Text = browser_ComboBox.SelectedIndex
        XmlSerialize(koteFileName, ht3)


        ' FileMode.Create overwrites any existing koteColorFileName.
        Using fs As FileStream = New FileStream(koteColorFileName, FileMode.Create)
            Converter.Serialize(fs, kote_color)
        End Using


    End Sub


    Private Sub CSV形式で保存SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSV形式で保存SToolStripMenuItem.Click
        SaveToCsv(DataGridView1)
    End Sub

    Private Sub 幸村のバージョン情報YToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 幸村のバージョン情報YToolStripMenuItem.Click

        Dim aboutBox As New AboutBox1
        aboutBox.ShowDialog()

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' come_select is set before the worker starts. If a send is still running, RunWorkerAsync
        ' throws and that send is cancelled instead. Button4 and Button5 work the same way with 2
        ' and 3.
        come_select = 1
        Try
            BackgroundWorker1.RunWorkerAsync()
        Catch exp As Exception
            If BackgroundWorker1.IsBusy = True Then
                BackgroundWorker1.CancelAsync()
            End If


        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        come_select = 2
        Try
            BackgroundWorker1.RunWorkerAsync()
        Catch exp As Exception
            If BackgroundWorker1.IsBusy = True Then
                BackgroundWorker1.CancelAsync()
            End If


        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        come_select = 3
        Try
            BackgroundWorker1.RunWorkerAsync()
        Catch exp As Exception
            If BackgroundWorker1.IsBusy = True Then
                BackgroundWorker1.CancelAsync()
            End If


        End Try
    End Sub

    ''' <summary>
    ''' Columns are appended to the dtg field, so dtg must not already hold these names; a second
    ''' call adds them again, and DataTable rejects duplicate names. Cell values are added in column
    ''' order.
    ''' </summary>
    Private Function GetDataTable() As DataTable
        Dim columns As DataGridViewColumnCollection = DataGridView2.Columns
        For Each column As DataGridViewColumn In columns
            If column.ValueType IsNot Nothing Then
                dtg.Columns.Add(column.Name, column.ValueType)
            Else
                dtg.Columns.Add(column.Name)
            End If
        Next

        Dim rows As DataGridViewRowCollection = DataGridView2.Rows
        For Each row As DataGridViewRow In rows

            Dim list As List(Of Object) = New List(Of Object)
            For Each cell As DataGridViewCell In row.Cells
                list.Add(cell.Value)
            Next

            dtg.Rows.Add(list.ToArray())
        Next

        Return dtg
    End Function

    Private Sub 設定SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定SToolStripMenuItem.Click
        Dim dlg As New Settei() 'ダイアログの新規作成
        dlg.ShowDialog(Me)
        dlg.Dispose()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim dlg As New kote() 'ダイアログの新規作成
        dlg.ShowDialog(Me)
        dlg.Dispose()
    End Sub
    ''' <summary>
    ''' The order follows Hashtable enumeration, not insertion. For an empty table, ary(-1) is a
    ''' zero-length array.
    ''' </summary>
    Public Shared Function ConvertHashtableToArray(ByVal ht As Hashtable) As DictionaryEntry()
        'Hashtableの要素数の分の配列を作成
        Dim ary(ht.Count - 1) As DictionaryEntry
        Dim i As Integer = 0

        Dim de As DictionaryEntry
        For Each de In ht
            ary(i) = de
            i += 1
        Next
        Return ary
    End Function
    Public Shared Function ConvertArrayToHashtable(ByVal ary As DictionaryEntry()) As Hashtable
        '配列のサイズで初期化
        Dim ht As New Hashtable(ary.Length)

        Dim de As DictionaryEntry
        For Each de In ary
            ' Add throws on a repeated key, so a file holding the same key twice fails to load.
            ht.Add(de.Key, de.Value)
        Next

        Return ht
    End Function
    ''' <summary>
    ''' XmlSerializer cannot handle a Hashtable, which implements IDictionary, so the table is
    ''' written as a DictionaryEntry array. FileMode.Create truncates an existing file.
    ''' </summary>
    Public Shared Sub XmlSerialize(ByVal fileName As String, _
    ByVal ht As Hashtable)
        'HashtableをDictionaryEntryの配列にする
        Dim ary As DictionaryEntry() = ConvertHashtableToArray(ht)

        'XmlSerializerオブジェクトを作成
        '型を指定してシリアル化ができるようにする
        Dim serializer As New XmlSerializer( _
            GetType(DictionaryEntry()))
        'ファイルを開く
        Dim fs As New FileStream(fileName, FileMode.Create)
        'シリアル化し、XMLファイルに保存する
        serializer.Serialize(fs, ary)
        '閉じる
        fs.Close()
    End Sub
    Public Shared Function XmlDeserialize(ByVal fileName As String) As Hashtable
        'XmlSerializerオブジェクトを作成
        Dim serializer As New XmlSerializer( _
            GetType(DictionaryEntry()))
        'ファイルを開く
        Dim ary As DictionaryEntry()
        Using fs As New FileStream(fileName, FileMode.Open)
            'XMLファイルから読み込み、逆シリアル化する
            ary = CType(serializer.Deserialize(fs), DictionaryEntry())
        End Using

        Dim ht As Hashtable = ConvertArrayToHashtable(ary)

        Return ht
    End Function

    Private Sub コメントのコピーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles コメントのコピーToolStripMenuItem.Click
        For Each r As DataGridViewRow In DataGridView1.SelectedRows
            Dim copytext As String
            ' Cell index 3 is the value that gets copied. Each SetText replaces the clipboard, so
            ' with several rows selected only the last one remains.
            copytext = Convert.ToString(DataGridView1.Rows(r.Index).Cells(3).Value)
            Clipboard.SetText(copytext)
        Next

    End Sub

    Private Sub 閉じるCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 閉じるCToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub 過去ログ取得LToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 過去ログ取得LToolStripMenuItem.Click
        If 過去ログ取得LToolStripMenuItem.Checked = True Then

            ' The progress bar is shown only the first time the menu is used, because kakorog is
            ' set to 1 at the end.
            If kakorog = 0 Then
                ProgressBar1.Visible = True

            End If
            DataGridView2.Visible = True
            ' Split layout: DataGridView2 takes y 171 to 331 and DataGridView1 takes y 340 to 551.
            ' Unchecked, DataGridView1 fills 171 plus 380, also ending at 551.
            DataGridView1.Size = New System.Drawing.Size(699, 211)
            DataGridView1.Location = New System.Drawing.Point(12, 340)
            DataGridView2.RowHeadersVisible = False
            DataGridView2.Size = New System.Drawing.Size(699, 160)
            DataGridView2.Location = New System.Drawing.Point(12, 171)
            DataGridView2.AllowUserToAddRows = False
            DataGridView2.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            ' The past-log worker starts only once until the stop button sets kako_kaishi back to 0.
            If kako_kaishi = 0 Then
                ' A new reading starts from an empty table and count, not the last programme's.
                dt5.Rows.Clear()
                kako_kensuu = 0
                BackgroundWorker3.RunWorkerAsync()
                kako_kaishi = 1
            End If
        Else

            ProgressBar1.Visible = False
            DataGridView2.Visible = False
            DataGridView1.Size = New System.Drawing.Size(699, 380)
            DataGridView1.Location = New System.Drawing.Point(12, 171)
            ' While hidden, DataGridView2 is shrunk to 50 by 50 and moved out of the way.
            DataGridView2.Size = New System.Drawing.Size(50, 50)
            DataGridView2.Location = New System.Drawing.Point(586, 486)

        End If

        kakorog = 1
    End Sub

End Class
