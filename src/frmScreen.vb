' Runs a full-screen prize draw on three stacked panels: a welcome cover, a draw screen and a
' scrolling result list, switched by keys in KeyDown. Results live in UIMgr.awards.awset. Each
' Award holds its quotas and a drawresult list of indices into Photos (photo mode) or
' UIMgr.audiencenumber (text mode), and ResultContains scans those lists to keep winners unique.
' On the draw panel ProcessDraw toggles tmrDraw, whose ticks call actionDraw to render random
' batches into drawArea; stopping commits one final batch, and updateCursor later moves
' UIMgr.drawcursor to the next award with prizes left. The result panel renders every award's
' winners once into resultArea's bitmap, and tmrShowresult scrolls that bitmap upward under the
' titles.
Imports System.Windows.Forms

Public Class FrmScreen
    ''' <summary>
    ''' Shared settings holding the award list, the current award index (drawcursor), music paths,
    ''' title styles and display modes. This form writes drawcursor, award counts and results back
    ''' into it.
    ''' </summary>
    Dim UIMgr As UISetting
    ''' <summary>
    ''' Images indexed by the same integers that drawresult stores when UIMgr.drawmode is True.
    ''' </summary>
    Dim Photos As ArrayList
    ''' <summary>
    ''' One player serves every sound, so setting a new SoundLocation and playing replaces whatever
    ''' was playing.
    ''' </summary>
    Dim musicPlayer As New System.Media.SoundPlayer
    ''' <summary>
    ''' True only between the press that starts a draw and the press that stops it, while tmrDraw
    ''' animates.
    ''' </summary>
    Dim drawStatus As Boolean = False
    ''' <summary>
    ''' Bitmap and rectangle of the animated winners on the draw panel. pixDrawBG_Paint sets the
    ''' rectangle and displayResult replaces the bitmap.
    ''' </summary>
    Dim drawArea As New MyImage
    ''' <summary>
    ''' The whole result list as one bitmap; its rectangle's Y is the scroll position that
    ''' tmrShowresult moves.
    ''' </summary>
    Dim resultArea As New MyImage
    Dim showCover As Boolean
    Dim resultImgTop As Integer  'remember the canvas begin to display from
    ''' <summary>
    ''' Set by F8, so the result panel builds its list only after F8 has been pressed, not whenever
    ''' it is shown.
    ''' </summary>
    Dim F8Pressed As Boolean = False
    ''' <summary>
    ''' When False, the draw pool is limited to the first 30 entries of Photos or audiencenumber.
    ''' </summary>
    Dim beingdr As Boolean
    ''' <summary>
    ''' Fields are stored before InitializeComponent, and the background images are set after it
    ''' because the picture boxes only exist once it has run.
    ''' </summary>
    Public Sub New(ByVal UIMgr As UISetting, ByVal Photos As ArrayList, ByVal Cover As Boolean, ByVal beingdr As Boolean)
        ' 此调用是设计器所必需的。
        Me.UIMgr = UIMgr
        Me.Photos = Photos
        showCover = Cover
        Me.beingdr = beingdr
        InitializeComponent()
        pixWelcomeBG.Image = UIMgr.BGwelcome
        pixDrawBG.Image = UIMgr.BGdraw
        pixResultBG.Image = UIMgr.BGresult

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub FrmScreen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stops the looping music so it does not outlive the form.
        musicPlayer.Stop()
    End Sub
    Private Sub FrmScreen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Then
            ' The draw check runs before the panel switches below. A press that leaves the welcome
            ' or result panel therefore only shows the draw panel and does not also start a draw.
            ' updateCursor leaves drawcursor at -1 only when awset is empty.
            If panelDraw.Visible And UIMgr.drawcursor >= 0 Then
                ProcessDraw()
            End If
            If PanelWelcome.Visible Then
                panelDraw.Visible = True
                PanelWelcome.Visible = False
                panelResult.Visible = False
                ' tmrHScroll moves the scrolling prompt. It is started whenever the draw panel is
                ' shown and stopped by F1 and F8.
                tmrHScroll.Start()
            End If
            If panelResult.Visible Then
                panelDraw.Visible = True
                PanelWelcome.Visible = False
                panelResult.Visible = False
                tmrHScroll.Start()
            End If
        End If
        If e.KeyCode = Keys.F1 Then
            panelDraw.Visible = False
            PanelWelcome.Visible = True
            panelResult.Visible = False
            tmrHScroll.Stop()
            tmrDraw.Stop()
            tmrShowresult.Stop()
        End If
        If e.KeyCode = Keys.F8 Then
            ' Set before the panel becomes visible so that panelResult_VisibleChanged sees it and
            ' builds the list. If the result panel is already visible, no VisibleChanged event
            ' fires and the list is not rebuilt.
            F8Pressed = True
            panelDraw.Visible = False
            PanelWelcome.Visible = False
            panelResult.Visible = True
            tmrHScroll.Stop()
            tmrDraw.Stop()
        End If
        ' Extra draws can only be added while no draw animation is running. The copy is appended
        ' with its own count, so updateCursor selects it next.
        If e.KeyCode = Keys.F4 Then
            If Not drawStatus Then
                Dim frmSupp As New FrmSupplement(UIMgr)
                If (frmSupp.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                    Dim suppAward As Award = CType(UIMgr.awards.awset.Item(frmSupp.awardindex), Award)
                    ' The chosen award is cloned and reset under a "补抽" prefix. Clearing
                    ' drawresult keeps earlier winners with the original award, and countleft
                    ' restarts at the new total.
                    Dim newAward As Award = CType(suppAward.Clone, Award)
                    newAward.awardname.title = "补抽" + newAward.awardname.title
                    newAward.supplement = True
                    newAward.drawresult = Nothing
                    newAward.total = frmSupp.awardcount
                    newAward.countleft = newAward.total
                    UIMgr.awards.awset.Add(newAward)
                    updateCursor()
                    pixDrawBG.Refresh()
                End If
                ' The dialog is disposed whether or not it returned OK.
                frmSupp.Dispose()
            End If

        End If

    End Sub
    Private Sub FrmScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' showCover picks the first panel. The VisibleChanged handlers start the matching music
        ' whenever a panel's visibility changes.
        If showCover Then
            PanelWelcome.Visible = True
            panelDraw.Visible = False
            panelResult.Visible = False
        Else
            PanelWelcome.Visible = False
            panelDraw.Visible = True
            panelResult.Visible = False
        End If
        ' Picks the starting award: the last one in awset with prizes left.
        updateCursor()

    End Sub
    ''' <summary>
    ''' Handles one press as a toggle: the first press starts the animation for the award at
    ''' drawcursor, and the second stops it and commits a batch. Once the award's countleft is zero,
    ''' the next press moves on to another award and blanks the draw area instead of drawing.
    ''' </summary>
    Private Sub ProcessDraw()
        If drawStatus Then
            drawStatus = False
            tmrDraw.Stop()
            actionDraw(True)
            '更新剩余可抽的奖品数量
            Dim sel As Award = CType(UIMgr.awards.awset.Item(UIMgr.drawcursor), Award)
            ' countleft drops by eachcount and is then clamped at zero. For example, total 10 with
            ' eachcount 3 goes 10, 7, 4, 1, then -2 clamped to 0, and the last batch holds min(3,
            ' 1) = 1 winner.
            sel.countleft = sel.countleft - sel.eachcount
            pixDrawBG.Refresh()
            If sel.countleft < 0 Then
                sel.countleft = 0
            End If
            '播放音效，
            musicPlayer.SoundLocation = UIMgr.drawhitmusic
            musicPlayer.Play()
        Else
            Dim sel As Award = CType(UIMgr.awards.awset.Item(UIMgr.drawcursor), Award)
            If (sel.countleft > 0) Then
                drawStatus = True
                tmrDraw.Start()
                musicPlayer.SoundLocation = UIMgr.drawmusic
                musicPlayer.PlayLooping()
            Else
                ' updateCursor selects the next award. The finished award's winners leave the
                ' screen by clearing drawArea.img and repainting only that rectangle.
                updateCursor()
                pixDrawBG.Refresh()
                drawArea.img = Nothing
                pixDrawBG.Invalidate(drawArea.area)
            End If
        End If
    End Sub
    Private Sub PanelWelcome_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelWelcome.VisibleChanged
        If PanelWelcome.Visible Then
            musicPlayer.SoundLocation = UIMgr.welcomemusic
            musicPlayer.PlayLooping()
        End If
    End Sub
    Private Sub pixWelcomeBG_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pixWelcomeBG.Paint
        Dim brush As System.Drawing.Brush = New System.Drawing.SolidBrush(UIMgr.welcomemaintitle.titlecolor)
        UIMgr.welcomemaintitle.drawarea.Size = e.Graphics.MeasureString(UIMgr.welcomemaintitle.title, UIMgr.welcomemaintitle.titlefont).ToSize
        ' The two titles are centred horizontally and stacked as one block centred vertically. The
        ' main top is (H - h1 - h2)/2 and the second top is that plus h1; e.g. H 800, h1 100 and
        ' h2 60 give 320 and 420, a block spanning 320 to 480.
        UIMgr.welcomemaintitle.drawarea.Location = New Point((Me.Width - UIMgr.welcomemaintitle.drawarea.Width) / 2, (Me.Height - UIMgr.welcomemaintitle.drawarea.Height - UIMgr.welcomesecondtitle.drawarea.Height) / 2)
        UIMgr.welcomesecondtitle.drawarea.Size = e.Graphics.MeasureString(UIMgr.welcomesecondtitle.title, UIMgr.welcomesecondtitle.titlefont).ToSize
        UIMgr.welcomesecondtitle.drawarea.Location = New Point((Me.Width - UIMgr.welcomesecondtitle.drawarea.Width) / 2, (Me.Height + UIMgr.welcomemaintitle.drawarea.Height - UIMgr.welcomesecondtitle.drawarea.Height) / 2)
        e.Graphics.DrawString(UIMgr.welcomemaintitle.title, UIMgr.welcomemaintitle.titlefont, brush, UIMgr.welcomemaintitle.drawarea.Location)
        brush = New System.Drawing.SolidBrush(UIMgr.welcomesecondtitle.titlecolor)
        e.Graphics.DrawString(UIMgr.welcomesecondtitle.title, UIMgr.welcomesecondtitle.titlefont, brush, UIMgr.welcomesecondtitle.drawarea.Location)
    End Sub
    ''' <summary>
    ''' Titles at the top as on the result screen, the current award below them, the prompt at the
    ''' bottom at the X that tmrHScroll moves it to, and the draw area between award and prompt.
    ''' </summary>
    Private Sub pixDrawBG_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pixDrawBG.Paint
        ' The inner call draws the main title at Y 30 and returns its bottom, which becomes the
        ' top of the second title; each label's bottom is the next label's top.
        Dim top As Integer = drawCentred(e.Graphics, UIMgr.drawsecondtitle, drawCentred(e.Graphics, UIMgr.drawmaintitle, 30))
        If UIMgr.drawcursor >= 0 Then
            top = drawCentred(e.Graphics, CType(UIMgr.awards.awset.Item(UIMgr.drawcursor), Award).awardname, top)
        End If
        Dim brush As System.Drawing.Brush = New System.Drawing.SolidBrush(UIMgr.drawprompt.titlecolor)
        UIMgr.drawprompt.drawarea.Size = e.Graphics.MeasureString(UIMgr.drawprompt.title, UIMgr.drawprompt.titlefont).ToSize
        ' Only Y is set here. X belongs to tmrHScroll_Tick, which scrolls the prompt sideways.
        UIMgr.drawprompt.drawarea.Y = Me.Height - UIMgr.drawprompt.drawarea.Height
        e.Graphics.DrawString(UIMgr.drawprompt.title, UIMgr.drawprompt.titlefont, brush, UIMgr.drawprompt.drawarea.Location)
        brush.Dispose()
        ' The draw area is recomputed on every paint, and displayResult sizes its bitmap from this
        ' rectangle, so each batch uses the latest painted size. For example, a form 1920 wide
        ' gives X 384 and width 1152.
        drawArea.area = New Rectangle(Me.Width / 5, top, Me.Width * 3 / 5, UIMgr.drawprompt.drawarea.Top - top)
        If drawArea.img IsNot Nothing Then
            e.Graphics.DrawImage(drawArea.img, drawArea.area)
        End If
    End Sub
    ''' <summary>Draws t centred across the form with its top at y, and returns its bottom.</summary>
    Private Function drawCentred(ByVal g As Graphics, ByVal t As LabelSetting, ByVal y As Integer) As Integer
        ' Writes the measured size and position back into t.drawarea, so the LabelSetting keeps
        ' the bounds it was last painted at.
        t.drawarea.Size = g.MeasureString(t.title, t.titlefont).ToSize
        t.drawarea.Location = New Point((Me.Width - t.drawarea.Width) / 2, y)
        Using brush As New System.Drawing.SolidBrush(t.titlecolor)
            g.DrawString(t.title, t.titlefont, brush, t.drawarea.Location)
        End Using
        Return t.drawarea.Bottom
    End Function
    ''' <summary>
    ''' Scans awset from the last index downward and stops at the first award with countleft &gt; 0.
    ''' Awards are therefore drawn from the end of the list towards the start, and a supplement
    ''' appended by F4 comes next. Index 0 is never tested: if no award above it has prizes left,
    ''' the cursor lands on 0 whatever its count, and ProcessDraw's countleft check handles that
    ''' case. An empty awset leaves the cursor at -1.
    ''' </summary>
    Private Sub updateCursor()
        Dim i As Integer = UIMgr.awards.awset.Count - 1
        While (i > 0)
            Dim sel As Award = CType(UIMgr.awards.awset.Item(i), Award)
            If sel.countleft > 0 Then
                Exit While
            End If
            i -= 1
        End While

        UIMgr.drawcursor = i
    End Sub

    Private Sub tmrHScroll_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrHScroll.Tick
        Dim p0 As Point = UIMgr.drawprompt.drawarea.Location
        ' The prompt moves left 1 pixel per tick. Once its right edge reaches 0 it restarts at X =
        ' Me.Width, just off the right edge. VB's Mod keeps the dividend's sign, so values between
        ' -Width and Width pass through unchanged. Example: form 1920 wide, prompt 400 wide: X
        ' runs from 1919 down to -400, then jumps to 1920.
        If p0.X + UIMgr.drawprompt.drawarea.Size.Width > 0 Then
            UIMgr.drawprompt.drawarea.Location = New Point((UIMgr.drawprompt.drawarea.Location.X - 1) Mod Me.Width, UIMgr.drawprompt.drawarea.Location.Y)
        Else
            UIMgr.drawprompt.drawarea.Location = New Point(Me.Width, UIMgr.drawprompt.drawarea.Location.Y)
        End If
        ' Only the full-width strip holding the prompt is repainted, so the titles and the draw
        ' area are not redrawn on each tick.
        pixDrawBG.Invalidate(New Rectangle(0, UIMgr.drawprompt.drawarea.Location.Y, Me.Width, UIMgr.drawprompt.drawarea.Size.Height))

    End Sub

    Private Sub panelDraw_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelDraw.VisibleChanged
        If panelDraw.Visible Then
            ' Showing the draw panel loops the waiting music, which ProcessDraw later swaps for
            ' the draw music.
            musicPlayer.SoundLocation = UIMgr.drawwaitmusic
            musicPlayer.PlayLooping()
        End If
    End Sub
    Private Sub panelResult_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelResult.VisibleChanged
        If panelResult.Visible Then
            musicPlayer.SoundLocation = UIMgr.resultmusic
            musicPlayer.PlayLooping()
            If F8Pressed Then
                initResultPanel()
            End If
        End If
    End Sub

    Private Sub tmrDraw_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDraw.Tick
        ' Each tick renders a new uncommitted random batch, which produces the shuffling
        ' animation.
        actionDraw()

    End Sub
    ''' <summary>
    ''' Each tick shows a fresh random batch. With hit=True the batch is redrawn once more and
    ''' recorded, so the committed winners are not the last animated frame. Batch size is
    ''' min(eachcount, countleft), e.g. eachcount 5 with 3 left gives 3, and never more than the
    ''' people still free to win.
    ''' </summary>
    Private Sub actionDraw(Optional ByVal hit As Boolean = False)
        Dim sel As Award = CType(UIMgr.awards.awset.Item(UIMgr.drawcursor), Award)
        Dim drawcount As Integer
        If (sel.eachcount >= sel.countleft) Then
            drawcount = sel.countleft
        Else
            drawcount = sel.eachcount
        End If
        Dim tmpsel As New ArrayList
        Dim total As Integer
        If UIMgr.drawmode Then
            total = Photos.Count
        Else
            total = UIMgr.audiencenumber.Count
        End If
        ' Without beingdr only indices 0 to 29 can be drawn; e.g. with 200 photos, winners still
        ' come from the first 30 only.
        total = IIf(beingdr, total, Math.Min(total, 30))
        Dim rnd = New Random()
        Dim i As Integer = 0
        ' The batch takes no more indices than are still free within total, or a retry loop below
        ' would never end. This runs on every tick, so counting stops once the batch is covered.
        Dim free As Integer = 0
        For i = 0 To total - 1
            If free = drawcount Then Exit For
            If UIMgr.repeat Or Not ResultContains(i) Then free += 1
        Next
        ' Example: total 30, with 28 entries already winners and drawcount 5, leaves free at 2, so
        ' only 2 are drawn. With UIMgr.repeat every index counts as free, so free becomes
        ' min(total, drawcount).
        If drawcount > free Then drawcount = free
        For i = 0 To drawcount - 1
            Dim tmp As Integer = rnd.Next(0, total)
            ' With repeat, earlier winners may win again and only duplicates within this batch are
            ' retried. Without it, winners of every award are also excluded through
            ' ResultContains.
            If UIMgr.repeat Then
                While (tmpsel.Contains(tmp))
                    tmp = rnd.Next(0, total)
                End While
            Else
                While (tmpsel.Contains(tmp) Or ResultContains(tmp))
                    tmp = rnd.Next(0, total)
                End While
            End If

            tmpsel.Add(tmp)
        Next
        If hit Then
            If (sel.drawresult Is Nothing) Then
                sel.drawresult = New ArrayList
            End If
            ' Committed indices are appended, so drawresult accumulates every batch taken for this
            ' award.
            For i = 0 To tmpsel.Count - 1
                sel.drawresult.Add(tmpsel.Item(i))
            Next
        End If

        displayResult(tmpsel, drawArea)
        pixDrawBG.Invalidate(drawArea.area)
    End Sub
    ''' <summary>
    ''' Builds the whole list once into a bitmap 3/5 of the form wide and as tall as calResultHeight
    ''' predicts. It is placed at Y = Me.Height, just below the visible area, so tmrShowresult
    ''' scrolls it up into view. With no winners the height is 0, no bitmap is built and nothing
    ''' scrolls.
    ''' </summary>
    Public Sub initResultPanel()
        Dim resultImgHeight As Integer = calResultHeight()
        If resultImgHeight > 0 Then
            resultArea.area.Width = Me.Width * 3 / 5
            resultArea.area.Height = resultImgHeight
            resultArea.img = New Bitmap(resultArea.area.Width, resultArea.area.Height)
            displayResultList(resultArea)
            resultArea.area.Y = Me.Height
            resultArea.area.X = Me.Width / 5
            tmrShowresult.Start()
        End If

    End Sub
    ''' <summary>
    ''' Must add up the same heights that displayResultList draws. For each award with winners this
    ''' is one header plus either 150 pixels per row of four photos or one text line per winner.
    ''' Measurements use a scratch 100x100 bitmap, and every header uses award 0's font, so awset
    ''' must hold at least one award. Example in photo mode with 6 winners: header + 150 *
    ''' Ceiling(6/4) = header + 300.
    ''' </summary>
    Private Function calResultHeight() As Integer
        Dim preBitmap As New Bitmap(100, 100)
        Dim preg As Graphics = Graphics.FromImage(preBitmap)
        Dim sel As Award = CType(UIMgr.awards.awset.Item(0), Award)
        Dim headersize As Size = preg.MeasureString("测量", sel.awardname.titlefont).ToSize
        Dim txtsize As Size = preg.MeasureString("测量", UIMgr.textStyle.titlefont).ToSize
        Dim r As Integer = 0
        For i = 0 To UIMgr.awards.awset.Count - 1
            sel = CType(UIMgr.awards.awset.Item(i), Award)
            If Not sel.drawresult Is Nothing Then
                If sel.drawresult.Count > 0 Then
                    r += headersize.Height
                    If UIMgr.drawmode Then
                        r += 150 * Math.Ceiling(sel.drawresult.Count / 4)
                    Else
                        r += txtsize.Height * sel.drawresult.Count
                    End If
                End If
            End If

        Next
        Return r
    End Function
    ''' <summary>
    ''' Walks awset in index order, the reverse of the draw order that updateCursor sets. top is
    ''' threaded through each helper: every header, photo block or text line returns the Y where the
    ''' next item begins. Awards whose drawresult is Nothing or empty are skipped, matching
    ''' calResultHeight.
    ''' </summary>
    Public Sub displayResultList(ByVal canvas As MyImage)
        Dim top As Integer = 0
        For i = 0 To UIMgr.awards.awset.Count - 1
            Dim sel As Award = CType(UIMgr.awards.awset.Item(i), Award)
            If sel.drawresult Is Nothing Then
                Continue For
            End If
            If sel.drawresult.Count > 0 Then
                top = ResultListDrawString(sel.awardname.title, canvas, top, sel.awardname.titlefont, sel.awardname.titlecolor)
                If UIMgr.drawmode Then
                    top = ResultListDrawPhoto(sel.drawresult, top, canvas)
                Else
                    For j = 0 To sel.drawresult.Count - 1
                        Dim str As String = Me.generateMask(UIMgr.audiencenumber.Item(sel.drawresult.Item(j)), UIMgr.hideEnd - UIMgr.hideStart)
                        top = ResultListDrawString(str, canvas, top, UIMgr.textStyle.titlefont, UIMgr.textStyle.titlecolor)
                    Next
                End If

            End If

        Next
    End Sub
    ''' <summary>
    ''' Lays winners out in rows of four 120x150 cells, each row centred on its own. total is the
    ''' number of cells in the current row: the winners left from that row's first index, capped at
    ''' 4. Example with a canvas 1152 wide and 6 winners: row 0 starts at (1152 - 480)/2 = 336, and
    ''' row 1, holding 2 cells, at (1152 - 240)/2 = 456. Returns top plus 150 per row, the sum
    ''' calResultHeight uses.
    ''' </summary>
    Private Function ResultListDrawPhoto(ByVal drawresult As ArrayList, ByVal top As Integer, ByVal canvas As MyImage) As Integer
        Dim margin As Integer = 5
        Dim height As Integer = 150
        Dim width As Integer = 120
        Dim g As Graphics = Graphics.FromImage(canvas.img)
        For i = 0 To drawresult.Count - 1
            Dim total As Integer = drawresult.Count - (i - i Mod 4)
            If total > 4 Then total = 4
            Dim mframe As Integer = (canvas.img.Width - total * width) / 2
            Dim individualPhoto As Image = DrawIndividualPhoto(Photos.Item(CType(drawresult.Item(i), Integer)), width, height, margin)
            Dim topframe As Integer = top + Math.Floor(i / 4) * height
            g.DrawImage(individualPhoto, mframe + (i Mod 4) * width, topframe)
            individualPhoto.Dispose()
        Next
        g.Dispose()
        Dim end_point As Integer = Math.Ceiling(drawresult.Count / 4) * height + top
        Return end_point
    End Function
    ''' <summary>
    ''' Scales img to fit inside a box inset by margin on every side, keeping its aspect ratio and
    ''' centring it along the axis with room to spare; the rest of the bitmap stays transparent.
    ''' Example: 120x150 with margin 5 gives a 110x140 box. A 400x300 image is relatively wider, so
    ''' it becomes 110 wide and 82 high (82.5 rounded to even), placed at Y (140 - 82)/2 + 5 = 34.
    ''' The caller disposes the returned bitmap.
    ''' </summary>
    Public Function DrawIndividualPhoto(ByVal img As Image, ByVal width As Integer, ByVal height As Integer, ByVal margin As Integer) As Image
        Dim bm As New Bitmap(width, height)
        Dim g As Graphics = Graphics.FromImage(bm)
        Dim bm_width As Integer = width - 2 * margin
        Dim bm_height As Integer = height - 2 * margin
        Dim bound As New Rectangle()
        If (img.Width / img.Height) > (bm_width / bm_height) Then
            bound.Width = bm_width
            bound.X = 0 + margin
            bound.Height = img.Height * (bm_width / img.Width)
            bound.Y = (bm_height - bound.Height) / 2 + margin
        Else
            bound.Height = bm_height
            bound.Y = 0 + margin
            bound.Width = img.Width * (bm_height / img.Height)
            bound.X = (bm_width - bound.Width) / 2 + margin
        End If
        g.DrawImage(img, bound)
        g.Dispose()
        Return bm
    End Function
    ''' <summary>
    ''' Draws one line centred across the canvas bitmap at top and returns top plus the measured
    ''' line height, which is the Y for the next item.
    ''' </summary>
    Private Function ResultListDrawString(ByVal title As String, ByVal canvas As MyImage, ByVal top As Integer, ByVal ft As Font, ByVal clr As Color) As Integer
        Dim g As Graphics = Graphics.FromImage(canvas.img)
        Dim txtsize As Size = g.MeasureString(title, ft).ToSize
        Dim brush As Brush = New SolidBrush(clr)
        g.DrawString(title, ft, brush, New Point((canvas.img.Width - txtsize.Width) / 2, top))
        Return top + txtsize.Height
    End Function
    ''' <summary>
    ''' Builds a fresh bitmap the size of canvas.area and draws each batch entry at the rectangle
    ''' centerTarget gives, in bitmap coordinates. The old image is disposed and replaced only after
    ''' the new one is complete, so pixDrawBG_Paint draws either the previous frame or the finished
    ''' new one.
    ''' </summary>
    Public Sub displayResult(ByVal tmpsel As ArrayList, ByVal canvas As MyImage)
        Dim i As Integer = 1
        Dim img As Image = New Bitmap(canvas.area.Width, canvas.area.Height)
        Dim g As Graphics = Graphics.FromImage(img)
        Dim brush As Brush = New SolidBrush(UIMgr.textStyle.titlecolor)
        For i = 1 To tmpsel.Count
            Dim target As Rectangle = centerTarget(i, tmpsel.Count, tmpsel, canvas.area, g)
            If UIMgr.drawmode Then
                ' Photo mode stretches the photo into the fitted rectangle; text mode draws the
                ' masked entry at the rectangle's top-left corner.
                g.DrawImage(Photos.Item(tmpsel.Item(i - 1)), target)
            Else
                Dim tt As String = UIMgr.audiencenumber.Item(tmpsel.Item(i - 1))
                Dim str As String = Me.generateMask(tt, UIMgr.hideEnd - UIMgr.hideStart)
                g.DrawString(str, UIMgr.textStyle.titlefont, brush, target.Location)
            End If

        Next
        g.Dispose()
        brush.Dispose()
        If canvas.img IsNot Nothing Then canvas.img.Dispose()
        canvas.img = img
    End Sub

    ''' <summary>
    ''' Replaces the characters from hideStart up to hideEnd with len X's; e.g. "A1234567" with
    ''' hideStart 2 and hideEnd 5 becomes "A1XXX567". The string comes back unchanged when len is
    ''' not positive or hideEnd is not below its length.
    ''' </summary>
    Private Function generateMask(ByVal Src As String, ByVal len As Integer) As String
        Dim res As String
        If len > 0 Then
            Dim mask As String = ""
            Dim i As Integer
            For i = 1 To len
                mask += "X"
            Next
            If UIMgr.hideEnd < Src.Length Then
                res = Src.Substring(0, UIMgr.hideStart) + mask + Src.Substring(UIMgr.hideEnd)
            Else
                res = Src
            End If

        Else
            res = Src
        End If


        Return res
    End Function

    ''' <summary>
    ''' Photo mode splits the canvas into two columns and Ceiling(total/2) rows, with i 1-based: odd
    ''' i goes in the left column, even i in the right, and the third of exactly three spans the
    ''' full width. The photo is then fitted into its cell keeping its aspect ratio, centred.
    ''' Rectangles are relative to the canvas bitmap, not the form. Example: 600x400 with 3 photos
    ''' gives cells (5,5,295,195), (305,5,295,195) and (5,205,595,195) before fitting.
    ''' </summary>
    Public Function centerTarget(ByVal i As Integer, ByVal total As Integer, ByVal tmpsel As ArrayList, ByVal canvas As Rectangle, g As Graphics) As Rectangle
        Dim result As Rectangle
        If UIMgr.drawmode Then
            Dim rowCount As Integer = Math.Ceiling(total / 2)
            Dim colCount As Integer = IIf(total >= 2, 2, 1)
            Dim targetC As Integer = IIf(i Mod 2 = 1, 0, 1)
            Dim targetR As Integer = Math.Ceiling(i / 2) - 1
            Dim individual_W As Integer = canvas.Width / colCount
            Dim individual_H As Integer = canvas.Height / rowCount
            Dim padding As Integer = 5
            Dim target As Rectangle
            If (i = 3) And (total = 3) Then
                target = New Rectangle(targetC * individual_W + padding, targetR * individual_H + padding, canvas.Width - padding, individual_H - padding)
            Else
                target = New Rectangle(targetC * individual_W + padding, targetR * individual_H + padding, individual_W - padding, individual_H - padding)
            End If
            Dim img As Image = Photos(tmpsel(i - 1))
            Dim tshow As Rectangle
            If (img.Width / img.Height > target.Width / target.Height) Then
                tshow.Height = img.Height * (target.Width / img.Width)
                tshow.Width = target.Width
                tshow.X = target.X + (target.Width - tshow.Width) / 2
                tshow.Y = target.Y + (target.Height - tshow.Height) / 2
            Else
                tshow.Width = img.Width * (target.Height / img.Height)
                tshow.Height = target.Height
                tshow.X = target.X + (target.Width - tshow.Width) / 2
                tshow.Y = target.Y + (target.Height - tshow.Height) / 2
            End If
            result = tshow
        Else
            ' Text mode gives each entry an equal horizontal band canvas.Height / count high and
            ' centres the measured, unmasked entry in band i. For example, height 300 with 3
            ' entries gives bands 100 high, and entry 2 is centred between Y 100 and 200.
            Dim total_row As Integer = tmpsel.Count
            Dim label_width As Integer = canvas.Width
            Dim label_height As Integer = canvas.Height / total_row
            Dim txtsize As Size = g.MeasureString(UIMgr.audiencenumber.Item(tmpsel.Item(i - 1)), UIMgr.textStyle.titlefont).ToSize
            Dim str_loc As Point
            str_loc = New Point((label_width - txtsize.Width) / 2, (label_height - txtsize.Height) / 2)
            Dim target As New Rectangle
            target.Size = txtsize
            target.Location = str_loc
            target.Y += (label_height) * (i - 1)
            result = target
        End If
        Return result
    End Function
    ''' <summary>
    ''' Linear scan of every award's drawresult, supplements included; actionDraw calls it for each
    ''' candidate index. ArrayList.Contains compares with Equals, so the boxed Integer indices match
    ''' by value.
    ''' </summary>
    Public Function ResultContains(ByVal sel As Integer) As Boolean
        For i = 0 To UIMgr.awards.awset.Count - 1
            Dim award As Award = CType(UIMgr.awards.awset.Item(i), Award)
            If award.drawresult Is Nothing Then
                Continue For
            End If
            If award.drawresult.Contains(sel) Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub pixResultBG_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pixResultBG.Paint
        Dim brush As System.Drawing.Brush = New System.Drawing.SolidBrush(UIMgr.resultmaintitle.titlecolor)
        UIMgr.resultmaintitle.drawarea.Size = e.Graphics.MeasureString(UIMgr.resultmaintitle.title, UIMgr.resultmaintitle.titlefont).ToSize
        UIMgr.resultmaintitle.drawarea.Location = New Point((Me.Width - UIMgr.resultmaintitle.drawarea.Width) / 2, 30)
        e.Graphics.DrawString(UIMgr.resultmaintitle.title, UIMgr.resultmaintitle.titlefont, brush, UIMgr.resultmaintitle.drawarea.Location)
        brush = New System.Drawing.SolidBrush(UIMgr.resultsecondtitle.titlecolor)
        UIMgr.resultsecondtitle.drawarea.Size = e.Graphics.MeasureString(UIMgr.resultsecondtitle.title, UIMgr.resultsecondtitle.titlefont).ToSize
        UIMgr.resultsecondtitle.drawarea.Location = New Point((Me.Width - UIMgr.resultsecondtitle.drawarea.Width) / 2, UIMgr.resultmaintitle.drawarea.Bottom)
        e.Graphics.DrawString(UIMgr.resultsecondtitle.title, UIMgr.resultsecondtitle.titlefont, brush, UIMgr.resultsecondtitle.drawarea.Location)
        ' The visible window sits below the second title, 3/5 of the form wide from X = Width/5,
        ' the same strip tmrShowresult invalidates. Intersecting it with resultArea.area keeps
        ' only the part of the scrolled bitmap that falls inside the window.
        Dim resultPic As Rectangle = New Rectangle(Me.Width / 5, UIMgr.resultsecondtitle.drawarea.Bottom, Me.Width * 3 / 5, Me.Height - UIMgr.resultsecondtitle.drawarea.Bottom)
        resultPic.Intersect(resultArea.area)
        Dim sourceRec As Rectangle = resultPic
        ' Converts the window to bitmap coordinates: Y minus the scroll position, and X 0 because
        ' the bitmap sits at X = Width/5. For example, with the bitmap at Y 100 and the window
        ' starting at Y 200, drawing starts at bitmap row 100; the rows above stay hidden under
        ' the titles.
        sourceRec.Y -= resultArea.area.Y
        sourceRec.X = 0

        If Not resultArea.img Is Nothing Then e.Graphics.DrawImage(resultArea.img, resultPic, sourceRec, GraphicsUnit.Pixel)
        ' Once the bitmap has scrolled entirely above the window, it restarts below the form, so
        ' the list loops.
        If resultArea.area.Bottom < UIMgr.resultsecondtitle.drawarea.Bottom Then
            resultArea.area.Y = Me.Height
        End If
    End Sub

    Private Sub tmrShowresult_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrShowresult.Tick
        ' Moves the list up 5 pixels per tick and repaints only the window, leaving the titles
        ' alone.
        resultArea.area.Y -= 5
        Dim refreshRec = New Rectangle(Me.Width / 5, UIMgr.resultsecondtitle.drawarea.Bottom, Me.Width * 3 / 5, Me.Height - UIMgr.resultsecondtitle.drawarea.Bottom)
        pixResultBG.Invalidate(refreshRec)
    End Sub

    Private Sub pixResultBG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pixResultBG.Click
    End Sub
End Class
