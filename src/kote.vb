' Lets the user give the row selected in Form1's grid a nickname and a color. On load, the row's
' id goes into the label, and the nickname-to-id table is read from kote2.xml next to the
' executable. Any color already saved for the id is shown in TextBox2. Saving stores the color in
' Form1.kote_color and, for an id without a nickname, records the pair in both dict and Form1.ht3;
' deleting removes the pair from both. Each change rewrites the XML through the array helpers,
' since XmlSerializer cannot take a Hashtable directly.
Imports System.IO
Imports System.Xml.Serialization

Public Class kote
    ''' <summary>
    ''' Maps nickname (TextBox1 text) to row id; it stays empty if the file cannot be read.
    ''' </summary>
    Dim dict As Hashtable = New Hashtable()
    Dim ExefileDir As String = My.Application.Info.DirectoryPath
    Dim fileName As String = ExefileDir & "\kote2.xml"

    Private Sub kote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With several rows selected, the last one's second cell wins; with none, the label keeps
        ' its designer text.
        For Each sRow As DataGridViewRow In Form1.DataGridView1.SelectedRows
            Dim id As String = Convert.ToString(Form1.DataGridView1.Rows(sRow.Index).Cells(1).Value)
            kote_Label.Text = id
        Next
        ' A missing or unreadable file leaves dict as the empty table from its field initializer.
        Try
            dict = XmlDeserialize(fileName)
        Catch ex As Exception
            '例外を無視する
        End Try
        Dim serial
        If Form1.kote_color.ContainsKey(kote_Label.Text) Then
            Dim cc As System.Drawing.ColorConverter = New System.Drawing.ColorConverter
            serial = cc.ConvertFromString(Form1.kote_color(kote_Label.Text))
            TextBox2.BackColor = serial
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' With no nickname, the color is keyed by the id alone.
            If TextBox1.Text = "" Then
                Dim cc As System.Drawing.ColorConverter = New System.Drawing.ColorConverter
                Dim serial As String = cc.ConvertToString(TextBox2.BackColor)
                Form1.kote_color.Add(kote_Label.Text, serial)

            Else
                ' An id that already has a nickname keeps it; only the color is stored, under the
                ' typed text.
                If Form1.ht3.ContainsKey(kote_Label.Text) = False Then
                    dict(TextBox1.Text) = kote_Label.Text
                    Form1.ht3(kote_Label.Text) = TextBox1.Text

                End If
                Dim cc As System.Drawing.ColorConverter = New System.Drawing.ColorConverter
                Dim serial As String = cc.ConvertToString(TextBox2.BackColor)
                Form1.kote_color.Add(TextBox1.Text, serial)
            End If

        Catch ex As Exception
            ' Any failure in the try, such as a failing Add, lands here and stores the color under
            ' the label text, replacing any earlier entry for it.
            Form1.kote_color.Remove(kote_Label.Text)
            Dim cc As System.Drawing.ColorConverter = New System.Drawing.ColorConverter
            Dim serial As String = cc.ConvertToString(TextBox2.BackColor)
            Form1.kote_color.Add(kote_Label.Text, serial)
        End Try
        XmlSerialize(fileName, dict)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without saving, leaving dict and Form1's tables unchanged.
        TextBox1.Text = ""
        Me.Close()
    End Sub

    'Hashtableを配列に変換する
    Public Shared Function ConvertHashtableToArray(ByVal ht As Hashtable) _
        As DictionaryEntry()
        ' An upper bound of Count-1 gives exactly Count slots, so an empty table yields a
        ' zero-length array; the order is the Hashtable's enumeration order.
        Dim list(ht.Count - 1) As DictionaryEntry

        Dim i As Integer = 0
        Dim de As DictionaryEntry
        For Each de In ht
            list(i) = de
            i += 1
        Next

        Return list
    End Function

    '配列をHashtableに変換する
    Public Shared Function ConvertArrayToHashtable(ByVal ary As DictionaryEntry()) _
        As Hashtable
        Dim ht As New Hashtable(ary.Length)

        Dim de As DictionaryEntry
        For Each de In ary
            ' Add throws on a repeated key, so a file holding duplicate keys fails to load.
            ht.Add(de.Key, de.Value)
        Next

        Return ht
    End Function

    'XMLシリアル化を行う
    Public Shared Sub XmlSerialize(ByVal fileName As String, ByVal ht As Hashtable)
        'Hashtableを配列に変換
        Dim ary As DictionaryEntry() = ConvertHashtableToArray(ht)
        ' The stream uses FileMode.Create, so each save replaces the whole file with the current
        ' table.
        Dim serializer As New XmlSerializer(GetType(DictionaryEntry()))
        'ファイルを開く
        Dim fs As New System.IO.FileStream(fileName,
            System.IO.FileMode.Create)
        'シリアル化し、XMLファイルに保存する
        serializer.Serialize(fs, ary)
        '閉じる
        fs.Close()
    End Sub

    'XMLを逆シリアル化を行う
    Public Shared Function XmlDeserialize(ByVal fileName As String) As Hashtable


        Dim serializer As New XmlSerializer(GetType(DictionaryEntry()))
        'ファイルを開く
        Dim ary As DictionaryEntry()
        ' FileMode.Open throws when the file is absent, which kote_Load catches.
        Using fs As New System.IO.FileStream(fileName,
            System.IO.FileMode.Open)
            '逆シリアル化し、読み込む
            ary = DirectCast(serializer.Deserialize(fs),
                DictionaryEntry())
        End Using
        'Hashtableに変換
        Dim ht As Hashtable = ConvertArrayToHashtable(ary)
        Return ht
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' The label shows the name of the row: the id, or the nickname that dict is keyed by.
            Dim namae As String = If(Form1.ht3(kote_Label.Text), kote_Label.Text)
            ' Example: with ht3("A01") = "Taro" and the label "A01", namae is "Taro" and midasi is
            ' "A01"; with the label "Taro" and no ht3 key "Taro", namae stays "Taro" and midasi
            ' becomes dict("Taro"), which is "A01".
            Dim midasi As String = If(Form1.ht3.ContainsKey(kote_Label.Text), kote_Label.Text, dict(namae))
            Form1.ht3.Remove(midasi)
            dict.Remove(namae)
        Catch ex As Exception
            ' On failure nothing is saved and the form stays open.
            MsgBox("エラーが起こり削除できませんでした。")
            Return
        End Try
        XmlSerialize(fileName, dict)

        Me.Close()
    End Sub


    ''' <summary>
    ''' The chosen color only changes TextBox2 until Button1 saves it; Cancel keeps the current
    ''' color.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'ColorDialogクラスのインスタンスを作成
        Dim cd As New ColorDialog
        'ユーザー設定ボタンを使用できないようにする
        cd.AllowFullOpen = False
        '初期の色を設定する
        cd.Color = TextBox2.BackColor
        cd.FullOpen = True
        cd.AnyColor = True
        'Solidの色だけを表示する
        cd.SolidColorOnly = True
        'カスタムカラーに指定した色を追加する
        cd.CustomColors = New Integer() _
            {8405247, 16744512, 8453952, 4227327}

        'ヘルプボタンを表示する
        cd.ShowHelp = True
        'ダイアログを表示する

        If cd.ShowDialog() = DialogResult.OK Then
            'OKボタンがクリックされたとき、選択された色を取得
            TextBox2.BackColor = cd.Color
        End If

        'リソースを解放する
        cd.Dispose()

    End Sub


End Class
