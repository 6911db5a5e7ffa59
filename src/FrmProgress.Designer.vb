<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProgress
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pbImportPhoto = New System.Windows.Forms.ProgressBar()
        Me.bwImportphoto = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'pbImportPhoto
        '
        Me.pbImportPhoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbImportPhoto.Location = New System.Drawing.Point(0, 0)
        Me.pbImportPhoto.Name = "pbImportPhoto"
        Me.pbImportPhoto.Size = New System.Drawing.Size(311, 24)
        Me.pbImportPhoto.TabIndex = 0
        '
        'bwImportphoto
        '
        Me.bwImportphoto.WorkerReportsProgress = True
        '
        'FrmProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(311, 24)
        Me.Controls.Add(Me.pbImportPhoto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "加载数据"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbImportPhoto As System.Windows.Forms.ProgressBar
    Friend WithEvents bwImportphoto As System.ComponentModel.BackgroundWorker
End Class
