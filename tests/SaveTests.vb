''' <summary>
''' Checks the CSV save: a header, then one line per row, with commas and quotes inside values
''' quoted by CSV rules.
''' </summary>
Public Class SaveTests

    <Fact>
    Public Sub Csv_WritesHeaderAndRowsQuoted()
        Dim file As String = Path.Combine(Folder, "out.csv")
        IO.File.Delete(file)
        Dim f As Form1 = AppHost.Start()
        Try
            Receive(f, 1, "a1", "最初")
            Receive(f, 2, "a,2", "二""番目")
            ' The save raises a dialog while the menu click runs on the UI thread, so a separate
            ' thread waits for that dialog and presses its accept button.
            Dim answer As New Threading.Thread(Sub()
                                                   Dim d As Form = Nothing
                                                   WaitFor(Function()
                                                               d = OpenForms().FirstOrDefault(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)
                                                               Return d IsNot Nothing
                                                           End Function)
                                                   d.Invoke(Sub() CType(d.AcceptButton, Button).PerformClick())
                                               End Sub)
            answer.Start()
            UI(f, Sub()
                      f.sfdCsvFile.FileName = file
                      f.CSV形式で保存SToolStripMenuItem.PerformClick()
                  End Sub)
            Dim time As String = DateTimeOffset.FromUnixTimeSeconds(1700000000).LocalDateTime.ToString("HH:mm:ss")
            ' "a,2" is wrapped in quotes, and the comment's quote is doubled inside quotes. The
            ' empty info and image give the trailing commas. The file is read in the system
            ' default encoding.
            Assert.Equal({"コメ番,ユーザーID,時間,コメント,情報,画像", "1,a1," & time & ",最初,,", "2,""a,2""," & time & ",""二""""番目"",,"},
                         IO.File.ReadAllLines(file, Text.Encoding.Default))
        Finally
            AppHost.Stop(f)
        End Try
    End Sub
End Class
