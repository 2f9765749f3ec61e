' Sets up the main form when it loads: it sizes and aligns the comment grid's columns, turns on
' double buffering for two grids, and makes the four background workers cancellable. It then
' restores saved state from files: a kote table from XML, kote colours, an NG list into ListBox1,
' and the repcome.xml rows into DataGridView3. Each load has its own Try with an empty Catch, so a
' missing or unreadable file leaves that piece empty or unchanged and the form still opens.
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.Win32
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False

        DataGridView1.AllowUserToAddRows = False

        DataGridView1.Columns.Item(0).Width = 60
        DataGridView1.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns.Item(1).Width = 90
        DataGridView1.Columns.Item(2).Width = 60
        DataGridView1.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item(3).Width = 300
        DataGridView1.Columns.Item(3).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Column 3 wraps its text, so AllCells lets a row grow taller than the 50-pixel template
        ' to fit a long comment.
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        Dim gridType As Type = GetType(DataGridView)
        Dim pi As System.Reflection.PropertyInfo
        ' DoubleBuffered is a non-public property of DataGridView, so it can only be set through
        ' reflection; the same is done for DataGridView2 below.
        pi = gridType.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        pi.SetValue(DataGridView1, True, Nothing)

        Dim type2 As Type = GetType(DataGridView)
        Dim pi2 As System.Reflection.PropertyInfo
        pi2 = type2.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        pi2.SetValue(DataGridView2, True, Nothing)


        BackgroundWorker1.WorkerSupportsCancellation = True
        BackgroundWorker2.WorkerSupportsCancellation = True
        BackgroundWorker3.WorkerSupportsCancellation = True
        BackgroundWorker4.WorkerSupportsCancellation = True
        BackgroundWorker1.WorkerReportsProgress = True
        DataGridView1.RowTemplate.Height = 50

        'インターフェースの設定
        Dim imgcol As DataGridViewImageColumn
        imgcol = DataGridView1.Columns("Column7")
        ' Without this, a row with no image would show the image column's default placeholder
        ' picture instead of a blank cell.
        imgcol.DefaultCellStyle.NullValue = Nothing
        Me.Width = 746
        Try
            ' The text is converted to an index, so a non-numeric or out-of-range value throws, is
            ' swallowed, and the selection stays unchanged.
            browser_ComboBox.SelectedIndex = combox_no_TextBox.Text
        Catch ex As Exception

        End Try


        dt5.Columns.Add(New DataColumn("コメ番", GetType(String)))
        dt5.Columns.Add(New DataColumn("ユーザーＩＤ", GetType(String)))
        dt5.Columns.Add(New DataColumn("時間", GetType(String)))
        dt5.Columns.Add(New DataColumn("コメント", GetType(String)))
        dt5.Columns.Add(New DataColumn("情報", GetType(String)))
        dt5.Columns.Add(New DataColumn("画像", GetType(String)))

        DataGridView1.ContextMenuStrip = ContextMenuStrip1
        Try
            ' Each file has its own Try, so a missing or broken kote.xml does not stop the colours
            ' from loading.
            ht3 = XmlDeserialize(koteFileName)
        Catch ex As Exception

        End Try
        Try
            Using fs As FileStream = New FileStream(koteColorFileName, FileMode.Open)
                ' FileMode.Open throws if the file does not exist, so kote_color keeps its earlier
                ' value.
                kote_color = Converter.Deserialize(fs)
            End Using
        Catch ex As Exception

        End Try

        kako_kome_ComboBox.Items.Add("1")
        kako_kome_ComboBox.Items.Add("10")
        kako_kome_ComboBox.Items.Add("50")
        kako_kome_ComboBox.Items.Add("100")
        kako_kome_ComboBox.Text = kako_kome_ComboBox.Items.Item(0)

        If window_CheckBox.Checked = True Then
            Me.TopMost = True
        End If

        Try
            ListBox1.HorizontalScrollbar = True
            ListBox1.Items.Clear()
            ' Encoding.Default reads the file in the system's ANSI code page, and each line
            ' becomes one ListBox item. The list is cleared before the open, so a failed read
            ' leaves it empty.
            Dim sr As New StreamReader(ngFileName, System.Text.Encoding.Default)
            Do While sr.Peek() <> -1
                ListBox1.Items.Add(sr.ReadLine())
            Loop
            sr.Close()
        Catch ex As Exception

        End Try
        Try
            DataGridView3.DataSource = jidouautou.ds.商品リスト
            Dim curdir As String
            curdir = _
            My.Application.Info.DirectoryPath
            Dim path As String = curdir & "\repcome.xml"
            ' The path is fixed beside the executable, so without that file the grid stays bound
            ' to the table as it was.
            jidouautou.ds.商品リスト.ReadXml(path)
            ' Mono's grid shows no values for rows added after it was bound to an empty table, so it is
            ' bound again once the rows are in.
            DataGridView3.DataSource = Nothing
            DataGridView3.DataSource = jidouautou.ds.商品リスト
        Catch ex As Exception

        End Try

    End Sub
    Private Sub login()
    End Sub

End Class
