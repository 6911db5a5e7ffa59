''' <summary>
''' Serializable label settings: title text, font, position, color and drawing area. Clone returns a
''' shallow copy.
''' </summary>
<Serializable()> _
Public Class LabelSetting
    Implements ICloneable
    Public title As String
    Public titlefont As Font
    Public titlepos As Point
    Public titlecolor As Color
    Public drawarea As Rectangle
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim res As LabelSetting = CType(Me.MemberwiseClone(), LabelSetting)

        ' MemberwiseClone has already copied these fields, so the clone shares the same Font
        ' object.
        res.title = Me.title
        res.titlefont = Me.titlefont
        res.titlepos = Me.titlepos
        res.titlecolor = Me.titlecolor
        Return res
    End Function
End Class
