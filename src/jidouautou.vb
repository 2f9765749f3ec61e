' Edits a list table bound to a grid and keeps it in repcome.xml beside the application. The file
' is read into the dataset on load, and the whole table is written back on close. Closing also
' copies this form's check box state onto Form1's jidououtou_CheckBox, so the form must be shown
' with a Form1 as its Owner.
Imports System.Xml

Public Class jidouautou
    Public ds As New DataSet1
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    Private Sub jidouautou_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' This runs outside the Try, so an owner that is not a Form1 throws here before the table
        ' is saved.
        If CheckBox1.Checked = True Then
            CType(Me.Owner, Form1).jidououtou_CheckBox.Checked = True
        Else
            CType(Me.Owner, Form1).jidououtou_CheckBox.Checked = False
        End If
        Try
            Dim AppPath As String
            AppPath = My.Application.Info.DirectoryPath
            Dim easyPath As String = AppPath & "\repcome.xml"
            ' WriteXml overwrites the file with the current rows, and any failure only shows a
            ' generic message.
            ds.商品リスト.WriteXml(easyPath)
        Catch ex As Exception
            MsgBox("エラーが発生しました")
        End Try

    End Sub

    Private Sub jidouautou_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The table is bound before reading, so if the file is missing or unreadable, the empty
        ' catch below leaves an empty table that is still bound.
        DataGridView1.DataSource = ds.商品リスト

        Try
            Dim AppPath As String
            AppPath = My.Application.Info.DirectoryPath
            Dim easyPath As String = AppPath & "\repcome.xml"
            Dim settings As New XmlReaderSettings()
            ' The reader refuses DTDs and resolves no external resources while loading the file.
            settings.DtdProcessing = DtdProcessing.Prohibit
            settings.XmlResolver = Nothing
            Using reader As XmlReader = XmlReader.Create(easyPath, settings)
                ds.商品リスト.ReadXml(reader)
            End Using
            ' Bound again so that Mono's grid shows the values of the rows just read.
            DataGridView1.DataSource = Nothing
            DataGridView1.DataSource = ds.商品リスト
        Catch ex As Exception
        End Try

    End Sub
End Class
