''' <summary>
''' Holds one pixel's x and y coordinates, used for differences and highlighting.
''' </summary>
Public Class PixelToHighlight
    Public Property XCoordinate As Integer
    Public Property YCoordinate As Integer

End Class
