' Lets the user view and prune the lines of nglist.txt, stored beside the executable, then saves
' them and shows the result in Form1's list box. On load the file fills ListBox1, Button1 deletes
' the selected line, and Button2 rewrites the file from the list, closes this form and reloads
' Form1.ListBox1 from the saved file.
Imports System.IO

Public Class nglist2
    Dim ExefileDir As String = My.Application.Info.DirectoryPath
    Dim fileName As String = ExefileDir + "\nglist.txt"

    Private Sub nglist2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any exception, such as a missing file, is swallowed, so the list stays empty or partly
        ' filled.
        Try
            ListBox1.HorizontalScrollbar = True
            ListBox1.Items.Clear()

            Dim objStreamReader As StreamReader = _
                New StreamReader(fileName, _
                    System.Text.Encoding.Default)

            ' Peek returns -1 only at end of stream, so blank lines are kept as items.
            Do While objStreamReader.Peek() <> -1
                ListBox1.Items.Add(objStreamReader.ReadLine())
            Loop

            objStreamReader.Close()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        i = ListBox1.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected, so the click then does nothing.
        If i >= 0 Then
            ListBox1.Items.RemoveAt(i)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' False overwrites instead of appending, and the encoding matches the one used for
            ' reading.
            Using writer As StreamWriter = New StreamWriter(fileName, _
            False, System.Text.Encoding.Default)

                Dim i As Integer
                For i = 0 To ListBox1.Items.Count - 1
                    writer.WriteLine(ListBox1.Items.Item(i).ToString)
                Next i
            End Using

            Me.Close()

            Form1.ListBox1.HorizontalScrollbar = True
            Form1.ListBox1.Items.Clear()

            Dim objStreamReader As StreamReader = _
                New StreamReader(fileName, _
                    System.Text.Encoding.Default)

            Do While objStreamReader.Peek() <> -1
                Form1.ListBox1.Items.Add(objStreamReader.ReadLine())
            Loop

            objStreamReader.Close()

        Catch ex As Exception
            ' This also catches failures in the reload after saving, when the file may already
            ' have been written.
            MsgBox("エラーが起こり保存できませんでした。")
        End Try

    End Sub
End Class
