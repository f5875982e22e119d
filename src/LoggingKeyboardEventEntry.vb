''' <summary>
''' A keyboard event entry with no members of its own; saving and loading LoggerConfig keeps its
''' type.
''' </summary>
Public Class LoggingKeyboardEventEntry
    Inherits LoggingMainEventEntry

End Class
