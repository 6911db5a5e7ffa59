<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmScreen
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
        Me.components = New System.ComponentModel.Container()
        Me.PanelWelcome = New System.Windows.Forms.Panel()
        Me.pixWelcomeBG = New System.Windows.Forms.PictureBox()
        Me.panelDraw = New System.Windows.Forms.Panel()
        Me.pixDrawBG = New System.Windows.Forms.PictureBox()
        Me.panelResult = New System.Windows.Forms.Panel()
        Me.pixResultBG = New System.Windows.Forms.PictureBox()
        Me.tmrHScroll = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDraw = New System.Windows.Forms.Timer(Me.components)
        Me.tmrShowresult = New System.Windows.Forms.Timer(Me.components)
        Me.PanelWelcome.SuspendLayout()
        CType(Me.pixWelcomeBG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDraw.SuspendLayout()
        CType(Me.pixDrawBG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelResult.SuspendLayout()
        CType(Me.pixResultBG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelWelcome
        '
        Me.PanelWelcome.BackColor = System.Drawing.Color.Transparent
        Me.PanelWelcome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelWelcome.Controls.Add(Me.pixWelcomeBG)
        Me.PanelWelcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelWelcome.Location = New System.Drawing.Point(0, 0)
        Me.PanelWelcome.Name = "PanelWelcome"
        Me.PanelWelcome.Size = New System.Drawing.Size(609, 423)
        Me.PanelWelcome.TabIndex = 0
        '
        'pixWelcomeBG
        '
        Me.pixWelcomeBG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pixWelcomeBG.Location = New System.Drawing.Point(0, 0)
        Me.pixWelcomeBG.Name = "pixWelcomeBG"
        Me.pixWelcomeBG.Size = New System.Drawing.Size(609, 423)
        Me.pixWelcomeBG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pixWelcomeBG.TabIndex = 2
        Me.pixWelcomeBG.TabStop = False
        '
        'panelDraw
        '
        Me.panelDraw.Controls.Add(Me.pixDrawBG)
        Me.panelDraw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDraw.Location = New System.Drawing.Point(0, 0)
        Me.panelDraw.Name = "panelDraw"
        Me.panelDraw.Size = New System.Drawing.Size(609, 423)
        Me.panelDraw.TabIndex = 2
        '
        'pixDrawBG
        '
        Me.pixDrawBG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pixDrawBG.Location = New System.Drawing.Point(0, 0)
        Me.pixDrawBG.Name = "pixDrawBG"
        Me.pixDrawBG.Size = New System.Drawing.Size(609, 423)
        Me.pixDrawBG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pixDrawBG.TabIndex = 0
        Me.pixDrawBG.TabStop = False
        '
        'panelResult
        '
        Me.panelResult.Controls.Add(Me.pixResultBG)
        Me.panelResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelResult.Location = New System.Drawing.Point(0, 0)
        Me.panelResult.Name = "panelResult"
        Me.panelResult.Size = New System.Drawing.Size(609, 423)
        Me.panelResult.TabIndex = 3
        '
        'pixResultBG
        '
        Me.pixResultBG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pixResultBG.Location = New System.Drawing.Point(0, 0)
        Me.pixResultBG.Name = "pixResultBG"
        Me.pixResultBG.Size = New System.Drawing.Size(609, 423)
        Me.pixResultBG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pixResultBG.TabIndex = 0
        Me.pixResultBG.TabStop = False
        '
        'tmrHScroll
        '
        Me.tmrHScroll.Interval = 1000
        '
        'tmrDraw
        '
        Me.tmrDraw.Interval = 2
        '
        'tmrShowresult
        '
        Me.tmrShowresult.Interval = 5
        '
        'FrmScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(609, 423)
        Me.Controls.Add(Me.panelResult)
        Me.Controls.Add(Me.panelDraw)
        Me.Controls.Add(Me.PanelWelcome)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmScreen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelWelcome.ResumeLayout(False)
        CType(Me.pixWelcomeBG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDraw.ResumeLayout(False)
        CType(Me.pixDrawBG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelResult.ResumeLayout(False)
        CType(Me.pixResultBG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelWelcome As System.Windows.Forms.Panel
    Friend WithEvents panelDraw As System.Windows.Forms.Panel
    Friend WithEvents pixWelcomeBG As System.Windows.Forms.PictureBox
    Friend WithEvents pixDrawBG As System.Windows.Forms.PictureBox
    Friend WithEvents panelResult As System.Windows.Forms.Panel
    Friend WithEvents pixResultBG As System.Windows.Forms.PictureBox
    Friend WithEvents tmrHScroll As System.Windows.Forms.Timer
    Friend WithEvents tmrDraw As System.Windows.Forms.Timer
    Friend WithEvents tmrShowresult As System.Windows.Forms.Timer
End Class
