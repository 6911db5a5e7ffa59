''' <summary>
''' Shows, per award, the numbers pre-assigned to it (each award's preset list) in a list view, one
''' row per number, with columns for the award's position in UImgr.awards.awset, the award title and
''' the number. DisplayData rebuilds every row from the award data. The add and delete handlers
''' change that data, rebuild the list and reselect a row through lvCursor. In draw mode, selecting
''' a row shows the photo at the same position in Photos as the number holds in
''' UImgr.audiencenumber.
''' </summary>
Public Class FrmPreset
    Private UImgr As UISetting
    Public lvCursor As Integer = 0
    Public Photos As ArrayList
    Public Sub New(ByVal UImgr As UISetting, ByVal Photos As ArrayList)
        ' 此调用是设计器所必需的。
        Me.UImgr = UImgr
        Me.Photos = Photos
        InitializeComponent()
        DisplayData()
        ' Starts on the first row; selecting it raises SelectedIndexChanged, which loads that
        ' row's photo.
        lvCursor = 0
        If lvPreset.Items.Count > 0 Then
            lvPreset.Items(lvCursor).Selected = True
        End If
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmPreset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If lvPreset.SelectedItems.Count > 0 Then
            ' DisplayData writes the award's position in awset into column 0 and the number into
            ' column 2, so these two values lead back to the exact preset entry.
            Dim index As Integer = CInt(lvPreset.SelectedItems(0).Text)
            Dim award As Award = CType(UImgr.awards.awset(index), Award)
            Dim preset As String = lvPreset.SelectedItems(0).SubItems(2).Text
            award.preset.Remove(preset)
            DisplayData()
            If lvPreset.Items.Count > 0 Then
                ' Keeps the cursor inside the shortened list; for example, with 3 rows and the
                ' cursor at 2, one delete leaves 2 rows, so the cursor moves to 1.
                If lvCursor >= lvPreset.Items.Count Then
                    lvCursor = lvPreset.Items.Count - 1
                End If
                lvPreset.Items(lvCursor).Selected = True
            Else
                ' With no rows left nothing can be selected, so the picture is cleared here
                ' instead.
                pbPhoto.Image = Nothing
            End If

        Else
            MsgBox("请先选择要删除的内定号码！", MsgBoxStyle.Critical, "内定")
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' FrmSelNbr needs at least one award to attach a number to.
        If UImgr.awards.awset.Count = 0 Then
            MsgBox("请先设置并保存奖项！", MsgBoxStyle.Critical, "内定")
            Exit Sub
        End If
        Dim frm As FrmSelNbr = New FrmSelNbr(UImgr)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DisplayData()
            Dim awardIndex As String = CStr(frm.awardIndex)
            ' The rebuild can move rows, so the new number's row is found again by its award index
            ' and number.
            lvCursor = findIndex(awardIndex, frm.selNbr)
            lvPreset.Items(lvCursor).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Scans the rows in order and returns the first one matching both columns; if none matches, it
    ''' returns 0, since the function result starts at its default.
    ''' </summary>
    Private Function findIndex(ByVal awardIndex As String, ByVal presetNbr As String) As Integer
        Dim i As Integer = 0
        For i = 0 To lvPreset.Items.Count - 1
            If lvPreset.Items(i).Text = awardIndex And lvPreset.Items(i).SubItems(2).Text = presetNbr Then
                findIndex = i
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Rows come out grouped by award in awset order, then in each award's preset order. Awards
    ''' that are Nothing or have no preset list add no rows.
    ''' </summary>
    Private Sub DisplayData()
        lvPreset.Items.Clear()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim award As Award
        Dim lvitem As ListViewItem
        For i = 0 To UImgr.awards.awset.Count - 1 Step 1
            award = CType(UImgr.awards.awset(i), Award)
            If award IsNot Nothing AndAlso award.preset IsNot Nothing Then
                For j = 0 To award.preset.Count - 1 Step 1
                    lvitem = lvPreset.Items.Add(CStr(i))
                    lvitem.SubItems.Add(award.awardname.title)
                    lvitem.SubItems.Add(award.preset(j).ToString)
                Next
            End If
        Next
    End Sub

    Private Sub lvPreset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvPreset.SelectedIndexChanged
        ' Photos are shown only in draw mode; otherwise the picture stays empty.
        If UImgr.drawmode Then
            If lvPreset.SelectedItems.Count > 0 Then
                Dim presetNbr As String = lvPreset.SelectedItems(0).SubItems(2).Text
                ' This relies on Photos holding each image at the same position as its number in
                ' audiencenumber.
                Dim aIndex As Integer = UImgr.audiencenumber.IndexOf(presetNbr)
                pbPhoto.Image = CType(Photos.Item(aIndex), Image)
            Else
                pbPhoto.Image = Nothing
            End If
        Else
            pbPhoto.Image = Nothing
        End If
    End Sub
End Class
