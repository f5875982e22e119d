''' <summary>
''' Drives the queue editor against Queue\High_Priority and Queue\Low_Priority, where each queued
''' test is an empty folder named after it. The list of all tests comes from the folders under
''' Tests. The tests cover loading, dropping queued folders whose test no longer exists, and adding
''' and removing entries. They also cover saving through Speichern or through the close and cancel
''' buttons.
''' </summary>
Public Class Queue_BearbeitenTests
    ReadOnly HighPriority As String = Path.Combine(BaseDir, "Queue", "High_Priority")
    ReadOnly LowPriority As String = Path.Combine(BaseDir, "Queue", "Low_Priority")

    Private Sub Arrange()
        Reset("Login", "Logout", "Search")
        Directory.CreateDirectory(Path.Combine(HighPriority, "Login"))
        ' Gone has no folder under Tests, so loading is expected to delete it.
        Directory.CreateDirectory(Path.Combine(HighPriority, "Gone"))
        Directory.CreateDirectory(Path.Combine(LowPriority, "Search"))
    End Sub

    Private Shared Function Texts(lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(itm) itm.Text).ToArray
    End Function

    Private Shared Sub SelectOnly(lv As ListView, text As String)
        For Each itm As ListViewItem In lv.Items
            ' Every item's state is set, so any earlier selection is also cleared.
            itm.Selected = itm.Text.Equals(text)
        Next
    End Sub

    Private Function Folders(queuePath As String) As String()
        ' The names are sorted so that assertions don't depend on the directory listing order.
        Return Directory.GetDirectories(queuePath).Select(Function(d) Path.GetFileName(d)).OrderBy(Function(n) n).ToArray
    End Function

    ' The forms are disposed, not closed: closing asks a question in a MsgBox.
    <Fact>
    Public Sub LoadsQueuesDropsOrphanAndSavesEditsThatReopenTheSame()
        Arrange()
        Using queue As New Queue_Bearbeiten
            queue.Show()
            Assert.Equal({"Login", "Logout", "Search"}, Texts(queue.lvAllTests))
            Assert.Equal({"Login"}, Texts(queue.lvHPTests))
            Assert.Equal({"Search"}, Texts(queue.lvLPTests))
            ' Gone is already deleted on load, before any save.
            Assert.False(Directory.Exists(Path.Combine(HighPriority, "Gone")))

            SelectOnly(queue.lvAllTests, "Logout")
            queue.addHPSingle.PerformClick()
            SelectOnly(queue.lvLPTests, "Search")
            queue.deleteLPSingle.PerformClick()
            queue.Speichern.PerformClick()
        End Using
        ' Speichern wrote these folders: Logout gained one and Search lost its own.
        Assert.Equal({"Login", "Logout"}, Folders(HighPriority))
        Assert.Empty(Folders(LowPriority))

        Using reopened As New Queue_Bearbeiten
            reopened.Show()
            Assert.Equal({"Login", "Logout"}, Texts(reopened.lvHPTests))
            Assert.Empty(Texts(reopened.lvLPTests))
        End Using
    End Sub

    <Fact>
    Public Sub AddingSelectedTestsSkipsEntriesAlreadyQueued()
        Arrange()
        Using queue As New Queue_Bearbeiten
            queue.Show()
            SelectOnly(queue.lvAllTests, "Login")
            ' Login is already in the high list and Search in the low list, so neither click
            ' changes the lists.
            queue.addHPSingle.PerformClick()
            SelectOnly(queue.lvAllTests, "Search")
            queue.addLPSingle.PerformClick()
            Assert.Equal({"Login"}, Texts(queue.lvHPTests))
            Assert.Equal({"Search"}, Texts(queue.lvLPTests))
        End Using
    End Sub

    <Fact>
    Public Sub SavingAfterTakingAllOffRemovesEveryQueuedFolder()
        Arrange()
        Using queue As New Queue_Bearbeiten
            queue.Show()
            SelectOnly(queue.lvAllTests, "Logout")
            queue.addHPSingle.PerformClick()
            queue.Speichern.PerformClick()
            ' Logout is saved first and then removed, so the second save must delete folders that
            ' are already on disk, not just ones added in this session.
            queue.deleteHPAll.PerformClick()
            queue.deleteLPAll.PerformClick()
            queue.Speichern.PerformClick()
        End Using
        Assert.Empty(Folders(HighPriority))
        Assert.Empty(Folders(LowPriority))
    End Sub

    <Fact>
    Public Sub CloseSavesOnYesAndCancelDiscardsWithoutAskingAgain()
        Arrange()
        Dim queue As New Queue_Bearbeiten
        queue.Show()
        SelectOnly(queue.lvAllTests, "Logout")
        queue.addHPSingle.PerformClick()
        ' Schließen asks once, and answering Yes saves, so Logout's folder appears.
        Assert.Equal(1, AnswerMessageBoxes(Sub() queue.Schließen.PerformClick(), "Yes"))
        Assert.Equal({"Login", "Logout"}, Folders(HighPriority))

        queue = New Queue_Bearbeiten
        queue.Show()
        queue.deleteHPAll.PerformClick()
        ' Both OK and Yes are accepted, yet only one box is answered and both folders remain, so
        ' cancel discards the edit without a second question.
        Assert.Equal(1, AnswerMessageBoxes(Sub() queue.Abbrechen.PerformClick(), "OK", "Yes"))
        Assert.Equal({"Login", "Logout"}, Folders(HighPriority))
    End Sub
End Class
