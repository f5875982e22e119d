''' <summary>
''' Checks LoggerConfig's XML round trip for the current recording. Later saves overwrite the
''' earlier values, earlier files land in time-stamped backups, and a missing or malformed file
''' loads as an empty config.
''' </summary>
Public Class LoggerConfigTests
    ReadOnly LoginFolder As String = Path.Combine(BaseDir, "Tests", "Login")

    <Fact>
    Public Sub TwoSavesInARowKeepTheNewerValuesAndABackupOfTheEarlierFile()
        Reset("Login")
        LoggingMain.gRecordingName = "Login"
        ' Saving a default config first gives the later saves an existing file to archive.
        Call New LoggerConfig().SaveConfig()
        Dim config As New LoggerConfig With {.DurationInMinutes = 5, .Repeats = 2}
        config.AddEmail("a@example.org")
        config.AddEmail("b@example.org")
        config.AddEvent(New LoggingMouseEventEntry)
        config.AddEvent(New LoggingKeyboardEventEntry)
        config.SaveConfig()
        config.DurationInMinutes = 7
        config.DeleteEmail("b@example.org")
        config.SaveConfig()

        Dim loaded = LoggerConfig.LoadConfig()
        Assert.Equal(7, loaded.DurationInMinutes)
        Assert.Equal(2, loaded.Repeats)
        Assert.Equal({"a@example.org"}, loaded.EmailTo)
        Assert.IsType(Of LoggingMouseEventEntry)(loaded.EventEntries(0))
        Assert.IsType(Of LoggingKeyboardEventEntry)(loaded.EventEntries(1))
        Dim backups = Directory.GetFiles(Path.Combine(LoginFolder, "ArchivedBackups"))
        ' Fourteen digits follow the name, enough for a timestamp down to seconds; the backup with
        ' duration 5 is the file that the third save replaced.
        Assert.All(backups, Sub(b) Assert.Matches("LoggerConfig\d{14}\.xml$", b))
        Assert.Contains(backups, Function(b) LoggerConfig.LoadConfig(b).DurationInMinutes = 5)
    End Sub

    <Fact>
    Public Sub LoadingAMissingOrBrokenFileGivesANewConfig()
        Reset("Login")
        LoggingMain.gRecordingName = "Login"
        Dim broken = Path.Combine(LoginFolder, "LoggerConfig.xml")
        File.WriteAllText(broken, "<LoggerConfig><DurationInMinutes>5")
        ' Both a missing path and truncated XML must yield default values rather than throw.
        For Each config In {LoggerConfig.LoadConfig(Path.Combine(LoginFolder, "Missing.xml")), LoggerConfig.LoadConfig()}
            Assert.Equal(0, config.DurationInMinutes)
            Assert.Equal(0, config.Repeats)
            Assert.Empty(config.EmailTo)
            Assert.Empty(config.EventEntries)
        Next
    End Sub
End Class
