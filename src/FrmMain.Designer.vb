<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tpAudience = New System.Windows.Forms.TabPage()
        Me.rbNumber = New System.Windows.Forms.RadioButton()
        Me.rbPhoto = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumbers = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPhotoFolder = New System.Windows.Forms.TextBox()
        Me.btnPhotoFolder = New System.Windows.Forms.Button()
        Me.chkRepeat = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudHideStart = New System.Windows.Forms.NumericUpDown()
        Me.nudHideEnd = New System.Windows.Forms.NumericUpDown()
        Me.tpAwards = New System.Windows.Forms.TabPage()
        Me.lvAwards = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAwardName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAwardTotal = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAwardEach = New System.Windows.Forms.TextBox()
        Me.btnAwardAdd = New System.Windows.Forms.Button()
        Me.btnAwardEdit = New System.Windows.Forms.Button()
        Me.btnAwardDel = New System.Windows.Forms.Button()
        Me.btnPreset = New System.Windows.Forms.Button()
        Me.tpScreen = New System.Windows.Forms.TabPage()
        Me.lbTexts = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.btnFont = New System.Windows.Forms.Button()
        Me.lbFiles = New System.Windows.Forms.ListBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnFile = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.tabMain.SuspendLayout()
        Me.tpAudience.SuspendLayout()
        CType(Me.nudHideStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHideEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpAwards.SuspendLayout()
        Me.tpScreen.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpAudience)
        Me.tabMain.Controls.Add(Me.tpAwards)
        Me.tabMain.Controls.Add(Me.tpScreen)
        Me.tabMain.Location = New System.Drawing.Point(12, 12)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(496, 350)
        Me.tabMain.TabIndex = 0
        '
        'tpAudience
        '
        Me.tpAudience.Controls.Add(Me.rbNumber)
        Me.tpAudience.Controls.Add(Me.rbPhoto)
        Me.tpAudience.Controls.Add(Me.Label1)
        Me.tpAudience.Controls.Add(Me.txtNumbers)
        Me.tpAudience.Controls.Add(Me.Label2)
        Me.tpAudience.Controls.Add(Me.txtPhotoFolder)
        Me.tpAudience.Controls.Add(Me.btnPhotoFolder)
        Me.tpAudience.Controls.Add(Me.chkRepeat)
        Me.tpAudience.Controls.Add(Me.Label3)
        Me.tpAudience.Controls.Add(Me.nudHideStart)
        Me.tpAudience.Controls.Add(Me.nudHideEnd)
        Me.tpAudience.Location = New System.Drawing.Point(4, 26)
        Me.tpAudience.Name = "tpAudience"
        Me.tpAudience.Size = New System.Drawing.Size(488, 320)
        Me.tpAudience.TabIndex = 0
        Me.tpAudience.Text = "抽奖人员"
        Me.tpAudience.UseVisualStyleBackColor = True
        '
        'rbNumber
        '
        Me.rbNumber.AutoSize = True
        Me.rbNumber.Location = New System.Drawing.Point(20, 12)
        Me.rbNumber.Name = "rbNumber"
        Me.rbNumber.TabIndex = 0
        Me.rbNumber.Text = "号码抽奖"
        '
        'rbPhoto
        '
        Me.rbPhoto.AutoSize = True
        Me.rbPhoto.Location = New System.Drawing.Point(260, 12)
        Me.rbPhoto.Name = "rbPhoto"
        Me.rbPhoto.TabIndex = 1
        Me.rbPhoto.Text = "照片抽奖"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "号码名单（每行一个）："
        '
        'txtNumbers
        '
        Me.txtNumbers.Location = New System.Drawing.Point(20, 64)
        Me.txtNumbers.Multiline = True
        Me.txtNumbers.Name = "txtNumbers"
        Me.txtNumbers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNumbers.Size = New System.Drawing.Size(220, 240)
        Me.txtNumbers.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(260, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "照片文件夹："
        '
        'txtPhotoFolder
        '
        Me.txtPhotoFolder.Location = New System.Drawing.Point(260, 64)
        Me.txtPhotoFolder.Name = "txtPhotoFolder"
        Me.txtPhotoFolder.Size = New System.Drawing.Size(165, 23)
        Me.txtPhotoFolder.TabIndex = 3
        '
        'btnPhotoFolder
        '
        Me.btnPhotoFolder.Location = New System.Drawing.Point(430, 60)
        Me.btnPhotoFolder.Name = "btnPhotoFolder"
        Me.btnPhotoFolder.Size = New System.Drawing.Size(40, 30)
        Me.btnPhotoFolder.TabIndex = 4
        Me.btnPhotoFolder.Text = "..."
        Me.btnPhotoFolder.UseVisualStyleBackColor = True
        '
        'chkRepeat
        '
        Me.chkRepeat.AutoSize = True
        Me.chkRepeat.Location = New System.Drawing.Point(260, 110)
        Me.chkRepeat.Name = "chkRepeat"
        Me.chkRepeat.TabIndex = 5
        Me.chkRepeat.Text = "允许重复中奖"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(260, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "号码隐藏位置（从 / 到）："
        '
        'nudHideStart
        '
        Me.nudHideStart.Location = New System.Drawing.Point(260, 172)
        Me.nudHideStart.Name = "nudHideStart"
        Me.nudHideStart.Size = New System.Drawing.Size(70, 23)
        Me.nudHideStart.TabIndex = 6
        '
        'nudHideEnd
        '
        Me.nudHideEnd.Location = New System.Drawing.Point(350, 172)
        Me.nudHideEnd.Name = "nudHideEnd"
        Me.nudHideEnd.Size = New System.Drawing.Size(70, 23)
        Me.nudHideEnd.TabIndex = 7
        '
        'tpAwards
        '
        Me.tpAwards.Controls.Add(Me.lvAwards)
        Me.tpAwards.Controls.Add(Me.Label4)
        Me.tpAwards.Controls.Add(Me.txtAwardName)
        Me.tpAwards.Controls.Add(Me.Label5)
        Me.tpAwards.Controls.Add(Me.txtAwardTotal)
        Me.tpAwards.Controls.Add(Me.Label6)
        Me.tpAwards.Controls.Add(Me.txtAwardEach)
        Me.tpAwards.Controls.Add(Me.btnAwardAdd)
        Me.tpAwards.Controls.Add(Me.btnAwardEdit)
        Me.tpAwards.Controls.Add(Me.btnAwardDel)
        Me.tpAwards.Controls.Add(Me.btnPreset)
        Me.tpAwards.Location = New System.Drawing.Point(4, 26)
        Me.tpAwards.Name = "tpAwards"
        Me.tpAwards.Size = New System.Drawing.Size(488, 320)
        Me.tpAwards.TabIndex = 1
        Me.tpAwards.Text = "奖项设置"
        Me.tpAwards.UseVisualStyleBackColor = True
        '
        'lvAwards
        '
        Me.lvAwards.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvAwards.FullRowSelect = True
        Me.lvAwards.GridLines = True
        Me.lvAwards.HideSelection = False
        Me.lvAwards.Location = New System.Drawing.Point(20, 12)
        Me.lvAwards.MultiSelect = False
        Me.lvAwards.Name = "lvAwards"
        Me.lvAwards.Size = New System.Drawing.Size(450, 180)
        Me.lvAwards.TabIndex = 0
        Me.lvAwards.UseCompatibleStateImageBehavior = False
        Me.lvAwards.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "奖项"
        Me.ColumnHeader1.Width = 220
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "数量"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "每次抽取"
        Me.ColumnHeader3.Width = 100
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 205)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "奖项："
        '
        'txtAwardName
        '
        Me.txtAwardName.Location = New System.Drawing.Point(20, 226)
        Me.txtAwardName.Name = "txtAwardName"
        Me.txtAwardName.Size = New System.Drawing.Size(180, 23)
        Me.txtAwardName.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(215, 205)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "数量："
        '
        'txtAwardTotal
        '
        Me.txtAwardTotal.Location = New System.Drawing.Point(215, 226)
        Me.txtAwardTotal.Name = "txtAwardTotal"
        Me.txtAwardTotal.Size = New System.Drawing.Size(110, 23)
        Me.txtAwardTotal.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(340, 205)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "每次抽取："
        '
        'txtAwardEach
        '
        Me.txtAwardEach.Location = New System.Drawing.Point(340, 226)
        Me.txtAwardEach.Name = "txtAwardEach"
        Me.txtAwardEach.Size = New System.Drawing.Size(110, 23)
        Me.txtAwardEach.TabIndex = 3
        '
        'btnAwardAdd
        '
        Me.btnAwardAdd.Location = New System.Drawing.Point(20, 268)
        Me.btnAwardAdd.Name = "btnAwardAdd"
        Me.btnAwardAdd.Size = New System.Drawing.Size(75, 32)
        Me.btnAwardAdd.TabIndex = 4
        Me.btnAwardAdd.Text = "添加"
        Me.btnAwardAdd.UseVisualStyleBackColor = True
        '
        'btnAwardEdit
        '
        Me.btnAwardEdit.Location = New System.Drawing.Point(105, 268)
        Me.btnAwardEdit.Name = "btnAwardEdit"
        Me.btnAwardEdit.Size = New System.Drawing.Size(75, 32)
        Me.btnAwardEdit.TabIndex = 5
        Me.btnAwardEdit.Text = "修改"
        Me.btnAwardEdit.UseVisualStyleBackColor = True
        '
        'btnAwardDel
        '
        Me.btnAwardDel.Location = New System.Drawing.Point(190, 268)
        Me.btnAwardDel.Name = "btnAwardDel"
        Me.btnAwardDel.Size = New System.Drawing.Size(75, 32)
        Me.btnAwardDel.TabIndex = 6
        Me.btnAwardDel.Text = "删除"
        Me.btnAwardDel.UseVisualStyleBackColor = True
        '
        'btnPreset
        '
        Me.btnPreset.Location = New System.Drawing.Point(340, 268)
        Me.btnPreset.Name = "btnPreset"
        Me.btnPreset.Size = New System.Drawing.Size(110, 32)
        Me.btnPreset.TabIndex = 7
        Me.btnPreset.Text = "内定中奖名单"
        Me.btnPreset.UseVisualStyleBackColor = True
        '
        'tpScreen
        '
        Me.tpScreen.Controls.Add(Me.lbTexts)
        Me.tpScreen.Controls.Add(Me.Label7)
        Me.tpScreen.Controls.Add(Me.txtText)
        Me.tpScreen.Controls.Add(Me.btnFont)
        Me.tpScreen.Controls.Add(Me.lbFiles)
        Me.tpScreen.Controls.Add(Me.Label8)
        Me.tpScreen.Controls.Add(Me.txtFile)
        Me.tpScreen.Controls.Add(Me.btnFile)
        Me.tpScreen.Location = New System.Drawing.Point(4, 26)
        Me.tpScreen.Name = "tpScreen"
        Me.tpScreen.Size = New System.Drawing.Size(488, 320)
        Me.tpScreen.TabIndex = 2
        Me.tpScreen.Text = "界面设置"
        Me.tpScreen.UseVisualStyleBackColor = True
        '
        'lbTexts
        '
        Me.lbTexts.IntegralHeight = False
        Me.lbTexts.Items.AddRange(New Object() {"欢迎界面主标题", "欢迎界面副标题", "抽奖界面主标题", "抽奖界面副标题", "抽奖提示", "中奖界面主标题", "中奖界面副标题", "号码", "奖项名称"})
        Me.lbTexts.Location = New System.Drawing.Point(20, 12)
        Me.lbTexts.Name = "lbTexts"
        Me.lbTexts.Size = New System.Drawing.Size(150, 160)
        Me.lbTexts.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(190, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "文字："
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(190, 34)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(280, 23)
        Me.txtText.TabIndex = 1
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(190, 70)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(110, 32)
        Me.btnFont.TabIndex = 2
        Me.btnFont.Text = "字体和颜色"
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'lbFiles
        '
        Me.lbFiles.IntegralHeight = False
        Me.lbFiles.Items.AddRange(New Object() {"欢迎界面背景", "抽奖界面背景", "中奖界面背景", "欢迎界面音乐", "抽奖起始音乐", "抽奖滚动音乐", "中奖音乐", "中奖界面音乐"})
        Me.lbFiles.Location = New System.Drawing.Point(20, 180)
        Me.lbFiles.Name = "lbFiles"
        Me.lbFiles.Size = New System.Drawing.Size(150, 130)
        Me.lbFiles.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(190, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "文件："
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(190, 194)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(235, 23)
        Me.txtFile.TabIndex = 4
        '
        'btnFile
        '
        Me.btnFile.Location = New System.Drawing.Point(430, 190)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(40, 30)
        Me.btnFile.TabIndex = 5
        Me.btnFile.Text = "..."
        Me.btnFile.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(340, 374)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 32)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(429, 374)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'FontDialog1
        '
        Me.FontDialog1.ShowColor = True
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 420)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "抽奖设置"
        Me.tabMain.ResumeLayout(False)
        Me.tpAudience.ResumeLayout(False)
        Me.tpAudience.PerformLayout()
        CType(Me.nudHideStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHideEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpAwards.ResumeLayout(False)
        Me.tpAwards.PerformLayout()
        Me.tpScreen.ResumeLayout(False)
        Me.tpScreen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tpAudience As System.Windows.Forms.TabPage
    Friend WithEvents rbNumber As System.Windows.Forms.RadioButton
    Friend WithEvents rbPhoto As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumbers As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPhotoFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnPhotoFolder As System.Windows.Forms.Button
    Friend WithEvents chkRepeat As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudHideStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudHideEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents tpAwards As System.Windows.Forms.TabPage
    Friend WithEvents lvAwards As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAwardName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAwardTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAwardEach As System.Windows.Forms.TextBox
    Friend WithEvents btnAwardAdd As System.Windows.Forms.Button
    Friend WithEvents btnAwardEdit As System.Windows.Forms.Button
    Friend WithEvents btnAwardDel As System.Windows.Forms.Button
    Friend WithEvents btnPreset As System.Windows.Forms.Button
    Friend WithEvents tpScreen As System.Windows.Forms.TabPage
    Friend WithEvents lbTexts As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents lbFiles As System.Windows.Forms.ListBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnFile As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
