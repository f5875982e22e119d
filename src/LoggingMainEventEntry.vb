''' <summary>
''' Base type of the recorded events that LoggerConfig stores in EventEntries.
''' </summary>
Public Class LoggingMainEventEntry

End Class
