<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Image
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Pic_Image = New System.Windows.Forms.PictureBox()
        CType(Me.Pic_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pic_Image
        '
        Me.Pic_Image.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic_Image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Image.TabStop = False
        Me.Pic_Image.Location = New System.Drawing.Point(0, 0)
        Me.Pic_Image.Name = "Pic_Image"
        Me.Pic_Image.Size = New System.Drawing.Size(160, 120)
        Me.Pic_Image.TabIndex = 0
        '
        'Frm_Image
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(160, 120)
        Me.Controls.Add(Me.Pic_Image)
        Me.Name = "Frm_Image"
        Me.Text = "Frm_Image"
        CType(Me.Pic_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pic_Image As System.Windows.Forms.PictureBox
End Class
