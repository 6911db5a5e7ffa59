''' <summary>
''' Checks how FrmSelNbr validates a preset number and how FrmPreset adds and deletes presets,
''' collecting message boxes through Answering.
''' </summary>
Public Class PresetTests
    Inherits UiTest

    <Fact>
    Public Sub PresetNumberMustBeGivenInTheListAndNewToTheAward()
        Dim ui = Settings(5, {1, 1}, {1, 1})
        ' The first award is marked supplement; the accepted number lands on the second award, and
        ' the first keeps Nothing.
        CType(ui.awards.awset(0), Award).supplement = True
        Dim sel As New FrmSelNbr(ui)
        sel.Show()
        Dim texts = Answering(Sub()
                                  sel.btnOk.PerformClick()
                                  sel.txtNbr.Text = "N9"
                                  sel.btnOk.PerformClick()
                                  ' A tab, lower case and a trailing space still match N2 and are
                                  ' accepted, so the plain N2 after it is the duplicate.
                                  sel.txtNbr.Text = vbTab & "n2 "
                                  sel.btnOk.PerformClick()
                                  sel.txtNbr.Text = "N2"
                                  sel.btnOk.PerformClick()
                              End Sub)
        Assert.Equal(3, texts.Count)
        Assert.StartsWith("请输入内定中奖号码", texts(0))
        Assert.StartsWith("您所输入的内定中奖人员不在中奖人员名单中", texts(1))
        Assert.Equal("不能将同一人重复指定为某一奖项的中奖人！", texts(2))
        Assert.Null(CType(ui.awards.awset(0), Award).preset)
        Assert.Equal({"N2"}, CType(ui.awards.awset(1), Award).preset.Cast(Of String))
    End Sub

    <Fact>
    Public Sub PresetListShowsPhotosAddsAndDeletesOnlyASelectedRow()
        Dim ui = Settings(3, {1, 1})
        ui.drawmode = True
        Dim photos As New ArrayList From {New Bitmap(4, 4), New Bitmap(4, 4), New Bitmap(4, 4)}
        Dim frm As New FrmPreset(ui, photos)
        frm.Show()
        ' A selection window closed without an answer adds nothing.
        Answering(Sub() frm.btnAdd.PerformClick(), Sub(f) f.Close())
        Answering(Sub() frm.btnAdd.PerformClick(),
                  Sub(f)
                      CType(f, FrmSelNbr).txtNbr.Text = "N3"
                      CType(f, FrmSelNbr).btnOk.PerformClick()
                  End Sub)
        Assert.Equal("N3", frm.lvPreset.SelectedItems(0).SubItems(2).Text)
        ' N3 is the third number, so the third photo is shown.
        Assert.Same(photos(2), frm.pbPhoto.Image)
        frm.btnDel.PerformClick()
        Assert.Empty(CType(ui.awards.awset(0), Award).preset)
        ' With the row gone and nothing selected, deleting only shows a message.
        Assert.Equal({"请先选择要删除的内定号码！"}, Answering(Sub() frm.btnDel.PerformClick()))
    End Sub
End Class
