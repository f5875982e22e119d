Public Class FMain
    ''' <summary>
    ''' A recorded test's Infos.txt: name, creation date and e-mail, one value a line.
    ''' </summary>
    Public Class TestInfo
        Public Property Name As String
        Public Property CreationDate As Date
        Public Property Email As String

        ''' <summary>
        ''' Throws when the file is missing, has fewer than three lines or no date on the second.
        ''' </summary>
        Public Shared Function GetTestsInfo(path As String) As TestInfo
            Dim lines = IO.File.ReadAllLines(path)
            Return New TestInfo With {.Name = lines(0), .CreationDate = CDate(lines(1)), .Email = lines(2)}
        End Function
    End Class

    Private Sub btnOpenTest_Click(sender As Object, e As EventArgs) Handles btnOpenTest.Click
        Using browser As New FBrowseTests
            If browser.ShowDialog(Me) = DialogResult.OK Then
                LoggingMain.gRecordingName = browser.TestName
                Dim config = LoggerConfig.LoadConfig()
                lblTest.Text = String.Format("Test: {0}" & vbCrLf & "Duration: {1} min, Repeats: {2}" & vbCrLf & "E-mail: {3}",
                                             browser.TestName, config.DurationInMinutes, config.Repeats, String.Join(", ", config.EmailTo))
            End If
        End Using
    End Sub

    Private Sub btnEditQueue_Click(sender As Object, e As EventArgs) Handles btnEditQueue.Click
        Using queue As New Queue_Bearbeiten
            queue.ShowDialog(Me)
        End Using
    End Sub
End Class
