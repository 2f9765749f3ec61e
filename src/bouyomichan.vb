Public Class bouyomichan

    ''' <summary>combo_Label keeps the chosen voice's number; 0 is the default voice.</summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        combo_Label.Text = ComboBox1.SelectedIndex.ToString()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub bouyomichan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Owner must be a Form1: the values are copied to the main window's labels and checkbox.
        Dim f As Form1 = CType(Me.Owner, Form1)
        f.bou_Label.Text = combo_Label.Text
        f.bou_Label2.Text = NumericUpDown1.Value.ToString()
        f.bou_Label3.Text = NumericUpDown2.Value.ToString()
        f.bou_Label4.Text = NumericUpDown3.Value.ToString()
        f.bouyomi_CheckBox.Checked = CheckBox1.Checked
    End Sub
End Class
