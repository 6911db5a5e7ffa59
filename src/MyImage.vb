''' <summary>
''' Pairs an image with the rectangle it occupies.
''' </summary>
Public Class MyImage
    Public img As Image
    Public area As Rectangle
End Class
