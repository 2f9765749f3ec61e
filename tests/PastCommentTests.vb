Public Class PastCommentTests

    <Fact>
    Public Sub PastLog_FillsSecondGridInOrder_AndHidesAgain()
        StartSite()
        Cookie("Firefox", "viewer-session")
        For i As Integer = 1 To 4
            Post("staff-session", "lv400", "過去" & i)
        Next
        Dim f As Form1 = AppHost.Start()
        Try
            Connect(f, "lv400")
            WaitFor(Function() GridRows(f).Length >= 1)
            UI(f, Sub() f.過去ログ取得LToolStripMenuItem.PerformClick())
            WaitFor(Function() UI(f, Function() f.DataGridView2.DataSource IsNot Nothing))
            Dim past As String() = UI(f, Function() f.DataGridView2.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value) & CStr(r.Cells(3).Value)).ToArray())
            Assert.Equal({"1こんばんは", "2過去1", "3過去2"}, past.Take(3))
            Assert.True(UI(f, Function() f.DataGridView2.Visible))
            UI(f, Sub() f.過去ログ取得LToolStripMenuItem.PerformClick())
            Assert.False(UI(f, Function() f.DataGridView2.Visible))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class
