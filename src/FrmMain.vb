''' <summary>
''' Edits the UISetting that it is handed. Everything is kept in the form (texts and files as
''' copies) until 保存 writes it back; 取消 leaves UIMgr untouched.
''' </summary>
Public Class FrmMain
    ''' <summary>
    ''' Fields of this object are assigned only in btnSave_Click; FrmPreset is handed the same
    ''' object and works on it directly.
    ''' </summary>
    Private UIMgr As UISetting
    ''' <summary>
    ''' Saving in photo mode replaces this list's contents in place, so the caller sees the new
    ''' photos through its own reference.
    ''' </summary>
    Private Photos As ArrayList
    Private texts() As LabelSetting    '界面文字：与 lbTexts 的顺序相同，最后一项为奖项名称样式
    Private files() As String          '背景及音乐：与 lbFiles 的顺序相同

    Public Sub New(ByVal UIMgr As UISetting, ByVal Photos As ArrayList)
        ' 此调用是设计器所必需的。
        Me.UIMgr = UIMgr
        Me.Photos = Photos
        InitializeComponent()

        rbNumber.Checked = Not UIMgr.drawmode
        rbPhoto.Checked = UIMgr.drawmode
        txtNumbers.Lines = CType(UIMgr.audiencenumber.ToArray(GetType(String)), String())
        txtPhotoFolder.Text = UIMgr.photofolder
        chkRepeat.Checked = UIMgr.repeat
        ' Assigning Value outside the control's Minimum to Maximum range throws
        ' ArgumentOutOfRangeException.
        nudHideStart.Value = UIMgr.hideStart
        nudHideEnd.Value = UIMgr.hideEnd

        ' 一个奖项名称样式用于所有奖项
        Dim awardStyle As New LabelSetting
        ' Supplement awards are not listed, so the rebuild in btnSave_Click drops them; rows
        ' loaded here keep their Award in Tag, so saving updates that object and keeps its presets
        ' and results.
        For Each a As Award In UIMgr.awards.awset
            If Not a.supplement Then
                Dim item As ListViewItem = lvAwards.Items.Add(a.awardname.title)
                item.SubItems.Add(CStr(a.total))
                item.SubItems.Add(CStr(a.eachcount))
                item.Tag = a
                ' The last listed award's style wins; with no listed award the blank LabelSetting
                ' gets the defaults below.
                awardStyle = a.awardname.Clone
            End If
        Next
        ' These are clones, so editing titles, fonts or colors reaches UIMgr only when
        ' btnSave_Click assigns entries 0 to 7 back and copies entry 8's font and color onto every
        ' award.
        texts = New LabelSetting() {UIMgr.welcomemaintitle.Clone, UIMgr.welcomesecondtitle.Clone, UIMgr.drawmaintitle.Clone, UIMgr.drawsecondtitle.Clone, UIMgr.drawprompt.Clone, UIMgr.resultmaintitle.Clone, UIMgr.resultsecondtitle.Clone, UIMgr.textStyle.Clone, awardStyle}
        ' Gives unset entries an empty title, a 36-point 微软雅黑 font and red, so the text box and
        ' FontDialog get usable values.
        For Each t As LabelSetting In texts
            If t.title Is Nothing Then t.title = ""
            If t.titlefont Is Nothing Then t.titlefont = New Font("微软雅黑", 36.0!)
            If t.titlecolor.IsEmpty Then t.titlecolor = Color.Red
        Next
        ' Entries 0 to 2 are background images and 3 to 7 sounds; btnFile_Click and btnSave_Click
        ' depend on this order.
        files = New String() {UIMgr.welcomebg, UIMgr.drawbg, UIMgr.resultbg, UIMgr.welcomemusic, UIMgr.drawwaitmusic, UIMgr.drawmusic, UIMgr.drawhitmusic, UIMgr.resultmusic}
        ' Setting the index raises the SelectedIndexChanged handlers, which load the first entry
        ' into txtText and txtFile.
        lbTexts.SelectedIndex = 0
        lbFiles.SelectedIndex = 0
    End Sub

    Private Sub btnPhotoFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhotoFolder.Click
        FolderBrowserDialog1.SelectedPath = txtPhotoFolder.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPhotoFolder.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

#Region "奖项"
    ''' <summary>
    ''' Copies the first selected row into the edit boxes; when the selection is cleared the boxes
    ''' keep their text.
    ''' </summary>
    Private Sub lvAwards_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvAwards.SelectedIndexChanged
        If lvAwards.SelectedItems.Count > 0 Then
            txtAwardName.Text = lvAwards.SelectedItems(0).Text
            txtAwardTotal.Text = lvAwards.SelectedItems(0).SubItems(1).Text
            txtAwardEach.Text = lvAwards.SelectedItems(0).SubItems(2).Text
        End If
    End Sub

    ''' <summary>
    ''' Both counts must be positive whole numbers, as FrmSupplement asks for its count.
    ''' </summary>
    Private Function checkAward() As Boolean
        Dim total, eachcount As Integer
        ' And evaluates both parses; a failed parse leaves its variable 0, which the positivity
        ' test rejects too. Example: total "0" and each "1" both parse, fail total > 0, show the
        ' message and return False.
        If Integer.TryParse(txtAwardTotal.Text, total) And Integer.TryParse(txtAwardEach.Text, eachcount) Then
            If total > 0 And eachcount > 0 Then Return True
        End If
        MsgBox("只能输入正整数！", MsgBoxStyle.Critical, Me.Text)
        Return False
    End Function

    Private Sub btnAwardAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAwardAdd.Click
        If checkAward() Then
            ' New rows carry no Tag, so btnSave_Click creates a fresh Award for them; the name
            ' itself is not checked.
            Dim item As ListViewItem = lvAwards.Items.Add(txtAwardName.Text)
            item.SubItems.Add(txtAwardTotal.Text)
            item.SubItems.Add(txtAwardEach.Text)
        End If
    End Sub

    Private Sub btnAwardEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAwardEdit.Click
        If lvAwards.SelectedItems.Count = 0 Then
            MsgBox("请先选择要修改的奖项！", MsgBoxStyle.Critical, Me.Text)
        ElseIf checkAward() Then
            lvAwards.SelectedItems(0).Text = txtAwardName.Text
            lvAwards.SelectedItems(0).SubItems(1).Text = txtAwardTotal.Text
            lvAwards.SelectedItems(0).SubItems(2).Text = txtAwardEach.Text
        End If
    End Sub

    Private Sub btnAwardDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAwardDel.Click
        If lvAwards.SelectedItems.Count = 0 Then
            MsgBox("请先选择要删除的奖项！", MsgBoxStyle.Critical, Me.Text)
        Else
            ' The removed row's Award leaves UIMgr only when btnSave_Click rebuilds the set.
            lvAwards.Items.Remove(lvAwards.SelectedItems(0))
        End If
    End Sub

    Private Sub btnPreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreset.Click
        ' FrmPreset works on UIMgr, so awards added or renamed here but not yet saved do not
        ' appear there under their new state.
        Dim frm As New FrmPreset(UIMgr, Photos)
        frm.ShowDialog()
    End Sub
#End Region

#Region "界面"
    Private Sub lbTexts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbTexts.SelectedIndexChanged
        txtText.Text = texts(lbTexts.SelectedIndex).title
        ' 号码和奖项名称只设置字体和颜色
        txtText.Enabled = lbTexts.SelectedIndex < 7
    End Sub

    Private Sub txtText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtText.TextChanged
        ' Each keystroke goes straight into the selected clone; there is no separate apply step.
        texts(lbTexts.SelectedIndex).title = txtText.Text
    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        Dim t As LabelSetting = texts(lbTexts.SelectedIndex)
        FontDialog1.Font = t.titlefont
        FontDialog1.Color = t.titlecolor
        ' A cancelled dialog leaves the entry's font and color as they were.
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            t.titlefont = FontDialog1.Font
            t.titlecolor = FontDialog1.Color
        End If
    End Sub

    Private Sub lbFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbFiles.SelectedIndexChanged
        txtFile.Text = files(lbFiles.SelectedIndex)
    End Sub

    Private Sub txtFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFile.TextChanged
        files(lbFiles.SelectedIndex) = txtFile.Text
    End Sub

    Private Sub btnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFile.Click
        ' Entries below 3 are backgrounds and get the image filter; the rest get the .wav filter.
        If lbFiles.SelectedIndex < 3 Then
            OpenFileDialog1.Filter = "图片|*.jpg;*.png;*.bmp"
        Else
            OpenFileDialog1.Filter = "声音|*.wav"
        End If
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFile.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when the path is empty or no file exists there; Image.FromFile keeps the
    ''' file open while the image is in use.
    ''' </summary>
    Private Function loadBG(ByVal path As String) As Image
        If IO.File.Exists(path) Then
            Return Image.FromFile(path)
        End If
        Return Nothing
    End Function
#End Region

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        UIMgr.drawmode = rbPhoto.Checked
        UIMgr.photofolder = txtPhotoFolder.Text
        ' In photo mode the typed numbers are not copied. Otherwise lines are trimmed and blank
        ' ones skipped: "1001", "", " 1002" gives two numbers.
        If Not UIMgr.drawmode Then
            UIMgr.audiencenumber.Clear()
            For Each nbr As String In txtNumbers.Lines
                If Trim(nbr) <> "" Then UIMgr.audiencenumber.Add(Trim(nbr))
            Next
        End If
        UIMgr.repeat = chkRepeat.Checked
        ' Reads Text rather than Value, so a typed but uncommitted entry is used; Val turns
        ' non-numeric text into 0, which the clamp lifts to Minimum.
        UIMgr.hideStart = Math.Min(Math.Max(Val(nudHideStart.Text), nudHideStart.Minimum), nudHideStart.Maximum)
        UIMgr.hideEnd = Math.Min(Math.Max(Val(nudHideEnd.Text), nudHideEnd.Minimum), nudHideEnd.Maximum)

        ' 保留原有的奖项对象，其内定名单随之保留
        Dim awset As New ArrayList
        ' Rows become the award set in list order; existing Awards are updated in place, every
        ' award takes entry 8's style, and countleft is reset to total, restarting each award's
        ' count.
        For Each item As ListViewItem In lvAwards.Items
            Dim a As Award = item.Tag
            If a Is Nothing Then a = New Award
            a.awardname.title = item.Text
            a.awardname.titlefont = texts(8).titlefont
            a.awardname.titlecolor = texts(8).titlecolor
            a.total = CInt(item.SubItems(1).Text)
            a.eachcount = CInt(item.SubItems(2).Text)
            a.countleft = a.total
            awset.Add(a)
        Next
        ' Supplement awards and deleted rows are gone from UIMgr after this.
        UIMgr.awards.awset = awset

        UIMgr.welcomemaintitle = texts(0)
        UIMgr.welcomesecondtitle = texts(1)
        UIMgr.drawmaintitle = texts(2)
        UIMgr.drawsecondtitle = texts(3)
        UIMgr.drawprompt = texts(4)
        UIMgr.resultmaintitle = texts(5)
        UIMgr.resultsecondtitle = texts(6)
        UIMgr.textStyle = texts(7)

        UIMgr.welcomebg = files(0)
        UIMgr.drawbg = files(1)
        UIMgr.resultbg = files(2)
        UIMgr.BGwelcome = loadBG(files(0))
        UIMgr.BGdraw = loadBG(files(1))
        UIMgr.BGresult = loadBG(files(2))
        UIMgr.welcomemusic = files(3)
        UIMgr.drawwaitmusic = files(4)
        UIMgr.drawmusic = files(5)
        UIMgr.drawhitmusic = files(6)
        UIMgr.resultmusic = files(7)

        ' And evaluates both sides. FrmProgress runs modally, then its photoList replaces the
        ' contents of Photos; with no folder given the old photos stay.
        If UIMgr.drawmode = True And UIMgr.photofolder <> "" Then
            Dim lds As New FrmProgress(UIMgr)
            lds.ShowDialog()
            Photos.Clear()
            Photos.AddRange(lds.photoList)
        End If
        ' drawcursor is set after Init so -1 is its final value on leaving the form.
        UIMgr.saveAs()
        UIMgr.Init()
        UIMgr.drawcursor = -1
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
