''' <summary>
''' Saves a config for test Login, then opens Login through FMain's browse dialog. It checks that
''' Login becomes the current recording and that the label shows its duration, repeats and e-mail.
''' </summary>
Public Class FMainTests
    <Fact>
    Public Sub OpenTestMakesItTheCurrentRecordingAndShowsItsConfig()
        Reset("Login")
        WriteInfos("Login", "2026-12-01", "qa@example.org")
        LoggingMain.gRecordingName = "Login"
        Dim config As New LoggerConfig With {.DurationInMinutes = 5, .Repeats = 2}
        config.AddEmail("a@example.org")
        config.SaveConfig()
        ' This is cleared so that the first assertion proves the click set it.
        LoggingMain.gRecordingName = Nothing

        Using main As New FMain
            main.Show()
            ' The handler is registered before the click because ShowDialog blocks, and the timer
            ' confirms the dialog once it is visible.
            WhenOpened(Of FBrowseTests)(Sub(browser) browser.btn_confirm.PerformClick())
            main.btnOpenTest.PerformClick()

            Assert.Equal("Login", LoggingMain.gRecordingName)
            Assert.Contains("Login", main.lblTest.Text)
            Assert.Contains("Duration: 5 min, Repeats: 2", main.lblTest.Text)
            Assert.Contains("a@example.org", main.lblTest.Text)
        End Using
    End Sub
End Class
