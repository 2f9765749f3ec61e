''' <summary>
''' Checks that start loads the nickname table, colour table, NG list and reply rules from their
''' files, that closing writes the tables back, and that settings survive a restart. It also checks
''' that xHashTable.ReadXml stops after its own element.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_LoadsFilesAndClosingSavesThem_RestartKeepsSettings()
        Dim kote As String = Path.Combine(Folder, "kote.xml")
        Dim color As String = Path.Combine(Folder, "kote_color.xml")
        Dim ht As New Hashtable From {{"2000002", "はなちゃん"}}
        ' Nickname and colour tables are linked by name: the colour entry is keyed by the
        ' nickname, not by the id.
        Form1.XmlSerialize(kote, ht)
        IO.File.WriteAllText(color, "<?xml version=""1.0""?><xHashTable><Entry key=""はなちゃん"">Pink</Entry></xHashTable>")
        IO.File.WriteAllText(Path.Combine(Folder, "nglist.txt"), "荒らし" & vbCrLf, Text.Encoding.Default)
        Dim ds As New DataSet1
        ds.商品リスト.Rows.Add("こんにちは", "いらっしゃい")
        ds.商品リスト.WriteXml(Path.Combine(Folder, "repcome.xml"))

        Dim f As Form1 = AppHost.Start(keepFiles:=True)
        Try
            Assert.Equal(746, f.Width)
            Assert.Equal({"荒らし"}, UI(f, Function() f.ListBox1.Items.Cast(Of String)().ToArray()))
            Assert.Equal("はなちゃん", f.ht3("2000002"))
            Assert.Equal("Pink", f.kote_color("はなちゃん"))
            Assert.Equal("いらっしゃい", UI(f, Function() f.DataGridView3.Item(1, 0).Value))
            f.ht3("3000003") = "うんえい"
            ' Both files are deleted after the change, so the checks after Stop pass only if
            ' closing writes them again.
            IO.File.Delete(kote)
            IO.File.Delete(color)
        Finally
            AppHost.Stop(f)
        End Try
        Assert.Equal("うんえい", Form1.XmlDeserialize(kote)("3000003"))
        Assert.Contains("はなちゃん", IO.File.ReadAllText(color))
        f = AppHost.Start(keepFiles:=True, keepSettings:=True)
        Try
            Assert.Equal("わこつ", UI(f, Function() f.TextBox_1.Text))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub ColourTable_ReadsOnlyItsOwnElement()
        Using r As Xml.XmlReader = Xml.XmlReader.Create(New StringReader("<a><xHashTable><Entry key=""k"">Pink</Entry></xHashTable><b>次</b></a>"))
            r.ReadToDescendant("xHashTable")
            Dim t As New xHashTable
            t.ReadXml(r)
            Assert.Equal("Pink", t("k"))
            ' The reader must rest on the next sibling b, neither inside xHashTable nor past b.
            Assert.Equal("b", r.Name)
        End Using
    End Sub
End Class
