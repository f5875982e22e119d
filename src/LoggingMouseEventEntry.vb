''' <summary>
''' A mouse event entry with no members of its own; saving and loading LoggerConfig keeps its type.
''' </summary>
Public Class LoggingMouseEventEntry
    Inherits LoggingMainEventEntry

End Class
