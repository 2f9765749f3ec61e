<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_View
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Pnl_Button = New System.Windows.Forms.Panel
        Me.Btn_Device = New System.Windows.Forms.Button
        Me.Pic_View = New System.Windows.Forms.PictureBox
        Me.Pnl_Button.SuspendLayout()
        CType(Me.Pic_View, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pnl_Button
        '
        Me.Pnl_Button.Controls.Add(Me.Btn_Device)
        Me.Pnl_Button.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pnl_Button.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Button.Name = "Pnl_Button"
        Me.Pnl_Button.Size = New System.Drawing.Size(192, 26)
        Me.Pnl_Button.TabIndex = 0
        '
        'Btn_Device
        '
        Me.Btn_Device.Location = New System.Drawing.Point(0, 0)
        Me.Btn_Device.Name = "Btn_Device"
        Me.Btn_Device.Size = New System.Drawing.Size(96, 25)
        Me.Btn_Device.TabIndex = 0
        Me.Btn_Device.Text = "デバイス"
        Me.Btn_Device.UseVisualStyleBackColor = True
        '
        'Pic_View
        '
        Me.Pic_View.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic_View.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic_View.Location = New System.Drawing.Point(0, 26)
        Me.Pic_View.Name = "Pic_View"
        Me.Pic_View.Size = New System.Drawing.Size(192, 155)
        Me.Pic_View.TabIndex = 2
        Me.Pic_View.TabStop = False
        '
        'Frm_View
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(192, 181)
        Me.Controls.Add(Me.Pic_View)
        Me.Controls.Add(Me.Pnl_Button)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(198, 205)
        Me.Name = "Frm_View"
        Me.Text = "WEBカメラ情報"
        Me.Pnl_Button.ResumeLayout(False)
        CType(Me.Pic_View, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pnl_Button As System.Windows.Forms.Panel
    Friend WithEvents Btn_Device As System.Windows.Forms.Button
    Friend WithEvents Pic_View As System.Windows.Forms.PictureBox
End Class
