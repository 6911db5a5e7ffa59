''' <summary>
''' Runs FrmScreen with keys sent as a user presses them and checks the awards' results, counts and
''' the draw cursor. The nested Screen shows the form, paints the draw background at once and feeds
''' keys through OnKeyDown. Settings supplies numbered participants and awards, and FrmSupplement
''' dialogs are answered through Answering.
''' </summary>
Public Class DrawTests
    Inherits UiTest

    ''' <summary>The draw screen as FrmEntry opens it, with keys pressed as the user does.</summary>
    Private Class Screen
        Inherits FrmScreen
        Public Sub New(ByVal ui As UISetting, ByVal photos As ArrayList)
            MyBase.New(ui, photos, False, False)
            Show()
            ' Refresh paints the draw background immediately, before any key is sent.
            pixDrawBG.Refresh()
        End Sub
        Public Sub Press(ByVal ParamArray keys() As Keys)
            For Each k In keys
                ' Calls OnKeyDown directly, so focus and message routing play no part.
                OnKeyDown(New KeyEventArgs(k))
            Next
        End Sub
    End Class

    <Fact>
    Public Sub TrialDrawCommitsEachCountFromTheLastAwardAmongTheFirst30WithoutRepeats()
        Dim ui = Settings(100, {3, 3}, {4, 2})
        Dim screen As New Screen(ui, New ArrayList)
        screen.Press(Keys.Enter, Keys.Enter)
        ' The last award is drawn first: its eachcount of 2 comes out of 4, leaving 2.
        Dim last As Award = ui.awards.awset(1)
        Assert.Equal(2, last.drawresult.Count)
        Assert.Equal(2, last.countleft)
        ' The remaining presses finish both awards: 4 + 3 = 7 distinct winners, all indices 0 to
        ' 29, and drawcursor ends at 0.
        screen.Press(Keys.Space, Keys.Space, Keys.Enter, Keys.Enter, Keys.Enter)
        Assert.Equal(0, ui.drawcursor)
        Dim winners = ui.awards.awset.Cast(Of Award).SelectMany(Function(a) a.drawresult.Cast(Of Integer)).ToList()
        Assert.Equal(7, winners.Distinct().Count())
        Assert.All(winners, Sub(w) Assert.InRange(w, 0, 29))
    End Sub

    <Fact>
    Public Sub TrialDrawOfMoreThanAreFreeDrawsOnlyTheFirst30()
        Dim ui = Settings(40, {40, 40})
        Dim screen As New Screen(ui, New ArrayList)
        screen.Press(Keys.Enter, Keys.Enter)
        Dim winners = CType(ui.awards.awset(0), Award).drawresult.Cast(Of Integer)
        ' An award of 40 among 40 people yields exactly indices 0 to 29.
        Assert.Equal(Enumerable.Range(0, 30), winners.OrderBy(Function(w) w))
    End Sub

    <Fact>
    Public Sub ExtraDrawRefusesANonNumberThenAddsASupplementDrawnNext()
        Dim ui = Settings(40, {2, 1}, {2, 2})
        Dim drawn As Award = ui.awards.awset(1)
        Dim screen As New Screen(ui, New ArrayList)
        screen.Press(Keys.Enter, Keys.Enter)

        Dim supp As New FrmSupplement(ui)
        supp.Show()
        ' A non-numeric count shows two message boxes and leaves DialogResult None, keeping the
        ' dialog open.
        Assert.Equal(2, Answering(Sub()
                                      supp.txtCount.Text = "两"
                                      supp.btnOk.PerformClick()
                                  End Sub).Count)
        Assert.Equal(DialogResult.None, supp.DialogResult)

        Answering(Sub() screen.Press(Keys.F4),
                  Sub(f)
                      CType(f, FrmSupplement).cbAward.SelectedIndex = 1
                      CType(f, FrmSupplement).txtCount.Text = "3"
                      CType(f, FrmSupplement).btnOk.PerformClick()
                  End Sub)
        ' The supplement is appended as the third award, named from 奖1, with countleft 3, no
        ' results yet, and drawcursor pointing at it.
        Dim added As Award = ui.awards.awset(2)
        Assert.True(added.supplement)
        Assert.Equal("补抽奖1", added.awardname.title)
        Assert.Equal("奖1", drawn.awardname.title)
        Assert.Equal(3, added.countleft)
        Assert.Null(added.drawresult)
        Assert.Equal(2, ui.drawcursor)
        ' After Init the set holds only the two original awards again.
        ui.Init()
        Assert.Equal(2, ui.awards.awset.Count)
    End Sub

    <Fact>
    Public Sub ResultsBeforeAnyWinnerShowOnlyTitlesThenListEveryAwardAndEscCloses()
        Dim ui = Settings(0, {1, 1}, {2, 2})
        ui.drawmode = True
        Dim photos As New ArrayList From {New Bitmap(40, 60), New Bitmap(60, 40), New Bitmap(50, 50)}
        Dim screen As New Screen(ui, photos)
        screen.Press(Keys.Enter, Keys.F8)
        Dim thrown As Exception = Nothing
        ' Paint failures are caught through Application.ThreadException so the test can assert
        ' none occurred.
        Dim record As Threading.ThreadExceptionEventHandler = Sub(sender, e) thrown = e.Exception
        AddHandler Application.ThreadException, record
        screen.pixResultBG.Refresh()
        RemoveHandler Application.ThreadException, record
        Assert.Null(thrown)
        ' With no winners yet the result timer stays off.
        Assert.False(screen.tmrShowresult.Enabled)
        screen.Press(Keys.Enter)
        Assert.True(screen.panelDraw.Visible)
        screen.Press(Keys.Enter, Keys.Enter, Keys.Enter, Keys.Enter, Keys.Enter, Keys.F8)
        ' Three photos and awards totalling 1 + 2 give exactly three distinct winners.
        Assert.Equal(3, ui.awards.awset.Cast(Of Award).SelectMany(Function(a) a.drawresult.Cast(Of Integer)).Distinct().Count())
        Assert.True(screen.panelResult.Visible)
        Assert.True(screen.tmrShowresult.Enabled)
        screen.Press(Keys.Escape)
        Assert.True(screen.IsDisposed)
    End Sub
End Class
