''' <summary>
''' Builds a tweet from the saved lead text and Form1's current programme title and address. The
''' user can edit it before Button1 opens the web tweet intent with it in the browser.
''' </summary>
Public Class twitter

    Private Sub twitter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = My.Settings.twitter_moji & " " & Form1.housou_title & " " & Form1.housou_url
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.burauza("https://twitter.com/intent/tweet?text=" & Uri.EscapeDataString(TextBox1.Text))
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
