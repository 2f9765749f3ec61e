''' <summary>
''' Copies the settings dialog's choices into Form1's matching controls when the dialog closes,
''' whether through Button1 or any other way. Form1 therefore sees the new values only after the
''' dialog is closed.
''' </summary>
Public Class Settei

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Settei_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Owner must be a Form1: the values are copied to the main window's mirror controls.
        Dim f As Form1 = CType(Me.Owner, Form1)
        f.gazou_no_CheckBox.Checked = CheckBox1.Checked
        f.iyayo_CheckBox.Checked = CheckBox2.Checked
        f.iyayohihyouji_CheckBox.Checked = CheckBox3.Checked
        f.pure_CheckBox.Checked = CheckBox4.Checked
        f.window_CheckBox.Checked = CheckBox5.Checked
        f.syoken_CheckBox.Checked = CheckBox6.Checked
        f.TextBox2.Text = TextBox1.Text
        f.kotenan2_CheckBox.Checked = CheckBox7.Checked
        f.kote_no2_CheckBox.Checked = CheckBox8.Checked
        f.hotaru2_CheckBox.Checked = CheckBox9.Checked
        ' Form1's Timer1_Tick reads this text back with Val as the number of minutes before the
        ' programme's end at which the closing music starts.
        f.syuryou_music_time_TextBox.Text = NumericUpDown1.Value.ToString()
    End Sub
End Class
