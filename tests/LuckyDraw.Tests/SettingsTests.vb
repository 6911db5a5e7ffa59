''' <summary>
''' Drives FrmMain through its controls and checks what btnSave_Click leaves behind. A second
''' UISetting created after saving reads the stored file, cancelling leaves settings and file
''' untouched, and a photo folder turns image files into participants while a missing folder empties
''' them.
''' </summary>
Public Class SettingsTests
    Inherits UiTest

    <Fact>
    Public Sub SavedSettingsAreReadBackAtTheNextStart()
        Dim ui As New UISetting
        Dim fm As New FrmMain(ui, New ArrayList)
        fm.Show()
        ' The blank line is dropped, leaving three numbers.
        fm.txtNumbers.Text = "1001" & vbCrLf & vbCrLf & "1002" & vbCrLf & "1003"
        fm.chkRepeat.Checked = True
        ' Set through Text, which btnSave_Click reads with Val.
        fm.nudHideStart.Text = "1"
        fm.nudHideEnd.Text = "3"
        fm.tabMain.SelectedTab = fm.tpAwards
        fm.txtAwardName.Text = "一等奖"
        fm.txtAwardTotal.Text = "2"
        fm.txtAwardEach.Text = "1"
        fm.btnAwardAdd.PerformClick()
        ' The second award reuses the eachcount box that still holds 1.
        fm.txtAwardName.Text = "二等奖"
        fm.txtAwardTotal.Text = "5"
        fm.btnAwardAdd.PerformClick()
        fm.tabMain.SelectedTab = fm.tpScreen
        ' Entry 2 is the draw screen's main title.
        fm.lbTexts.SelectedIndex = 2
        fm.txtText.Text = "年会抽奖"
        fm.btnSave.PerformClick()
        Assert.Equal(-1, ui.drawcursor)

        Dim loaded As New UISetting
        Assert.Equal({"1001", "1002", "1003"}, loaded.audiencenumber.Cast(Of String))
        Assert.True(loaded.repeat)
        Assert.Equal({1, 3}, {loaded.hideStart, loaded.hideEnd})
        Assert.Equal("年会抽奖", loaded.drawmaintitle.title)
        Dim second As Award = loaded.awards.awset(1)
        ' countleft equals total after saving.
        Assert.Equal({"二等奖", "5", "1", "5"}, {second.awardname.title, CStr(second.total), CStr(second.eachcount), CStr(second.countleft)})
        ' Defaults filled in by FrmMain are saved even for texts never edited.
        For Each t As LabelSetting In {loaded.welcomemaintitle, loaded.resultsecondtitle, loaded.textStyle, second.awardname}
            Assert.NotNull(t.titlefont)
            Assert.False(t.titlecolor.IsEmpty)
        Next
    End Sub

    <Fact>
    Public Sub CountThatIsNotPositiveIsRefusedAndCancelKeepsTheSettings()
        Dim ui = Settings(3, {2, 1})
        Dim fm As New FrmMain(ui, New ArrayList)
        fm.Show()
        fm.tabMain.SelectedTab = fm.tpAwards
        ' Total 0 fails checkAward, so the list keeps only the award from Settings.
        fm.txtAwardTotal.Text = "0"
        fm.txtAwardEach.Text = "1"
        Assert.Equal({"只能输入正整数！"}, Answering(Sub() fm.btnAwardAdd.PerformClick()))
        Assert.Equal(1, fm.lvAwards.Items.Count)
        fm.txtNumbers.Text = "9"
        ' Cancel keeps the three numbers and writes no file.
        fm.btnCancel.PerformClick()
        Assert.Equal(3, ui.audiencenumber.Count)
        Assert.False(IO.File.Exists(ConfigFile))
    End Sub

    <Fact>
    Public Sub PhotoFolderNumbersEachPhotoByItsFileNameDropsUnknownPresetsAndReportsAMissingFolder()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Try
            Dim bmp As New Bitmap(8, 8)
            ' Two images and a text file: only the images become participants, each named by its
            ' file name.
            For Each name In {"a.jpg", "b.png"}
                bmp.Save(IO.Path.Combine(folder, name))
            Next
            IO.File.WriteAllText(IO.Path.Combine(folder, "c.txt"), "")
            Dim ui = Settings(0, {1, 1})
            ' A preset naming a file that is not in the folder is dropped on import.
            CType(ui.awards.awset(0), Award).preset = New ArrayList From {"b.png", "gone.png"}
            Dim photos As New ArrayList
            Dim fm As New FrmMain(ui, photos)
            fm.Show()
            fm.rbPhoto.Checked = True
            fm.txtPhotoFolder.Text = folder
            fm.btnSave.PerformClick()
            Assert.Equal({"a.jpg", "b.png"}, ui.audiencenumber.Cast(Of String).OrderBy(Function(n) n))
            Assert.Equal(2, photos.Count)
            Assert.Equal({"b.png"}, CType(ui.awards.awset(0), Award).preset.Cast(Of String))

            fm = New FrmMain(ui, photos)
            fm.Show()
            ' A missing folder gives one failure message and leaves the numbers and photos empty.
            fm.txtPhotoFolder.Text = IO.Path.Combine(folder, "gone")
            Dim texts = Answering(Sub() fm.btnSave.PerformClick())
            Assert.Single(texts)
            Assert.StartsWith("照片导入失败", texts(0))
            Assert.Empty(ui.audiencenumber)
            Assert.Empty(photos)
        Finally
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
End Class
