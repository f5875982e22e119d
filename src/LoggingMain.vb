Public Class LoggingMain
    ''' <summary>
    ''' The current recording's name, which is also its folder name under Tests.
    ''' </summary>
    Public Shared gRecordingName As String
End Class
