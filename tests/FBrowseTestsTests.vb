''' <summary>
''' Checks that the test browser lists each folder under Tests, filling date and e-mail from its
''' Infos.txt. It checks that the rows run newest first and that a test with no Infos.txt comes
''' last. It also checks that confirming sets TestName and returns OK only when a row is selected.
''' </summary>
Public Class FBrowseTestsTests
    <Fact>
    Public Sub ListsTestsNewestFirstWithFolderNameFallbackAndConfirmReturnsSelectedName()
        Reset("Login", "Logout", "NoInfos")
        WriteInfos("Login", "2026-12-01", "a@example.org")
        WriteInfos("Logout", "2026-12-05", "b@example.org")

        Using browser As New FBrowseTests
            browser.Show()
            Dim rows = browser.DGV_Tests.Rows.Cast(Of DataGridViewRow).ToList
            Assert.Equal({"Logout", "Login", "NoInfos"}, rows.Select(Function(r) CStr(r.Cells(browser.colName.Name).Value)))
            Assert.Equal(#12/5/2026#, rows(0).Cells(browser.colCrDate.Name).Value)
            Assert.Equal("b@example.org", rows(0).Cells(browser.colEmail.Name).Value)
            ' NoInfos has no Infos.txt, so its name comes from the folder and its date cell stays
            ' DBNull.
            Assert.Equal(DBNull.Value, rows(2).Cells(browser.colCrDate.Name).Value)

            browser.DGV_Tests.ClearSelection()
            browser.btn_confirm.PerformClick()
            Assert.Equal(DialogResult.None, browser.DialogResult)
            rows(1).Selected = True
            browser.btn_confirm.PerformClick()
            Assert.Equal("Login", browser.TestName)
            Assert.Equal(DialogResult.OK, browser.DialogResult)
        End Using
    End Sub
End Class
