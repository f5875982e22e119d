''' <summary>
''' A screenshot event entry that adds no members to its base LoggingMainEventEntry.
''' </summary>
Public Class LoggingScreenshotEventEntry
    Inherits LoggingMainEventEntry

End Class
