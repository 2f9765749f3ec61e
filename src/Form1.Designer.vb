Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CSV形式で保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.過去ログ取得LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.閉じるCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.設定TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.設定SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.自動応答JToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.棒読みちゃん設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ツールTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.コメゲッターToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Twitter投稿WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.新規番組登録NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.調査PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.幸村のバージョン情報YToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.lv_TextBox = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.browser_ComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.kako_kome_ComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.syashin_PictureBox = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.title_LinkLabel = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.housousya_LinkLabel = New System.Windows.Forms.LinkLabel
        Me.time_Label = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.eizouhyouji_CheckBox = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewLinkColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewImageColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NG登録ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ＮＧ解除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.コメントのコピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.coment_TextBox = New System.Windows.Forms.TextBox
        Me.kakikomi_Button = New System.Windows.Forms.Button
        Me.tokumei_CheckBox = New System.Windows.Forms.CheckBox
        Me.unei_CheckBox = New System.Windows.Forms.CheckBox
        Me.bsp_CheckBox = New System.Windows.Forms.CheckBox
        Me.TextBox_1 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBox_2 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.TextBox_3 = New System.Windows.Forms.TextBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.rai_ruu_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.sfdCsvFile = New System.Windows.Forms.SaveFileDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.combox_no_TextBox = New System.Windows.Forms.TextBox
        Me.gazou_no_CheckBox = New System.Windows.Forms.CheckBox
        Me.iyayo_CheckBox = New System.Windows.Forms.CheckBox
        Me.iyayohihyouji_CheckBox = New System.Windows.Forms.CheckBox
        Me.pure_CheckBox = New System.Windows.Forms.CheckBox
        Me.window_CheckBox = New System.Windows.Forms.CheckBox
        Me.hotaru2_CheckBox = New System.Windows.Forms.CheckBox
        Me.syuryou_music_time_TextBox = New System.Windows.Forms.TextBox
        Me.syoken_CheckBox = New System.Windows.Forms.CheckBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.mid_TextBox = New System.Windows.Forms.TextBox
        Me.encho_CheckBox = New System.Windows.Forms.CheckBox
        Me.kotenan2_CheckBox = New System.Windows.Forms.CheckBox
        Me.kote_no2_CheckBox = New System.Windows.Forms.CheckBox
        Me.kote_CheckBox = New System.Windows.Forms.CheckBox
        Me.jidououtou_CheckBox = New System.Windows.Forms.CheckBox
        Me.bouyomi_CheckBox = New System.Windows.Forms.CheckBox
        Me.tsugiwaku_CheckBox = New System.Windows.Forms.CheckBox
        Me.bou_Label = New System.Windows.Forms.Label
        Me.bou_Label2 = New System.Windows.Forms.Label
        Me.bou_Label3 = New System.Windows.Forms.Label
        Me.bou_Label4 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.kote_TextBox = New System.Windows.Forms.TextBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.syashin_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.設定TToolStripMenuItem, Me.ツールTToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CSV形式で保存SToolStripMenuItem, Me.ToolStripSeparator1, Me.過去ログ取得LToolStripMenuItem, Me.ToolStripSeparator3, Me.閉じるCToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        'CSV形式で保存SToolStripMenuItem
        '
        Me.CSV形式で保存SToolStripMenuItem.Name = "CSV形式で保存SToolStripMenuItem"
        Me.CSV形式で保存SToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CSV形式で保存SToolStripMenuItem.Text = "CSV形式で保存(&S)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        '過去ログ取得LToolStripMenuItem
        '
        Me.過去ログ取得LToolStripMenuItem.CheckOnClick = True
        Me.過去ログ取得LToolStripMenuItem.Name = "過去ログ取得LToolStripMenuItem"
        Me.過去ログ取得LToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.過去ログ取得LToolStripMenuItem.Text = "過去ログ取得(&L)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(177, 6)
        '
        '閉じるCToolStripMenuItem
        '
        Me.閉じるCToolStripMenuItem.Name = "閉じるCToolStripMenuItem"
        Me.閉じるCToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.閉じるCToolStripMenuItem.Text = "閉じる(&C)"
        '
        '設定TToolStripMenuItem
        '
        Me.設定TToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.設定SToolStripMenuItem, Me.自動応答JToolStripMenuItem, Me.棒読みちゃん設定ToolStripMenuItem})
        Me.設定TToolStripMenuItem.Name = "設定TToolStripMenuItem"
        Me.設定TToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.設定TToolStripMenuItem.Text = "設定(&T)"
        '
        '設定SToolStripMenuItem
        '
        Me.設定SToolStripMenuItem.Name = "設定SToolStripMenuItem"
        Me.設定SToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.設定SToolStripMenuItem.Text = "設定(&S)"
        '
        '自動応答JToolStripMenuItem
        '
        Me.自動応答JToolStripMenuItem.Name = "自動応答JToolStripMenuItem"
        Me.自動応答JToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.自動応答JToolStripMenuItem.Text = "自動応答(&J)"
        '
        '棒読みちゃん設定ToolStripMenuItem
        '
        Me.棒読みちゃん設定ToolStripMenuItem.Name = "棒読みちゃん設定ToolStripMenuItem"
        Me.棒読みちゃん設定ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.棒読みちゃん設定ToolStripMenuItem.Text = "棒読みちゃん設定"
        '
        'ツールTToolStripMenuItem
        '
        Me.ツールTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コメゲッターToolStripMenuItem, Me.Twitter投稿WToolStripMenuItem, Me.新規番組登録NToolStripMenuItem, Me.ToolStripSeparator5, Me.調査PToolStripMenuItem})
        Me.ツールTToolStripMenuItem.Name = "ツールTToolStripMenuItem"
        Me.ツールTToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ツールTToolStripMenuItem.Text = "ツール(&T)"
        '
        'コメゲッターToolStripMenuItem
        '
        Me.コメゲッターToolStripMenuItem.Name = "コメゲッターToolStripMenuItem"
        Me.コメゲッターToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.コメゲッターToolStripMenuItem.Text = "コメゲッター"
        '
        'Twitter投稿WToolStripMenuItem
        '
        Me.Twitter投稿WToolStripMenuItem.Name = "Twitter投稿WToolStripMenuItem"
        Me.Twitter投稿WToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.Twitter投稿WToolStripMenuItem.Text = "Twitter投稿(&W)"
        '
        '新規番組登録NToolStripMenuItem
        '
        Me.新規番組登録NToolStripMenuItem.Name = "新規番組登録NToolStripMenuItem"
        Me.新規番組登録NToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.新規番組登録NToolStripMenuItem.Text = "新規番組登録(&N)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(177, 6)
        '
        '調査PToolStripMenuItem
        '
        Me.調査PToolStripMenuItem.Name = "調査PToolStripMenuItem"
        Me.調査PToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.調査PToolStripMenuItem.Text = "調査(&P)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ヘルプHToolStripMenuItem1, Me.幸村のバージョン情報YToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'ヘルプHToolStripMenuItem1
        '
        Me.ヘルプHToolStripMenuItem1.Name = "ヘルプHToolStripMenuItem1"
        Me.ヘルプHToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.ヘルプHToolStripMenuItem1.Text = "ヘルプ(&H)"
        '
        '幸村のバージョン情報YToolStripMenuItem
        '
        Me.幸村のバージョン情報YToolStripMenuItem.Name = "幸村のバージョン情報YToolStripMenuItem"
        Me.幸村のバージョン情報YToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.幸村のバージョン情報YToolStripMenuItem.Text = "バージョン情報(&Y)"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.lv_TextBox, Me.ToolStripLabel2, Me.browser_ComboBox, Me.ToolStripLabel3, Me.kako_kome_ComboBox, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator4, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1000, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripLabel1.Text = "番組ID"
        '
        'lv_TextBox
        '
        Me.lv_TextBox.Name = "lv_TextBox"
        Me.lv_TextBox.TextBox.MinimumSize = New System.Drawing.Size(80, 0)
        Me.lv_TextBox.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(48, 22)
        Me.ToolStripLabel2.Text = "ブラウザ"
        '
        'browser_ComboBox
        '
        Me.browser_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.browser_ComboBox.Items.AddRange(New Object() {"IE", "Firefox", "GoogleChrome", "Opera"})
        Me.browser_ComboBox.Name = "browser_ComboBox"
        Me.browser_ComboBox.Size = New System.Drawing.Size(90, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(48, 22)
        Me.ToolStripLabel3.Text = "過去コメ"
        '
        'kako_kome_ComboBox
        '
        Me.kako_kome_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.kako_kome_ComboBox.Name = "kako_kome_ComboBox"
        Me.kako_kome_ComboBox.Size = New System.Drawing.Size(45, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripButton1.Text = "接続"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripButton2.Text = "切断"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripButton3.Text = "設定"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripButton4.Text = "枠取り"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripButton5.Text = "Twitter"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.syashin_PictureBox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.title_LinkLabel)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.housousya_LinkLabel)
        Me.GroupBox1.Controls.Add(Me.time_Label)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.eizouhyouji_CheckBox)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 113)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "番組情報"
        '
        'syashin_PictureBox
        '
        Me.syashin_PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.syashin_PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.syashin_PictureBox.Location = New System.Drawing.Point(6, 18)
        Me.syashin_PictureBox.Name = "syashin_PictureBox"
        Me.syashin_PictureBox.Size = New System.Drawing.Size(64, 64)
        Me.syashin_PictureBox.TabIndex = 0
        Me.syashin_PictureBox.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(80, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "タイトル"
        '
        'title_LinkLabel
        '
        Me.title_LinkLabel.AutoSize = True
        Me.title_LinkLabel.Location = New System.Drawing.Point(140, 18)
        Me.title_LinkLabel.Name = "title_LinkLabel"
        Me.title_LinkLabel.Size = New System.Drawing.Size(0, 12)
        Me.title_LinkLabel.TabIndex = 2
        Me.title_LinkLabel.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(80, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "放送者"
        '
        'housousya_LinkLabel
        '
        Me.housousya_LinkLabel.AutoSize = True
        Me.housousya_LinkLabel.Location = New System.Drawing.Point(140, 40)
        Me.housousya_LinkLabel.Name = "housousya_LinkLabel"
        Me.housousya_LinkLabel.Size = New System.Drawing.Size(0, 12)
        Me.housousya_LinkLabel.TabIndex = 4
        Me.housousya_LinkLabel.Text = ""
        '
        'time_Label
        '
        Me.time_Label.AutoSize = True
        Me.time_Label.Location = New System.Drawing.Point(80, 62)
        Me.time_Label.Name = "time_Label"
        Me.time_Label.Size = New System.Drawing.Size(53, 12)
        Me.time_Label.TabIndex = 5
        Me.time_Label.Text = "00:00:00"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Location = New System.Drawing.Point(80, 86)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(66, 16)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "ちくらん"
        '
        'eizouhyouji_CheckBox
        '
        Me.eizouhyouji_CheckBox.AutoSize = True
        Me.eizouhyouji_CheckBox.UseVisualStyleBackColor = True
        Me.eizouhyouji_CheckBox.Location = New System.Drawing.Point(160, 86)
        Me.eizouhyouji_CheckBox.Name = "eizouhyouji_CheckBox"
        Me.eizouhyouji_CheckBox.Size = New System.Drawing.Size(72, 16)
        Me.eizouhyouji_CheckBox.TabIndex = 7
        Me.eizouhyouji_CheckBox.Text = "映像表示"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Location = New System.Drawing.Point(498, 52)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(80, 113)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "映像"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "メイン"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Location = New System.Drawing.Point(6, 50)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "別窓"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(584, 57)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(127, 108)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column7})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 171)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(699, 380)
        Me.DataGridView1.TabIndex = 5
        '
        'Column1
        '
        Me.Column1.HeaderText = "コメ番"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "ユーザーID"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "時間"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "コメント"
        Me.Column4.Name = "Column4"
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'Column5
        '
        Me.Column5.HeaderText = "情報"
        Me.Column5.Name = "Column5"
        '
        'Column7
        '
        Me.Column7.HeaderText = "画像"
        Me.Column7.Name = "Column7"
        Me.Column7.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.NG登録ToolStripMenuItem, Me.ＮＧ解除ToolStripMenuItem, Me.ToolStripSeparator2, Me.コメントのコピーToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(161, 98)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenuItem1.Text = "コテハン登録"
        '
        'NG登録ToolStripMenuItem
        '
        Me.NG登録ToolStripMenuItem.Name = "NG登録ToolStripMenuItem"
        Me.NG登録ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.NG登録ToolStripMenuItem.Text = "NG登録"
        '
        'ＮＧ解除ToolStripMenuItem
        '
        Me.ＮＧ解除ToolStripMenuItem.Name = "ＮＧ解除ToolStripMenuItem"
        Me.ＮＧ解除ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ＮＧ解除ToolStripMenuItem.Text = "ＮＧ解除"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(157, 6)
        '
        'コメントのコピーToolStripMenuItem
        '
        Me.コメントのコピーToolStripMenuItem.Name = "コメントのコピーToolStripMenuItem"
        Me.コメントのコピーToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.コメントのコピーToolStripMenuItem.Text = "コメントのコピー"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(586, 486)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(50, 50)
        Me.DataGridView2.TabIndex = 6
        Me.DataGridView2.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 651)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(699, 12)
        Me.ProgressBar1.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.coment_TextBox)
        Me.GroupBox2.Controls.Add(Me.kakikomi_Button)
        Me.GroupBox2.Controls.Add(Me.tokumei_CheckBox)
        Me.GroupBox2.Controls.Add(Me.unei_CheckBox)
        Me.GroupBox2.Controls.Add(Me.bsp_CheckBox)
        Me.GroupBox2.Controls.Add(Me.TextBox_1)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.TextBox_2)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.TextBox_3)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 555)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(699, 92)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "コメント"
        '
        'coment_TextBox
        '
        Me.coment_TextBox.Location = New System.Drawing.Point(6, 18)
        Me.coment_TextBox.Name = "coment_TextBox"
        Me.coment_TextBox.Size = New System.Drawing.Size(520, 19)
        Me.coment_TextBox.TabIndex = 0
        '
        'kakikomi_Button
        '
        Me.kakikomi_Button.UseVisualStyleBackColor = True
        Me.kakikomi_Button.Location = New System.Drawing.Point(532, 16)
        Me.kakikomi_Button.Name = "kakikomi_Button"
        Me.kakikomi_Button.Size = New System.Drawing.Size(75, 23)
        Me.kakikomi_Button.TabIndex = 1
        Me.kakikomi_Button.Text = "書込"
        '
        'tokumei_CheckBox
        '
        Me.tokumei_CheckBox.AutoSize = True
        Me.tokumei_CheckBox.UseVisualStyleBackColor = True
        Me.tokumei_CheckBox.Location = New System.Drawing.Point(6, 42)
        Me.tokumei_CheckBox.Name = "tokumei_CheckBox"
        Me.tokumei_CheckBox.Size = New System.Drawing.Size(42, 16)
        Me.tokumei_CheckBox.TabIndex = 2
        Me.tokumei_CheckBox.Text = "184"
        '
        'unei_CheckBox
        '
        Me.unei_CheckBox.AutoSize = True
        Me.unei_CheckBox.Enabled = False
        Me.unei_CheckBox.UseVisualStyleBackColor = True
        Me.unei_CheckBox.Location = New System.Drawing.Point(60, 42)
        Me.unei_CheckBox.Name = "unei_CheckBox"
        Me.unei_CheckBox.Size = New System.Drawing.Size(48, 16)
        Me.unei_CheckBox.TabIndex = 3
        Me.unei_CheckBox.Text = "放送主"
        '
        'bsp_CheckBox
        '
        Me.bsp_CheckBox.AutoSize = True
        Me.bsp_CheckBox.UseVisualStyleBackColor = True
        Me.bsp_CheckBox.Location = New System.Drawing.Point(120, 42)
        Me.bsp_CheckBox.Name = "bsp_CheckBox"
        Me.bsp_CheckBox.Size = New System.Drawing.Size(44, 16)
        Me.bsp_CheckBox.TabIndex = 4
        Me.bsp_CheckBox.Text = "BSP"
        '
        'TextBox_1
        '
        Me.TextBox_1.Text = Global.My.MySettings.Default.text1
        Me.TextBox_1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.My.MySettings.Default, "text1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox_1.Location = New System.Drawing.Point(6, 64)
        Me.TextBox_1.Name = "TextBox_1"
        Me.TextBox_1.Size = New System.Drawing.Size(150, 19)
        Me.TextBox_1.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Location = New System.Drawing.Point(158, 62)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(44, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "送信"
        '
        'TextBox_2
        '
        Me.TextBox_2.Text = Global.My.MySettings.Default.text2
        Me.TextBox_2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.My.MySettings.Default, "text2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox_2.Location = New System.Drawing.Point(212, 64)
        Me.TextBox_2.Name = "TextBox_2"
        Me.TextBox_2.Size = New System.Drawing.Size(150, 19)
        Me.TextBox_2.TabIndex = 7
        '
        'Button4
        '
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Location = New System.Drawing.Point(364, 62)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(44, 23)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "送信"
        '
        'TextBox_3
        '
        Me.TextBox_3.Text = Global.My.MySettings.Default.text3
        Me.TextBox_3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.My.MySettings.Default, "text3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox_3.Location = New System.Drawing.Point(418, 64)
        Me.TextBox_3.Name = "TextBox_3"
        Me.TextBox_3.Size = New System.Drawing.Size(150, 19)
        Me.TextBox_3.TabIndex = 9
        '
        'Button5
        '
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Location = New System.Drawing.Point(570, 62)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(44, 23)
        Me.Button5.TabIndex = 10
        Me.Button5.Text = "送信"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 666)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip1.TabIndex = 9
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel1.Text = ""
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel2.Text = ""
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel3.Text = "来場者数:"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel4.Text = "0 "
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel5.Text = "コメント数:"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel6.Text = "0 "
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripStatusLabel7.Text = ""
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'rai_ruu_Timer
        '
        Me.rai_ruu_Timer.Interval = 60000
        '
        'sfdCsvFile
        '
        Me.sfdCsvFile.DefaultExt = "csv"
        Me.sfdCsvFile.Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        '
        'combox_no_TextBox
        '
        Me.combox_no_TextBox.Text = Global.My.MySettings.Default.com_no
        Me.combox_no_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.My.MySettings.Default, "com_no", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.combox_no_TextBox.Location = New System.Drawing.Point(760, 60)
        Me.combox_no_TextBox.Name = "combox_no_TextBox"
        Me.combox_no_TextBox.Size = New System.Drawing.Size(150, 19)
        Me.combox_no_TextBox.TabIndex = 22
        '
        'gazou_no_CheckBox
        '
        Me.gazou_no_CheckBox.Checked = Global.My.MySettings.Default.gazou2
        Me.gazou_no_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "gazou2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.gazou_no_CheckBox.UseVisualStyleBackColor = True
        Me.gazou_no_CheckBox.Location = New System.Drawing.Point(760, 82)
        Me.gazou_no_CheckBox.Name = "gazou_no_CheckBox"
        Me.gazou_no_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.gazou_no_CheckBox.TabIndex = 23
        Me.gazou_no_CheckBox.Text = "画像"
        '
        'iyayo_CheckBox
        '
        Me.iyayo_CheckBox.Checked = Global.My.MySettings.Default.iyayo2
        Me.iyayo_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "iyayo2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.iyayo_CheckBox.UseVisualStyleBackColor = True
        Me.iyayo_CheckBox.Location = New System.Drawing.Point(760, 104)
        Me.iyayo_CheckBox.Name = "iyayo_CheckBox"
        Me.iyayo_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.iyayo_CheckBox.TabIndex = 24
        Me.iyayo_CheckBox.Text = "184灰色"
        '
        'pure_CheckBox
        '
        Me.pure_CheckBox.Checked = Global.My.MySettings.Default.premiamu2
        Me.pure_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "premiamu2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.pure_CheckBox.UseVisualStyleBackColor = True
        Me.pure_CheckBox.Location = New System.Drawing.Point(760, 126)
        Me.pure_CheckBox.Name = "pure_CheckBox"
        Me.pure_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.pure_CheckBox.TabIndex = 25
        Me.pure_CheckBox.Text = "ピュア"
        '
        'iyayohihyouji_CheckBox
        '
        Me.iyayohihyouji_CheckBox.Checked = Global.My.MySettings.Default.iyayo_hihyouji2
        Me.iyayohihyouji_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "iyayo_hihyouji2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.iyayohihyouji_CheckBox.UseVisualStyleBackColor = True
        Me.iyayohihyouji_CheckBox.Location = New System.Drawing.Point(760, 148)
        Me.iyayohihyouji_CheckBox.Name = "iyayohihyouji_CheckBox"
        Me.iyayohihyouji_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.iyayohihyouji_CheckBox.TabIndex = 26
        Me.iyayohihyouji_CheckBox.Text = "184非表示"
        '
        'window_CheckBox
        '
        Me.window_CheckBox.Checked = Global.My.MySettings.Default.window2
        Me.window_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "window2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.window_CheckBox.UseVisualStyleBackColor = True
        Me.window_CheckBox.Location = New System.Drawing.Point(760, 170)
        Me.window_CheckBox.Name = "window_CheckBox"
        Me.window_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.window_CheckBox.TabIndex = 27
        Me.window_CheckBox.Text = "最前面"
        '
        'hotaru2_CheckBox
        '
        Me.hotaru2_CheckBox.Checked = Global.My.MySettings.Default.hotaru2
        Me.hotaru2_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "hotaru2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.hotaru2_CheckBox.UseVisualStyleBackColor = True
        Me.hotaru2_CheckBox.Location = New System.Drawing.Point(760, 192)
        Me.hotaru2_CheckBox.Name = "hotaru2_CheckBox"
        Me.hotaru2_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.hotaru2_CheckBox.TabIndex = 28
        Me.hotaru2_CheckBox.Text = "終了前音楽"
        '
        'syuryou_music_time_TextBox
        '
        Me.syuryou_music_time_TextBox.Text = Global.My.MySettings.Default.syuryo_music_time2
        Me.syuryou_music_time_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.My.MySettings.Default, "syuryo_music_time2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.syuryou_music_time_TextBox.Location = New System.Drawing.Point(760, 214)
        Me.syuryou_music_time_TextBox.Name = "syuryou_music_time_TextBox"
        Me.syuryou_music_time_TextBox.Size = New System.Drawing.Size(150, 19)
        Me.syuryou_music_time_TextBox.TabIndex = 29
        '
        'syoken_CheckBox
        '
        Me.syoken_CheckBox.Checked = Global.My.MySettings.Default.syoken2
        Me.syoken_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "syoken2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.syoken_CheckBox.UseVisualStyleBackColor = True
        Me.syoken_CheckBox.Location = New System.Drawing.Point(760, 236)
        Me.syoken_CheckBox.Name = "syoken_CheckBox"
        Me.syoken_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.syoken_CheckBox.TabIndex = 30
        Me.syoken_CheckBox.Text = "初見色"
        '
        'TextBox2
        '
        Me.TextBox2.Text = Global.My.MySettings.Default.SCOLOR
        Me.TextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.My.MySettings.Default, "SCOLOR", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox2.Location = New System.Drawing.Point(760, 258)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 19)
        Me.TextBox2.TabIndex = 31
        '
        'mid_TextBox
        '
        Me.mid_TextBox.Text = Global.My.MySettings.Default.mid2
        Me.mid_TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.My.MySettings.Default, "mid2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.mid_TextBox.Location = New System.Drawing.Point(760, 280)
        Me.mid_TextBox.Name = "mid_TextBox"
        Me.mid_TextBox.Size = New System.Drawing.Size(150, 19)
        Me.mid_TextBox.TabIndex = 32
        '
        'encho_CheckBox
        '
        Me.encho_CheckBox.Checked = Global.My.MySettings.Default.enchou2
        Me.encho_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "enchou2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.encho_CheckBox.UseVisualStyleBackColor = True
        Me.encho_CheckBox.Location = New System.Drawing.Point(760, 302)
        Me.encho_CheckBox.Name = "encho_CheckBox"
        Me.encho_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.encho_CheckBox.TabIndex = 33
        Me.encho_CheckBox.Text = "延長"
        '
        'kotenan2_CheckBox
        '
        Me.kotenan2_CheckBox.Checked = Global.My.MySettings.Default.kotehan2
        Me.kotenan2_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "kotehan2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.kotenan2_CheckBox.UseVisualStyleBackColor = True
        Me.kotenan2_CheckBox.Location = New System.Drawing.Point(760, 324)
        Me.kotenan2_CheckBox.Name = "kotenan2_CheckBox"
        Me.kotenan2_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.kotenan2_CheckBox.TabIndex = 34
        Me.kotenan2_CheckBox.Text = "コテハン登録なし"
        '
        'kote_no2_CheckBox
        '
        Me.kote_no2_CheckBox.Checked = Global.My.MySettings.Default.kotehan_no2
        Me.kote_no2_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "kotehan_no2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.kote_no2_CheckBox.UseVisualStyleBackColor = True
        Me.kote_no2_CheckBox.Location = New System.Drawing.Point(760, 346)
        Me.kote_no2_CheckBox.Name = "kote_no2_CheckBox"
        Me.kote_no2_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.kote_no2_CheckBox.TabIndex = 35
        Me.kote_no2_CheckBox.Text = "コテハンなし"
        '
        'kote_CheckBox
        '
        Me.kote_CheckBox.UseVisualStyleBackColor = True
        Me.kote_CheckBox.Location = New System.Drawing.Point(760, 368)
        Me.kote_CheckBox.Name = "kote_CheckBox"
        Me.kote_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.kote_CheckBox.TabIndex = 36
        Me.kote_CheckBox.Text = "コテハン"
        '
        'jidououtou_CheckBox
        '
        Me.jidououtou_CheckBox.Checked = Global.My.MySettings.Default.jidououtou2
        Me.jidououtou_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "jidououtou2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.jidououtou_CheckBox.UseVisualStyleBackColor = True
        Me.jidououtou_CheckBox.Location = New System.Drawing.Point(760, 390)
        Me.jidououtou_CheckBox.Name = "jidououtou_CheckBox"
        Me.jidououtou_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.jidououtou_CheckBox.TabIndex = 37
        Me.jidououtou_CheckBox.Text = "自動応答"
        '
        'bouyomi_CheckBox
        '
        Me.bouyomi_CheckBox.Checked = Global.My.MySettings.Default.bouyomi2
        Me.bouyomi_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "bouyomi2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.bouyomi_CheckBox.UseVisualStyleBackColor = True
        Me.bouyomi_CheckBox.Location = New System.Drawing.Point(760, 412)
        Me.bouyomi_CheckBox.Name = "bouyomi_CheckBox"
        Me.bouyomi_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.bouyomi_CheckBox.TabIndex = 38
        Me.bouyomi_CheckBox.Text = "棒読み"
        '
        'tsugiwaku_CheckBox
        '
        Me.tsugiwaku_CheckBox.Checked = Global.My.MySettings.Default.tsugiwaku2
        Me.tsugiwaku_CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.My.MySettings.Default, "tsugiwaku2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tsugiwaku_CheckBox.UseVisualStyleBackColor = True
        Me.tsugiwaku_CheckBox.Location = New System.Drawing.Point(760, 434)
        Me.tsugiwaku_CheckBox.Name = "tsugiwaku_CheckBox"
        Me.tsugiwaku_CheckBox.Size = New System.Drawing.Size(150, 16)
        Me.tsugiwaku_CheckBox.TabIndex = 39
        Me.tsugiwaku_CheckBox.Text = "次枠"
        '
        'bou_Label
        '
        Me.bou_Label.AutoSize = True
        Me.bou_Label.Location = New System.Drawing.Point(760, 456)
        Me.bou_Label.Name = "bou_Label"
        Me.bou_Label.Size = New System.Drawing.Size(60, 12)
        Me.bou_Label.TabIndex = 40
        Me.bou_Label.Text = "0"
        '
        'bou_Label2
        '
        Me.bou_Label2.AutoSize = True
        Me.bou_Label2.Location = New System.Drawing.Point(760, 474)
        Me.bou_Label2.Name = "bou_Label2"
        Me.bou_Label2.Size = New System.Drawing.Size(60, 12)
        Me.bou_Label2.TabIndex = 41
        Me.bou_Label2.Text = "50"
        '
        'bou_Label3
        '
        Me.bou_Label3.AutoSize = True
        Me.bou_Label3.Location = New System.Drawing.Point(760, 492)
        Me.bou_Label3.Name = "bou_Label3"
        Me.bou_Label3.Size = New System.Drawing.Size(60, 12)
        Me.bou_Label3.TabIndex = 42
        Me.bou_Label3.Text = "50"
        '
        'bou_Label4
        '
        Me.bou_Label4.AutoSize = True
        Me.bou_Label4.Location = New System.Drawing.Point(760, 510)
        Me.bou_Label4.Name = "bou_Label4"
        Me.bou_Label4.Size = New System.Drawing.Size(60, 12)
        Me.bou_Label4.TabIndex = 43
        Me.bou_Label4.Text = "0"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(760, 528)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 19)
        Me.TextBox1.TabIndex = 44
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.kote_TextBox)
        Me.GroupBox3.Controls.Add(Me.ListBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(760, 550)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 130)
        Me.GroupBox3.TabIndex = 60
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "NGリスト"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "コテハン"
        '
        'kote_TextBox
        '
        Me.kote_TextBox.Location = New System.Drawing.Point(60, 15)
        Me.kote_TextBox.Name = "kote_TextBox"
        Me.kote_TextBox.Size = New System.Drawing.Size(130, 19)
        Me.kote_TextBox.TabIndex = 1
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(6, 40)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(184, 76)
        Me.ListBox1.TabIndex = 2
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Location = New System.Drawing.Point(760, 686)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(200, 100)
        Me.DataGridView3.TabIndex = 61
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 688)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.bou_Label4)
        Me.Controls.Add(Me.bou_Label3)
        Me.Controls.Add(Me.bou_Label2)
        Me.Controls.Add(Me.bou_Label)
        Me.Controls.Add(Me.tsugiwaku_CheckBox)
        Me.Controls.Add(Me.bouyomi_CheckBox)
        Me.Controls.Add(Me.jidououtou_CheckBox)
        Me.Controls.Add(Me.kote_CheckBox)
        Me.Controls.Add(Me.kote_no2_CheckBox)
        Me.Controls.Add(Me.kotenan2_CheckBox)
        Me.Controls.Add(Me.encho_CheckBox)
        Me.Controls.Add(Me.mid_TextBox)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.syoken_CheckBox)
        Me.Controls.Add(Me.syuryou_music_time_TextBox)
        Me.Controls.Add(Me.hotaru2_CheckBox)
        Me.Controls.Add(Me.window_CheckBox)
        Me.Controls.Add(Me.iyayohihyouji_CheckBox)
        Me.Controls.Add(Me.pure_CheckBox)
        Me.Controls.Add(Me.iyayo_CheckBox)
        Me.Controls.Add(Me.gazou_no_CheckBox)
        Me.Controls.Add(Me.combox_no_TextBox)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "コメントビューア"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.syashin_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents kakikomi_Button As System.Windows.Forms.Button
    Friend WithEvents time_Label As System.Windows.Forms.Label
    Friend WithEvents syashin_PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents title_LinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents housousya_LinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents coment_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tokumei_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rai_ruu_Timer As System.Windows.Forms.Timer
    Friend WithEvents pure_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents sfdCsvFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSV形式で保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定TToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox_1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox_2 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox_3 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents combox_no_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents gazou_no_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents 幸村のバージョン情報YToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ツールTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コメゲッターToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents 設定SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents iyayo_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents iyayohihyouji_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NG登録ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ＮＧ解除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents コメントのコピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
