''' <summary>
''' Checks what is sent for reading aloud, captured from Console output. Ordinary comments carry the
''' speed, tone, volume and voice chosen in the dialog, and the broadcaster's comment is not sent.
''' Once bou_Label reads 0, the command carries only the text.
''' </summary>
Public Class ReadAloudTests

    <Fact>
    Public Sub ReadAloud_OrdinaryCommentsWithChosenValues_NotTheBroadcaster()
        Dim output As New StringWriter
        Dim console As TextWriter = System.Console.Out
        Dim f As Form1 = AppHost.Start()
        Try
            Dim d As bouyomichan = OpenDialog(Of bouyomichan)(f, Sub() f.棒読みちゃん設定ToolStripMenuItem.PerformClick())
            UI(d, Sub()
                      d.CheckBox1.Checked = True
                      d.ComboBox1.SelectedIndex = 3
                      d.NumericUpDown1.Value = 120
                      d.NumericUpDown2.Value = 90
                      d.NumericUpDown3.Value = 70
                      d.Button1.PerformClick()
                  End Sub)
            ' Output is captured only while comments arrive. It is restored in Finally as well, so
            ' a failure never leaves Console redirected.
            System.Console.SetOut(output)
            Receive(f, 1, "a1", "読んでね")
            Receive(f, 2, "owner", "主の声", premium:="3")
            UI(f, Sub() f.bou_Label.Text = "0")
            Receive(f, 3, "a1", "標準の声")
            System.Console.SetOut(console)
            Assert.Equal({"TalkTask text=読んでね speed=120 tone=90 volume=70 voice=3", "TalkTask text=標準の声"},
                         output.ToString().Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries))
        Finally
            System.Console.SetOut(console)
            AppHost.Stop(f)
        End Try
    End Sub
End Class
