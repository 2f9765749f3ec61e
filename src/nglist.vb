' Lets the user edit a line-per-entry list kept in a text file beside the executable. Loading
' takes Form1's selected grid row's second cell into the text box and fills the list from the
' file. Button1 appends that text, and Button2 saves the list and refreshes Form1's list from the
' saved file.
Imports System.Text
Imports System.IO
Public Class nglist
    Dim ExefileDir As String = My.Application.Info.DirectoryPath
    Dim fileName As String = ExefileDir & "\nglist.txt"
    Private Sub nglist_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            ' With several rows selected, each pass overwrites the box, so the last row enumerated
            ' wins.
            For Each r As DataGridViewRow In Form1.DataGridView1.SelectedRows
                Dim cell As String = Convert.ToString(Form1.DataGridView1.Rows(r.Index).Cells(1).Value)
                TextBox1.Text = cell
            Next
            ListBox1.HorizontalScrollbar = True
            ListBox1.Items.Clear()
            ' If the file can't be opened, the empty Catch leaves the list cleared and the form
            ' still opens.
            Dim sr As New StreamReader(fileName, System.Text.Encoding.Default)
            Do While sr.Peek <> -1
                ListBox1.Items.Add(sr.ReadLine)
            Loop
            sr.Close()
        Catch ex As Exception

        End Try

    End Sub

   

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Try
           
            ' False overwrites the file, so the list replaces what was saved.
            Using sw As New StreamWriter(fileName, False, System.Text.Encoding.Default)
                For i = 0 To ListBox1.Items.Count - 1
                    sw.WriteLine(ListBox1.Items(i).ToString)
                Next
            End Using


            
            Form1.ListBox1.HorizontalScrollbar = True
            Form1.ListBox1.Items.Clear()
            ' Reading the file back makes Form1 show exactly what was written.
            Dim sr As New StreamReader(fileName, System.Text.Encoding.Default)
            Do While sr.Peek <> -1
                Form1.ListBox1.Items.Add(sr.ReadLine)
            Loop
            sr.Close()
        Catch ex As Exception
            ' The dialog stays open with the entries, so the user can try again.
            MsgBox("エラーが起こり保存できませんでした。")
            Return
        End Try
        Me.Close()
    End Sub


    

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ListBox1.Items.Add(TextBox1.Text)
    End Sub
End Class
