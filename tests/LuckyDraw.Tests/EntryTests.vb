''' <summary>
''' Checks FrmEntry at start, the registration window, and the draw and redraw buttons. The nested
''' App builds the main form through OnCreateMainForm as the application start does, and Answering
''' collects message boxes and answers the screens the buttons open.
''' </summary>
Public Class EntryTests
    Inherits UiTest

    ''' <summary>Makes the main form as the program's start does.</summary>
    Private Class App
        Inherits LuckyDraw.My.MyApplication
        Public Function MakeMainForm() As FrmEntry
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub StartsAsTrialAndExits()
        Dim entry As FrmEntry = New App().MakeMainForm()
        entry.Show()
        ' Without a license the title carries the trial suffix.
        Assert.Equal(LuckyDraw.My.Resources.strAppTitle & " - " & LuckyDraw.My.Resources.strAppVer & "(试用版)", entry.Text)
        Assert.Contains("幸运大抽奖", entry.Text)
        Assert.True(entry.lbReg.Visible)
        Assert.False(entry.beingdraw)
        ' Button3 closes and disposes the entry form.
        entry.Button3.PerformClick()
        Assert.True(entry.IsDisposed)
    End Sub

    <Fact>
    Public Sub RegistrationShowsMachineCodeAndRefusesCodes()
        Dim ui As New UISetting
        Dim reg As New regWindow(ui)
        reg.Show()
        ' The machine code shown equals fingerprint.Value, and an empty code box gets a prompt.
        Assert.Equal(New fingerprint().Value(), reg.txtMachinecode.Text)
        reg.Button2.PerformClick()
        Assert.Equal("请输入注册码！", reg.labelresult.Text)
        reg.txtRegcode.Text = Convert.ToBase64String(New Byte(127) {})
        reg.Button2.PerformClick()
        Assert.Equal("注册码不正确！", reg.labelresult.Text)
        Assert.Null(ui.license)
        Assert.False(reg.check_reg())
    End Sub

    <Fact>
    Public Sub DrawIsRefusedWithoutParticipantsOrAwards()
        Dim entry As New FrmEntry
        entry.Show()
        Dim opened As Boolean = False
        ' The answer hook would flag any modal window; only the message box appears.
        Dim texts = Answering(Sub() entry.btnDraw.PerformClick(), Sub(f) opened = True)
        Assert.Equal({"请先在抽奖设置里设置抽奖人员名单和奖品！"}, texts)
        Assert.False(opened)
    End Sub

    <Fact>
    Public Sub RedrawClearsResultsAndSkipsTheCover()
        Dim entry As New FrmEntry
        entry.UIMgr = Settings(40, {2, 2})
        Dim award As Award = entry.UIMgr.awards.awset(0)
        award.drawresult = New ArrayList From {1, 2}
        ' An award already fully drawn: two results and nothing left.
        award.countleft = 0
        entry.Show()
        entry.btnRedraw.Enabled = True
        Dim cover As Boolean = True
        Dim results As Integer = -1
        Dim left As Integer = -1
        ' Checked inside the modal screen: the welcome panel is skipped, results are cleared and
        ' countleft is back to total 2; one message box mentions 试用版.
        Dim texts = Answering(Sub() entry.btnRedraw.PerformClick(),
                              Sub(f)
                                  cover = CType(f, FrmScreen).PanelWelcome.Visible
                                  results = award.drawresult.Count
                                  left = award.countleft
                                  f.Close()
                              End Sub)
        Assert.False(cover)
        Assert.Equal(0, results)
        Assert.Equal(2, left)
        Assert.Single(texts)
        Assert.Contains("试用版", texts(0))
    End Sub
End Class
