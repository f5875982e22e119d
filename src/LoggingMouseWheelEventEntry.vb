''' <summary>
''' A mouse wheel event entry that adds no members to its base LoggingMainEventEntry.
''' </summary>
Public Class LoggingMouseWheelEventEntry
    Inherits LoggingMainEventEntry

End Class
