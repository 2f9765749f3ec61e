' Holds the main window's state in a designer-generated partial class: the constructor, Dispose,
' and the WithEvents control fields, plus the fields shared by the form's code. The fields cover
' comment text, cookies, data tables, lookup tables and file paths beside the executable. A Win32
' multimedia function is also declared here. Field initialisers run when the form is created,
' before the constructor body and InitializeComponent, so the paths and the serializer exist
' before any control does.
Option Explicit On

Imports System.Net
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Net.Sockets
Imports System.Text
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " 変数宣言 "

    ''' <summary>
    ''' Win32 MCI command-string entry point; it returns zero on success and an MCI error code
    ''' otherwise. Any reply text is written into buffer, up to bufferSize characters. Auto lets the
    ''' runtime pick the ANSI or Unicode export for the platform.
    ''' </summary>
    Private Declare Auto Function mciSendString Lib "winmm.dll" Alias "mciSendString" (ByVal command As String, ByVal buffer As System.Text.StringBuilder, ByVal bufferSize As Integer, ByVal hwndCallback As IntPtr) As Integer

    ''' <summary>
    ''' With no As clause this is typed Object and every member call on it is late-bound. That
    ''' compiles only while Option Strict stays Off.
    ''' </summary>
    Dim come_kaishi_Timer    'タイマーオブジェクト
    ''' <summary>
    ''' Field initialisers run in declaration order, so this must stay above ngFileName; moved below
    ''' it, ngFileName would be built from Nothing and become just "\nglist.txt".
    ''' </summary>
    Dim ExefileDir3 As String = My.Application.Info.DirectoryPath 'magagetti用      
    ''' <summary>
    ''' Resolved once, at form creation, to the folder holding the executable, not the current
    ''' working directory.
    ''' </summary>
    Dim ngFileName As String = ExefileDir3 & "\nglist.txt"

    Dim m_ComSrvThread As String    '接続するサーバーのアドレス

    ''' <summary>
    ''' One container lives as long as the form. Cookies stored in it are kept between requests that
    ''' are given this container, rather than being lost after each request.
    ''' </summary>
    Dim m_cc As New System.Net.CookieContainer()
    Dim m_postkey As String
    Dim comentnumber As String
    ''' <summary>
    ''' Unsigned, so it can never hold a negative value; subtracting below zero throws an overflow
    ''' exception instead of wrapping.
    ''' </summary>
    Dim block_no As ULong
    Dim title5 As String
    Dim comtext As String
    Dim dt As DateTime
    Dim title1 As String
    Public housou_title As String
    Public housou_url As String
    Dim pre_syubetsu As Integer

    Dim nushi As String

    Dim Get_cookie As Integer = 0
    Dim ExceptionFlg As Boolean = False

    Dim postk As String = "0"

    ''' <summary>
    ''' In MCI command strings, an alias lets later commands refer to an opened device by this name
    ''' instead of its file path. Because the alias is fixed, a second open under the same alias
    ''' fails while the first device is still open.
    ''' </summary>
    Dim aliasName As String = "MediaFile"

    'コメント
    Dim stime As String
    Dim stime2 As String
    Dim stime3 As String

    'datatable用
    Dim commentNo As String
    Dim commentVpos As String
    Dim commentDate As String
    Dim commentMaill As String
    Dim commentUserID As String
    Dim commentPremium As String
    Dim commentAnonymity As String
    Dim commentText As String

    Dim commentNo2 As String
    Dim commentVpos2 As String
    Dim commentDate2 As String
    Dim commentMaill2 As String
    Dim commentUserID2 As String
    Dim commentPremium2 As String
    Dim commentAnonymity2 As String
    Dim commentText2 As String

    Public commentidv As String

    ''' <summary>
    ''' Created with no columns, so columns must be added before any row is built from it. dr stays
    ''' Nothing until a row is assigned.
    ''' </summary>
    Dim dt5 As New DataTable
    Dim dr As DataRow

    Dim dt6 As New DataTable
    Dim dr6 As DataRow

    Dim kote As String

    ''' <summary>
    ''' Non-generic: keys and values are Object, so reads need a cast. Being Public, other forms can
    ''' read and change these tables directly.
    ''' </summary>
    Public ht3 As New Hashtable
    Public hcolor As New Hashtable

    Dim syoken As New ArrayList

    Dim jicome As String = ""
    Dim comeno As String

    Dim jikakunin As Integer = 0

    Dim kako_teishi As Integer = 0

    Dim kako_kensuu As Integer = 0

    Dim saisho_no As Integer

    Dim kome As Integer = 0
    Dim teishi As Integer = 0

    Dim Get_cookie2 As Integer = 0

    Dim usid As String  'userID利用時


    Dim kao_url As String

    '過去ログシリアライズ用
    Dim dict As New Dictionary(Of String, String)
    Dim dict2 As New Dictionary(Of String, String)

    Dim downup As Integer = 0

    Dim gyou_tsuika As Integer = 0

    Dim linkc As String

    Dim come_select As Integer

    Dim dtg As New DataTable

    ''' <summary>
    ''' Keep above koteFileName and koteColorFileName for the same reason: the initialisers run in
    ''' declaration order, and these two paths are built from this value.
    ''' </summary>
    Dim ExefileDir As String = My.Application.Info.DirectoryPath '入っているexeファイルのパス
    Dim koteFileName As String = ExefileDir & "\kote.xml"
    Dim koteColorFileName As String = ExefileDir & "\kote_color.xml"
    ' XMLシリアライザー
    Dim Converter As XmlSerializer = New XmlSerializer(GetType(xHashTable))
    ''' <summary>
    ''' Starts empty; it is replaced or filled only by code that loads or edits the colour table.
    ''' </summary>
    Public kote_color As xHashTable = New xHashTable

    Dim kakorog As Integer = 0

    Dim kako_kaishi As Integer = 0

    Public eizou As Integer = 0

    ''' <summary>
    ''' Nothing until a view form is assigned, so any use before then must check for Nothing.
    ''' </summary>
    Dim objForm As Frm_View

    Dim lv_focus As Integer = 0


#End Region

#Region " Windows フォームデザイナで生成されたコード "

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent runs, so code that touches controls
    ''' must come after this call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    'Form1 がコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the component container throws.
        ' When disposing is False, as from a finaliser, managed components are left alone.
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' うぃんどうの上に移動するかどうか
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents window_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 過去ログ取得LToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 閉じるCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents hotaru2_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents kote_CheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so its handler must not touch controls directly.
    ''' ProgressChanged and RunWorkerCompleted are raised on the thread that called RunWorkerAsync.
    ''' </summary>
    Friend WithEvents BackgroundWorker4 As System.ComponentModel.BackgroundWorker

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents kote_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents syoken_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents mid_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents encho_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents 調査PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bsp_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents unei_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents kotenan2_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents kote_no2_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Twitter投稿WToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents syuryou_music_time_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents 自動応答JToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents jidououtou_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents 棒読みちゃん設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bouyomi_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents bou_Label As System.Windows.Forms.Label
    Friend WithEvents bou_Label2 As System.Windows.Forms.Label
    Friend WithEvents bou_Label3 As System.Windows.Forms.Label
    Friend WithEvents bou_Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Declared WithEvents, so any handler with a Handles clause on it is attached when
    ''' InitializeComponent assigns the field.
    ''' </summary>
    Friend WithEvents lv_TextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents browser_ComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents kako_kome_ComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents eizouhyouji_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' 新規番組登録
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents 新規番組登録NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents tsugiwaku_CheckBox As CheckBox
#End Region


End Class
