''' <summary>
''' Checks the past-comment log. The log fills DataGridView2 in comment order, and the menu item
''' hides it again. A later programme's log replaces the earlier one, and Stop ends both the live
''' and past readers. The tests wait for BackgroundWorker2, the live reader, and BackgroundWorker3,
''' the past reader, to go idle before they go on.
''' </summary>
Public Class PastCommentTests

    <Fact>
    Public Sub PastLog_FillsSecondGridInOrder_AndHidesAgain()
        StartSite()
        Cookie("Firefox", "viewer-session")
        ' The notice and four posts are on the site before the form starts, so they are past
        ' comments after the site's own first comment.
        Broadcast("lv400", "<font color=""#00ffff"">お知らせ</font>")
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
            ' Only the first four rows are compared; the notice appears with its markup stripped.
            Assert.Equal({"1こんばんは", "2お知らせ", "3過去1", "4過去2"}, past.Take(4))
            Assert.True(UI(f, Function() f.DataGridView2.Visible))
            UI(f, Sub() f.過去ログ取得LToolStripMenuItem.PerformClick())
            Assert.False(UI(f, Function() f.DataGridView2.Visible))
            ' After a stop, another programme's past comments replace these.
            UI(f, Sub() f.ToolStripButton2.PerformClick())
            Post("viewer-session", "lv400", "おわり")
            WaitFor(Function() Not UI(f, Function() f.BackgroundWorker2.IsBusy OrElse f.BackgroundWorker3.IsBusy))
            Connect(f, "lv420")
            WaitFor(Function() GridRows(f).Length >= 1)
            UI(f, Sub() f.過去ログ取得LToolStripMenuItem.PerformClick())
            ' Waits until the new programme's comment heads the log, since old rows may show until
            ' they are replaced; exactly one row must then remain.
            WaitFor(Function() UI(f, Function() f.DataGridView2.Rows.Count > 0 AndAlso CStr(f.DataGridView2.Rows(0).Cells(3).Value) = "さようなら"))
            Assert.Equal(1, UI(f, Function() f.DataGridView2.Rows.Count))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub

    <Fact>
    Public Sub Stop_EndsLiveAndPastReaders()
        StartSite()
        Cookie("Firefox", "viewer-session")
        Dim f As Form1 = AppHost.Start()
        Try
            Connect(f, "lv410")
            WaitFor(Function() GridRows(f).Length >= 1)
            UI(f, Sub() f.過去ログ取得LToolStripMenuItem.PerformClick())
            ' The bar hides once the first past comment is in; the reader then waits for more.
            WaitFor(Function() UI(f, Function() Not f.ProgressBar1.Visible AndAlso f.BackgroundWorker3.IsBusy))
            UI(f, Sub() f.ToolStripButton2.PerformClick())
            ' An anonymous comment reaches the live reader's rules first, with no user page to read.
            Post("viewer-session", "lv410", "おやすみ", "184")
            ' Both workers must go idle after the stop.
            WaitFor(Function() Not UI(f, Function() f.BackgroundWorker2.IsBusy OrElse f.BackgroundWorker3.IsBusy), 5)
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class
