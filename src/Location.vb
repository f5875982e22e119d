''' <summary>
''' Declares an empty Location class that has no members and no behaviour of its own.
''' </summary>
Public Class Location

End Class
