'奖项属性类

<Serializable()> Public Class Award
    Implements ICloneable
    Public awardname As New LabelSetting  '奖项名称
    Public total As Integer               '奖品总数
    Public countleft As Integer           '剩余数量
    Public eachcount As Integer           '每次抽取数量
    Public drawresult As ArrayList        '中奖记录
    Public preset As ArrayList            '内定号码
    Public supplement As Boolean = False  '是否为补抽奖项
    Public awardgiftpix As String         '奖品图片

    ''' <summary>
    ''' MemberwiseClone copies the counts, flag and picture path; the label and both lists are then
    ''' cloned so the copy can change them apart from this award. ArrayList.Clone is shallow, so
    ''' list items stay shared, and a Nothing list stays Nothing.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim res As Award = CType(Me.MemberwiseClone(), Award)
        res.awardname = CType(Me.awardname.Clone, LabelSetting)
        If Me.drawresult IsNot Nothing Then res.drawresult = CType(Me.drawresult.Clone, ArrayList)
        If Me.preset IsNot Nothing Then res.preset = CType(Me.preset.Clone, ArrayList)
        Return res
    End Function
End Class
