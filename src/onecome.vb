Public Class onecome

    ''' <summary>Posts the text at once through the main window's posting worker.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As Form1 = CType(Me.Owner, Form1)
        f.coment_TextBox.Text = TextBox1.Text
        Try
            f.BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception

        End Try
    End Sub
End Class
