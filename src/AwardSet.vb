'奖项集合

<Serializable()> Public Class AwardSet
    Implements ICloneable
    Public awset As New ArrayList         '奖项列表 (Award)

    ''' <summary>
    ''' Clones each award into a new list, so edits to the copy's awards leave this set untouched.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim res As New AwardSet
        For Each a As Award In Me.awset
            res.awset.Add(a.Clone)
        Next
        Return res
    End Function
End Class
