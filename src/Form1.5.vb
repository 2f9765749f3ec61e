' Handles the main window's menu, toolbar and checkbox events, and most tool and settings windows
' open modally and are disposed once they close. The start button clears the comment grid, trims
' the broadcast ID, fetches cookies and broadcast details, then starts a background worker and the
' polling timer. The stop button raises the teishi flag, requests cancellation of the four
' workers, stops the timers, closes the MCI audio alias and then the viewer window. uneikome
' fetches a token and posts either the composed text or a quoted reply. xHashTable lets a
' Hashtable of string pairs pass through XmlSerializer as Entry elements.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.Net
Imports System.IO
Imports System.Drawing.Bitmap
Imports System.Text
Imports System.Xml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Runs on every addition, so the grid layout is reapplied each time rows arrive; it needs at
    ''' least six columns to exist. Clearing CurrentCell leaves no cell selected as new rows come
    ''' in.
    ''' </summary>
    Private Sub DataGridView2_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded
        DataGridView2.CurrentCell = Nothing
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.Columns(0).Width = 60
        DataGridView2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView2.Columns(1).Width = 90
        DataGridView2.Columns(2).Width = 60
        DataGridView2.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView2.Columns(3).Width = 300
        DataGridView2.Columns(3).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView2.Columns(4).Width = 100
        DataGridView2.Columns(5).Width = 54
        
    End Sub
    ''' <summary>
    ''' A form shown with ShowDialog is not disposed when it closes, so each handler that opens a
    ''' dialog disposes it after ShowDialog returns.
    ''' </summary>
    Private Sub コメゲッターToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles コメゲッターToolStripMenuItem.Click
        Dim onecome1 As New onecome
        onecome1.ShowDialog(Me)
        onecome1.Dispose()
    End Sub

    Private Sub NG登録ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NG登録ToolStripMenuItem.Click
        Dim nglist1 As New nglist
        nglist1.ShowDialog(Me)
        nglist1.Dispose()
    End Sub

    Private Sub ＮＧ解除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ＮＧ解除ToolStripMenuItem.Click
        Dim nglist21 As New nglist2
        nglist21.ShowDialog(Me)
        nglist21.Dispose()
    End Sub

    Private Sub window_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles window_CheckBox.CheckedChanged
        ' TopMost follows the checkbox in both directions, so unchecking releases the window from
        ' the top.
        If window_CheckBox.Checked Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub

    Private Sub ヘルプHToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ヘルプHToolStripMenuItem1.Click
        burauza("http://help.example/")
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

    End Sub

    ''' <summary>
    ''' unei, tokumei and bsp act as one exclusive choice. Unchecking one checks nothing else, so
    ''' all three can be off. Clearing the others raises their handlers, but each acts only when its
    ''' box is checked, so the calls do not loop.
    ''' </summary>
    Private Sub unei_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unei_CheckBox.CheckedChanged
        If unei_CheckBox.Checked Then
            tokumei_CheckBox.Checked = False
            bsp_CheckBox.Checked = False
        End If
    End Sub

    Private Sub tokumei_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tokumei_CheckBox.CheckedChanged
        If tokumei_CheckBox.Checked Then
            unei_CheckBox.Checked = False
            bsp_CheckBox.Checked = False
        End If
    End Sub

    
    Private Sub ツールTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ツールTToolStripMenuItem.Click

    End Sub
    ''' <summary>
    ''' Sends two blocking GET requests on the calling thread, both with the shared m_cc cookie
    ''' container. The token request must finish first because the post carries it. A failure in
    ''' GetResponse is not caught here and reaches the caller.
    ''' </summary>
    Private Sub uneikome()
        Dim req As HttpWebRequest
        Dim res As System.Net.WebResponse
        Dim st As System.IO.Stream
        Dim sr As System.IO.StreamReader
        Dim TEXT As String
        Dim token As String
        Dim REX As String
        Dim option1 As System.Text.RegularExpressions.RegexOptions
        Dim RX As System.Text.RegularExpressions.Regex
        Dim ms As System.Text.RegularExpressions.Match
        option1 = System.Text.RegularExpressions.RegexOptions.IgnoreCase Or _
             System.Text.RegularExpressions.RegexOptions.Singleline
        ' The host token is taken from the publish-status reply. If it is missing, token is empty
        ' and the post is still sent with an empty token.
        REX = "<token>(.*?)</token>"
        Dim urlw As String = "http://live.nicovideo.jp/api/getpublishstatus?v=" & lv_TextBox.Text
        req = CType(HttpWebRequest.Create(urlw), HttpWebRequest)
        req.CookieContainer = m_cc
        res = req.GetResponse
        st = res.GetResponseStream()
        sr = New System.IO.StreamReader(st, System.Text.Encoding.UTF8)
        TEXT = sr.ReadToEnd()
        sr.Close()
        st.Close()
        RX = New System.Text.RegularExpressions.Regex(REX, option1)
        ms = RX.Match(TEXT)
        If ms.Success Then
            token = ms.Groups(1).Value
        Else
            token = "" 'デフォルトの値を代入
        End If
        Dim uneicome As String = ""
        ' With jikakunin at 0 the composed comtext is sent. Otherwise a reply is built: comeno
        ' "12" and jicome "hi" give ">>12さん hi", and both reply fields are reset afterwards.
        If jikakunin = 0 Then
            uneicome = "http://watch.live.nicovideo.jp/api/broadcast/" & lv_TextBox.Text & "?body=" & Uri.EscapeDataString(comtext) & "&token=" & token

        Else
            uneicome = "http://watch.live.nicovideo.jp/api/broadcast/" & lv_TextBox.Text & "?body=" & Uri.EscapeDataString(">>" & comeno & "さん " & jicome) & "&token=" & token
            jicome = 0
            comeno = ""
        End If

        Dim req3 As HttpWebRequest
        Dim res3 As System.Net.WebResponse
        Dim st3 As System.IO.Stream
        Dim sr3 As System.IO.StreamReader

        ' The body of the post's response is read and then dropped; only whether the request
        ' completes matters here.
        req3 = CType(HttpWebRequest.Create(uneicome), HttpWebRequest)

        req3.CookieContainer = m_cc
        res3 = req3.GetResponse
        st3 = res3.GetResponseStream()
        sr3 = New System.IO.StreamReader(st3, System.Text.Encoding.UTF8)
        sr3.ReadToEnd()
        sr3.Close()
        st3.Close()

    End Sub

    Private Sub Twitter投稿WToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Twitter投稿WToolStripMenuItem.Click
        Dim myForm As New twitter
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
    End Sub

    Private Sub 自動応答JToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 自動応答JToolStripMenuItem.Click
        Dim jidouautou1 As New jidouautou
        jidouautou1.ShowDialog(Me)
        ' The replies that kome_hyouji() searches are the ones just edited and saved, without the
        ' grid's unfinished new row.
        DataGridView3.DataSource = jidouautou1.ds.商品リスト.Copy()
        jidouautou1.Dispose()
    End Sub
    ''' <summary>
    ''' Queues commentText for speech. When either bou_Label or the settings form's combo_Label
    ''' reads "0", the client's default voice is used. Otherwise bou_Label gives the voice type and
    ''' bou_Label2 to bou_Label4 give the three numeric arguments. Integer.Parse throws if any label
    ''' holds non-numeric text. Using disposes the client after each comment.
    ''' </summary>
    Private Sub bouyomi()
        Using bcc As New FNF.Utility.BouyomiChanClient()
            If bou_Label.Text = "0" Or bouyomichan.combo_Label.Text = "0" Then
                bcc.AddTalkTask(commentText)
            Else
                Dim vo1 As Integer
                Dim vo2 As Integer
                Dim vo3 As Integer
                Dim vo4 As Integer

                vo1 = Integer.Parse(bou_Label.Text)
                vo2 = Integer.Parse(bou_Label2.Text)
                vo3 = Integer.Parse(bou_Label3.Text)
                vo4 = Integer.Parse(bou_Label4.Text)
                bcc.AddTalkTask(commentText, vo2, vo3, vo4, CType(vo1, FNF.Utility.VoiceType))
            End If
        End Using
    End Sub

    Private Sub 棒読みちゃん設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 棒読みちゃん設定ToolStripMenuItem.Click
        Dim boyomi1 As New bouyomichan
        boyomi1.ShowDialog(Me)
        boyomi1.Dispose()
    End Sub
    Private Sub eizou_start()
        ' eizou is set before the viewer is created, and kakunin is set only after Show.
        If RadioButton1.Checked Then
            eizou = 0
        Else
            eizou = 1
        End If
        objForm = New Frm_View
        objForm.Show()
        objForm.kakunin = 1
    End Sub
    Private Sub lv_TextBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv_TextBox.Click
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' A network failure in cookie_shutoku or housou_jyouhou is shown; any other exception is
        ' swallowed. Either skips the worker and timer starts that follow.
        Try
            ' The row count is read once when the loop starts, and every RemoveAt(0) shifts the
            ' remaining rows up. With three rows, index 0 is removed three times and the grid ends
            ' empty.
            If DataGridView1.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To DataGridView1.Rows.Count - 1
                    DataGridView1.Rows.RemoveAt(0)
                Next
            End If
            ' The trimmed ID is in place before cookie_shutoku and housou_jyouhou run.
            lv_TextBox.Text = Trim(lv_TextBox.Text)
            cookie_shutoku()
            housou_jyouhou()
            BackgroundWorker2.RunWorkerAsync()
            rai_ruu_Timer.Start()
        Catch ex As WebException
            MsgBox("番組情報の取得中に何らかのエラーが発生しました。")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Each step runs in order, and an exception ends the sequence silently. CancelAsync only
        ' sets a request, so each worker stops only when it checks for it. If objForm was never
        ' created, Close throws last, after every other step has run.
        Try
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
            ' The MCI alias is stopped before it is closed.
            Dim cmd As String = "stop " & aliasName
            mciSendString(cmd, Nothing, 0, IntPtr.Zero)
            cmd = "close " & aliasName
            mciSendString(cmd, Nothing, 0, IntPtr.Zero)
            objForm.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub eizouhyouji_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eizouhyouji_CheckBox.CheckedChanged
        If eizouhyouji_CheckBox.Checked Then
            ' The viewer starts only while unei_CheckBox is enabled, and the stop button disables
            ' it.
            If unei_CheckBox.Enabled = True Then
                eizou_start()
            End If
        End If
    End Sub

    Private Sub bsp_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsp_CheckBox.CheckedChanged
        If bsp_CheckBox.Checked Then
            unei_CheckBox.Checked = False
            tokumei_CheckBox.Checked = False
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim setei1 As New Settei
        setei1.ShowDialog(Me)
        setei1.Dispose()
    End Sub

    ''' <summary>
    ''' Shown modeless, so the window is not disposed here and closes on its own.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        Dim wakutori1 As New wakutori()
        wakutori1.Show()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Dim myForm As New twitter
        myForm.ShowDialog(Me)
        myForm.Dispose()
    End Sub
    ''' <summary>
    ''' lv_focus makes the first click after focus is lost select the whole ID. Later clicks place
    ''' the caret normally until focus leaves again.
    ''' </summary>
    Private Sub lv_TextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv_TextBox.LostFocus
        lv_focus = 0
    End Sub

    Private Sub lv_TextBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lv_TextBox.MouseDown
        If lv_focus = 0 Then
            lv_TextBox.SelectAll()
            lv_focus = 1
        End If
    End Sub

    Private Sub 新規番組登録NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新規番組登録NToolStripMenuItem.Click
        Dim wakutori1 As New wakutori()
        wakutori1.Show()

    End Sub

    Public Delegate Sub SetDelegate()
End Class
''' <summary>
''' Adds XML serialization to Hashtable. Keys and values are written as text and read back as
''' strings.
''' </summary>
Public Class xHashTable
    Inherits Hashtable
    Implements System.Xml.Serialization.IXmlSerializable

    Public Sub New()
        MyBase.New()
    End Sub
    Public Function GetSchema() As System.Xml.Schema.XmlSchema _
        Implements System.Xml.Serialization.IXmlSerializable.GetSchema

        ' Returning Nothing is the usual answer for IXmlSerializable, so the serializer takes the
        ' layout from ReadXml and WriteXml.
        Return Nothing

    End Function

    Public Sub ReadXml(ByVal reader As System.Xml.XmlReader) _
        Implements System.Xml.Serialization.IXmlSerializable.ReadXml
        Dim keyString As String = String.Empty
        Dim valueString As String = String.Empty
        ' The key comes from the Entry start tag and the value from its text, and the pair is
        ' added at the Entry end tag. Reading stops at this table's own end element.
        Dim depth As Integer = reader.Depth
        Dim empty As Boolean = reader.IsEmptyElement
        While reader.Read() AndAlso reader.Depth > depth
            Select Case reader.NodeType
                Case XmlNodeType.Element
                    If (reader.Name = "Entry") Then
                        keyString = reader.GetAttribute("key")
                    End If
                Case XmlNodeType.Text
                    valueString = reader.Value
                Case XmlNodeType.EndElement
                    If (reader.Name = "Entry") Then
                        Me.Add(keyString, valueString)
                        keyString = String.Empty
                        valueString = String.Empty
                    End If
            End Select
        End While
        ' A non-empty wrapper leaves the reader on its end tag, and this Read moves past it so the
        ' serializer continues at the next sibling. For an empty wrapper, the loop's first Read
        ' has already moved past it.
        If Not empty Then reader.Read()
    End Sub

    Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter) _
        Implements System.Xml.Serialization.IXmlSerializable.WriteXml

        ' Entries are written in the Hashtable's enumeration order, not in insertion order. Each
        ' pair becomes <Entry key="...">value</Entry>, the form ReadXml expects.
        For Each Entry As DictionaryEntry In Me
            With writer
                .WriteStartElement("Entry")
                .WriteAttributeString("key", CType(Entry.Key, String))
                .WriteString(CType(Entry.Value, String))
                .WriteEndElement()
            End With
        Next

    End Sub
End Class
