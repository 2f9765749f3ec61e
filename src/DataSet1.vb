''' <summary>
''' The data set behind the auto-reply table: keyword (column 0) and reply (column 1).
''' </summary>
Public Class DataSet1
    Inherits DataSet

    Public ReadOnly 商品リスト As New DataTable("商品リスト")

    Public Sub New()
        MyBase.New("DataSet1")
        商品リスト.Columns.Add("キーワード", GetType(String))
        商品リスト.Columns.Add("返答", GetType(String))
        Tables.Add(商品リスト)
    End Sub
End Class
