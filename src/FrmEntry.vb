''' <summary>
''' Main window of a prize draw. On load it may run a progress dialog that collects audience photos,
''' initialises the shared UISetting and sets beingdraw from the registration check. beingdraw
''' decides whether the trial suffix and the registration link are shown. The same UISetting and
''' photo list go to the settings, draw-screen and registration dialogs. After the settings or draw
''' dialog closes, the form reads UIMgr.drawcursor to choose the draw button caption and whether
''' redraw is enabled.
''' </summary>
Public Class FrmEntry

    Public audiencephotos As New ArrayList
    Public UIMgr As New UISetting()
    Public beingdraw As Boolean = False

    Private Sub FrmEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.strAppTitle + " - " + My.Resources.strAppVer
        If UIMgr.drawmode = True And UIMgr.photofolder <> "" Then
            Dim lds As New FrmProgress(UIMgr)
            lds.ShowDialog()
            audiencephotos = lds.photoList
        End If
        UIMgr.Init()
        Dim reg As New regWindow(UIMgr)
        If reg.check_reg() Then
            beingdraw = True
        End If
        If (beingdraw = False) Then
            Me.Text = Me.Text + "(试用版)"
            Me.lbReg.Visible = True
        Else
            Me.lbReg.Visible = False
        End If
    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        Dim fm As New FrmMain(UIMgr, audiencephotos)
        fm.ShowDialog()

        ' A cursor from 0 to the last award index means a draw has begun. With 3 awards, cursor 0
        ' to 2 shows "继续抽奖"; -1 or 3 shows "开始抽奖" and disables redraw.
        If UIMgr.drawcursor >= 0 And UIMgr.drawcursor <= UIMgr.awards.awset.Count - 1 Then
            'draw in progress or complete
            btnDraw.Text = "继续抽奖"
            btnRedraw.Enabled = True
        Else
            btnDraw.Text = "开始抽奖"
            btnRedraw.Enabled = False
        End If
    End Sub

    Private Sub btnDraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDraw.Click
        If UIMgr.audiencenumber.Count = 0 Or UIMgr.awards.awset.Count = 0 Then
            MsgBox("请先在抽奖设置里设置抽奖人员名单和奖品！", MsgBoxStyle.Critical, "抽奖")
            Exit Sub
        End If
        ' The trial notice is only a warning; the draw still starts, and beingdraw is passed on to
        ' FrmScreen.
        If beingdraw = False Then
            MsgBox("试用版只能从前 30 名待抽奖人员中抽奖，请联系 QQ 12345678 购买激活码！", MsgBoxStyle.Critical, "抽奖")
        End If
        StartDraw(True)


    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Close()
    End Sub


    Private Sub btnRedraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRedraw.Click
        ' Init runs before the checks, so redraw always starts from a reset state and then draws
        ' with Cover False.
        UIMgr.Init()
        If UIMgr.audiencenumber.Count = 0 Or UIMgr.awards.awset.Count = 0 Then
            MsgBox("请先在抽奖设置里设置抽奖人员名单和奖品！", MsgBoxStyle.Critical, "抽奖")
            Exit Sub
        End If
        If beingdraw = False Then
            MsgBox("试用版只能从前 30 名待抽奖人员中抽奖，请联系 QQ 12345678 购买激活码！", MsgBoxStyle.Critical, "抽奖")
        End If
        StartDraw(False)


    End Sub

    ''' <summary>
    ''' Only a fresh start from btnDraw, when the caption is not "继续抽奖", passes True as FrmScreen's
    ''' third argument. Continue and redraw both pass False.
    ''' </summary>
    Private Sub StartDraw(Optional ByVal Cover As Boolean = False)
        Dim drawscreen As FrmScreen
        If Cover = False Then
            drawscreen = New FrmScreen(UIMgr, audiencephotos, False, beingdraw)
        Else
            If btnDraw.Text = "继续抽奖" Then
                drawscreen = New FrmScreen(UIMgr, audiencephotos, False, beingdraw)
            Else
                drawscreen = New FrmScreen(UIMgr, audiencephotos, True, beingdraw)
            End If
        End If
        drawscreen.ShowDialog()
        ' After the screen closes, a cursor of -1 means no result, so settings are reset and
        ' redraw is disabled.
        If UIMgr.drawcursor = -1 Then
            UIMgr.Init()
            'no result
            btnDraw.Text = "开始抽奖"
            btnRedraw.Enabled = False
        Else
            'draw in progress or complete
            Dim currentAward As Award
            currentAward = UIMgr.awards.awset(UIMgr.drawcursor)
            ' This branch needs the cursor on the last award and that award's countleft equal to
            ' its total. With 3 awards, cursor 2 and countleft 5 of 5, the caption returns to
            ' "开始抽奖".
            If (UIMgr.awards.awset.Count - 1 = UIMgr.drawcursor) And currentAward.countleft = currentAward.total Then
                'draw complete
                btnDraw.Text = "开始抽奖"
                btnRedraw.Enabled = False
            Else
                btnDraw.Text = "继续抽奖"
                btnRedraw.Enabled = True
            End If

        End If
    End Sub

    Private Sub lbReg_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbReg.LinkClicked
        Dim regForm As New regWindow(Me.UIMgr)
        ' Only an OK result registers the copy: beingdraw is set, the link is hidden and the title
        ' is rebuilt without the trial suffix.
        If regForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            MsgBox("软件注册成功！", MsgBoxStyle.OkOnly, "幸运大抽奖")
            beingdraw = True
            Me.lbReg.Visible = False
            Me.Text = My.Resources.strAppTitle + " - " + My.Resources.strAppVer
        End If
    End Sub
End Class
