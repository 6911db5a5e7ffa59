''' <summary>
''' Dialog that presets a winning entrant for one award that is not a supplement award. The
''' constructor fills the award combo box, and changing the selection records the chosen award's
''' position in the award set. On OK, the typed number must match an entrant in the audience list,
''' ignoring case, and must not already be preset for that award. It is then appended to that
''' award's preset list and exposed through selNbr. Any failed check shows a message and leaves the
''' dialog open.
''' </summary>
Public Class FrmSelNbr
    Public UImgr As UISetting
    ''' <summary>
    ''' Holds the award's index in awset, not the combo row, since supplement awards are skipped
    ''' when the list is built.
    ''' </summary>
    Public awardIndex As Integer
    Public selNbr As String
    Public Sub New(ByVal UImgr As UISetting)
        ' 此调用是设计器所必需的。
        Me.UImgr = UImgr
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Dim dict1 As New Dictionary(Of Integer, String)
        Dim i As Integer
        Dim tmpAward As Award
        For i = 0 To Me.UImgr.awards.awset.Count - 1
            tmpAward = CType(Me.UImgr.awards.awset.Item(i), Award)
            ' Supplement awards are left out, so keys can skip numbers: with awards 0, 1 and 2
            ' where 1 is a supplement, the list holds keys 0 and 2.
            If Not tmpAward.supplement Then
                dict1.Add(i, tmpAward.awardname.title)
            End If
        Next
        ' A Dictionary bound through a BindingSource exposes KeyValuePair items, whose Key and
        ' Value properties are named below.
        Me.cbAward.DataSource = New BindingSource(dict1, Nothing)
        Me.cbAward.DisplayMember = "value"
        Me.cbAward.ValueMember = "key"
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Tabs are removed as well as outer spaces, so a number pasted with tabs still matches the
        ' list.
        Dim tmpNbr As String = myTrim(txtNbr.Text)

        If Trim(txtNbr.Text) = "" Then
            MsgBox("请输入内定中奖号码，图片抽奖请输入图片的文件名（含扩展名）！", MsgBoxStyle.Critical, "内定")
            Exit Sub
        End If

        If ArrayContains(Me.UImgr.audiencenumber, tmpNbr) = False Then
            MsgBox("您所输入的内定中奖人员不在中奖人员名单中，请输入内定中奖号码，图片抽奖请输入图片的文件名（含扩展名）！", MsgBoxStyle.Critical, "内定")
            Exit Sub
        End If
        ' The number is kept as the entrant list spells it, where the photo and the import look it up.
        For Each nbr As String In Me.UImgr.audiencenumber
            If StrComp(nbr, tmpNbr, vbTextCompare) = 0 Then tmpNbr = nbr
        Next

        Dim tmpAward As Award = CType(Me.UImgr.awards.awset.Item(Me.awardIndex), Award)
        ' The preset list is created on first use, so an award's first preset is stored without
        ' failing.
        If tmpAward.preset Is Nothing Then tmpAward.preset = New ArrayList

        If ArrayContains(tmpAward.preset, tmpNbr) Then
            MsgBox("不能将同一人重复指定为某一奖项的中奖人！", MsgBoxStyle.Critical, "内定")
            Exit Sub
        End If
        tmpAward.preset.Add(tmpNbr)
        Me.selNbr = tmpNbr
        ' Setting DialogResult closes the modal dialog, after which the caller can read selNbr.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Function myTrim(ByVal src As String) As String
        src = src.Replace(vbTab, "")
        src = Trim(src)
        Return src
    End Function
#Region "ArrayContains"
    ''' <summary>
    ''' Scans the list in order and compares as text, so "a12" matches "A12"; an empty list returns
    ''' False.
    ''' </summary>
    Private Function ArrayContains(ByVal list As ArrayList, ByVal val As String) As Boolean
        Dim tmpValue As String
        For Each tmpValue In list
            If StrComp(tmpValue, val, vbTextCompare) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function
#End Region

    Private Sub cbAward_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAward.SelectedIndexChanged
        Me.awardIndex = CType(Me.cbAward.SelectedItem, KeyValuePair(Of Integer, String)).Key
    End Sub

    Private Sub FrmSelNbr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
