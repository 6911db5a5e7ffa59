<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEntry))
        Me.btnSettings = New System.Windows.Forms.Button
        Me.btnDraw = New System.Windows.Forms.Button
        Me.btnRedraw = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbReg = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnSettings
        '
        Me.btnSettings.BackColor = System.Drawing.Color.Gold
        Me.btnSettings.FlatAppearance.BorderSize = 0
        Me.btnSettings.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSettings.ForeColor = System.Drawing.Color.Red
        Me.btnSettings.Location = New System.Drawing.Point(204, 74)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(152, 46)
        Me.btnSettings.TabIndex = 0
        Me.btnSettings.Text = "抽奖设置"
        Me.btnSettings.UseVisualStyleBackColor = False
        '
        'btnDraw
        '
        Me.btnDraw.BackColor = System.Drawing.Color.Gold
        Me.btnDraw.FlatAppearance.BorderSize = 0
        Me.btnDraw.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnDraw.ForeColor = System.Drawing.Color.Red
        Me.btnDraw.Location = New System.Drawing.Point(204, 150)
        Me.btnDraw.Name = "btnDraw"
        Me.btnDraw.Size = New System.Drawing.Size(152, 46)
        Me.btnDraw.TabIndex = 1
        Me.btnDraw.Text = "开始抽奖"
        Me.btnDraw.UseVisualStyleBackColor = False
        '
        'btnRedraw
        '
        Me.btnRedraw.BackColor = System.Drawing.Color.Gold
        Me.btnRedraw.Enabled = False
        Me.btnRedraw.FlatAppearance.BorderSize = 0
        Me.btnRedraw.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnRedraw.ForeColor = System.Drawing.Color.Red
        Me.btnRedraw.Location = New System.Drawing.Point(204, 226)
        Me.btnRedraw.Name = "btnRedraw"
        Me.btnRedraw.Size = New System.Drawing.Size(152, 46)
        Me.btnRedraw.TabIndex = 2
        Me.btnRedraw.Text = "重新抽奖"
        Me.btnRedraw.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gold
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(204, 302)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(152, 46)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "退出抽奖"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(536, 37)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "抽奖界面快捷键：【回车】或【空格】键开始或停止抽奖 【F1】显示抽奖封面  【ESC】退出抽奖【F8】显示抽奖结果 【F4" & _
            "】临时补奖  "
        '
        'lbReg
        '
        Me.lbReg.AutoSize = True
        Me.lbReg.BackColor = System.Drawing.Color.Transparent
        Me.lbReg.LinkColor = System.Drawing.Color.White
        Me.lbReg.Location = New System.Drawing.Point(502, 362)
        Me.lbReg.Name = "lbReg"
        Me.lbReg.Size = New System.Drawing.Size(32, 17)
        Me.lbReg.TabIndex = 5
        Me.lbReg.TabStop = True
        Me.lbReg.Text = "注册"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(165, 376)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(219, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "网址：www.draw-tools.example QQ:12345678"
        '
        'FrmEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.entrybg
        Me.ClientSize = New System.Drawing.Size(560, 399)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbReg)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btnRedraw)
        Me.Controls.Add(Me.btnDraw)
        Me.Controls.Add(Me.btnSettings)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "FrmEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmEntry"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents btnDraw As System.Windows.Forms.Button
    Friend WithEvents btnRedraw As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbReg As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
