''' <summary>
''' Dialog that asks for an award that is not a supplement award and a positive count. After OK, the
''' caller reads the award's index in the award set from awardindex and the count from awardcount.
''' The award list is built the same way as in the preset dialog, with dictionary keys as award set
''' indexes.
''' </summary>
Public Class FrmSupplement
    Public awardindex As Integer
    Public awardcount As Integer
    Private UImgr As UISetting
    Public Sub New(ByVal UImgr As UISetting)
        Me.UImgr = UImgr
        InitializeComponent()

        Dim dict1 As New Dictionary(Of Integer, String)
        Dim i As Integer
        Dim tmpAward As Award
        For i = 0 To UImgr.awards.awset.Count - 1
            tmpAward = CType(UImgr.awards.awset.Item(i), Award)
            If Not tmpAward.supplement Then
                dict1.Add(i, tmpAward.awardname.title)
            End If
        Next
        Me.cbAward.DataSource = New BindingSource(dict1, Nothing)
        Me.cbAward.DisplayMember = "value"
        Me.cbAward.ValueMember = "key"
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtCount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCount.TextChanged
        ' This only warns and never blocks input, and it also warns when the box is cleared;
        ' IsNumeric accepts "1.5", which OK then rejects.
        If IsNumeric(Me.txtCount.Text) = False Then
            MsgBox("只能输入正整数！", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim count As Integer
        ' Input such as "", "0", "-3" or "2.5" fails here; "4" passes with count 4.
        If Integer.TryParse(Me.txtCount.Text, count) = False OrElse count <= 0 Then
            MsgBox("只能输入正整数！", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' SelectedValue is the dictionary key, which is the award's index in awset.
        Me.awardindex = CInt(Me.cbAward.SelectedValue)
        Me.awardcount = count
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub FrmSupplement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
