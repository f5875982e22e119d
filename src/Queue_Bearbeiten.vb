''' <summary>
''' A form for editing two test queues, high and low priority, each stored on disk as one folder per
''' queued test, while the available tests are the folder names under Tests. Load reads all three
''' folder sets into list views. The add and delete buttons change only those views. Saving mirrors
''' the views back to disk by creating and deleting folders. Closing offers to save unless Abbrechen
''' discarded the edits, then clearAll empties the views and the Shared name lists.
''' </summary>
Public Class Queue_Bearbeiten
    Shared mNotEmpty As Boolean
    ''' <summary>
    ''' These lists are Shared, so they belong to the class rather than to one open form, and they
    ''' keep their entries between openings until clearAll empties them.
    ''' </summary>
    Shared mListOfAllTests As New List(Of String)
    Shared mListOfHPTests As New List(Of String)
    Shared mListOfLPTests As New List(Of String)
    ' The queues lie beside Tests in the program's own folder, one folder for each queued test.
    Shared ReadOnly mHPQueuePath As String = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Queue", "High_Priority")
    Shared ReadOnly mLPQueuePath As String = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Queue", "Low_Priority")
    ' Set when Abbrechen discards the edits, so closing does not offer to save them.
    Private mDiscarded As Boolean

    Private Sub Queue_Bearbeiten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Error_Label.Hide()
        'Load all Tests
        Dim AllTests As New List(Of String)
        ' GetDirectories returns full paths, so only the last path part is kept as the test name.
        ' A missing Tests folder makes this call throw.
        AllTests.AddRange(IO.Directory.GetDirectories(IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Tests")))
        If AllTests IsNot Nothing Then
            For Each line As String In AllTests
                mListOfAllTests.Add(IO.Path.GetFileName(line))
                lvAllTests.Items.Add(IO.Path.GetFileName(line))
            Next
        End If


        'Load all HP TEsts
        AllTests.Clear()
        ' The tests list must already be filled here, because the lookup below decides which
        ' high-priority folders are kept and which are deleted.
        AllTests.AddRange(IO.Directory.GetDirectories(mHPQueuePath))
        If AllTests IsNot Nothing Then
            For Each line As String In AllTests
                Dim notListed As Boolean = True
                For Each singleTest As ListViewItem In lvAllTests.Items
                    If IO.Path.GetFileName(line).Equals(singleTest.Text) Then
                        notListed = False
                    End If
                Next
                If notListed Then
                    ' notListed stays True only when no entry in lvAllTests has this folder's name,
                    ' and such a high-priority folder is deleted with all its contents.
                    IO.Directory.Delete(line, True)
                Else
                    mListOfHPTests.Add(IO.Path.GetFileName(line))
                    lvHPTests.Items.Add(IO.Path.GetFileName(line))
                End If
            Next
        End If


        'LoadLP all TEsts
        AllTests.Clear()
        ' Unlike the high-priority folders, low-priority folders are listed without comparing them
        ' to the tests list.
        AllTests.AddRange(IO.Directory.GetDirectories(mLPQueuePath))
        If AllTests IsNot Nothing Then
            For Each line As String In AllTests
                mListOfLPTests.Add(IO.Path.GetFileName(line))
                lvLPTests.Items.Add(IO.Path.GetFileName(line))
            Next
        End If

    End Sub

    'Add Single Item
    Private Sub addHPSingle_Click(sender As Object, e As EventArgs) Handles addHPSingle.Click
        Dim List As ListView.SelectedListViewItemCollection
        List = lvAllTests.SelectedItems
        ' The inner scan keeps each test at most once in the queue. Selecting A and B while the
        ' queue holds A adds only B.
        For Each itm As ListViewItem In List
            Dim mNotFound As Boolean = True
            For Each hpItm As ListViewItem In lvHPTests.Items
                If itm.Text.Equals(hpItm.Text) Then
                    mNotFound = False
                End If
            Next
            If mNotFound = True Then
                lvHPTests.Items.Add(itm.Text)
            End If
        Next
    End Sub
    'Add All Items
    Private Sub addHPAll_Click(sender As Object, e As EventArgs) Handles addHPAll.Click
        ' Clearing first replaces the queue with every test in the tests list's order, so no entry
        ' is doubled.
        lvHPTests.Items.Clear()
        For Each itm As ListViewItem In lvAllTests.Items
            lvHPTests.Items.Add(itm.Text)
        Next
    End Sub
    'Delete Single Item
    Private Sub deleteHPSingle_Click(sender As Object, e As EventArgs) Handles deleteHPSingle.Click
        Dim List As ListView.SelectedListViewItemCollection
        List = lvHPTests.SelectedItems
        For Each itm As ListViewItem In List
            lvHPTests.Items.RemoveAt(lvHPTests.Items.IndexOf(itm))
        Next
    End Sub
    'Delete All Items
    Private Sub deleteHPAll_Click(sender As Object, e As EventArgs) Handles deleteHPAll.Click

        ' Only the view is emptied. The folders on disk change when Speichern runs.
        lvHPTests.Items.Clear()
    End Sub


    'Add Single Item
    Private Sub addLPSingle_Click(sender As Object, e As EventArgs) Handles addLPSingle.Click
        Dim List As ListView.SelectedListViewItemCollection
        List = lvAllTests.SelectedItems
        ' No check is made against the high-priority list, so one test can sit in both queues.
        For Each itm As ListViewItem In List
            Dim mNotFound As Boolean = True
            For Each lpItm As ListViewItem In lvLPTests.Items
                If itm.Text.Equals(lpItm.Text) Then
                    mNotFound = False
                End If
            Next
            If mNotFound = True Then
                lvLPTests.Items.Add(itm.Text)
            End If
        Next
    End Sub
    'Add All Items
    Private Sub addLPAll_Click(sender As Object, e As EventArgs) Handles addLPAll.Click
        lvLPTests.Items.Clear()
        For Each itm As ListViewItem In lvAllTests.Items
            lvLPTests.Items.Add(itm.Text)
        Next
    End Sub
    'Delete Single Item
    Private Sub deleteLPSingle_Click(sender As Object, e As EventArgs) Handles deleteLPSingle.Click

        Dim List As ListView.SelectedListViewItemCollection
        List = lvLPTests.SelectedItems
        For Each itm As ListViewItem In List
            lvLPTests.Items.RemoveAt(lvLPTests.Items.IndexOf(itm))
        Next
    End Sub

    'Delete All Items
    Private Sub deleteLPAll_Click(sender As Object, e As EventArgs) Handles deleteLPAll.Click
        lvLPTests.Items.Clear()
    End Sub

    Private Sub Speichern_Click(sender As Object, e As EventArgs) Handles Speichern.Click
        ' Saving creates a folder for each listed test and removes every queue folder whose
        ' entry is no longer listed.
        For Each hps As ListViewItem In lvHPTests.Items
            ' Each item's text is used directly as the folder name under the queue path.
            If Not IO.Directory.Exists(IO.Path.Combine(mHPQueuePath, hps.Text)) Then
                IO.Directory.CreateDirectory(IO.Path.Combine(mHPQueuePath, hps.Text))
            End If
        Next
        For Each lps As ListViewItem In lvLPTests.Items
            If Not IO.Directory.Exists(IO.Path.Combine(mLPQueuePath, lps.Text)) Then
                IO.Directory.CreateDirectory(IO.Path.Combine(mLPQueuePath, lps.Text))
            End If
        Next
        ' These calls run after the creation loops, so the folders just created match listed items
        ' and are kept. For example, HP list [A, C] and disk folders [A, B] give: C is created,
        ' then B is deleted.
        removeUnlisted(lvHPTests, mHPQueuePath)
        removeUnlisted(lvLPTests, mLPQueuePath)
    End Sub

    ''' <summary>
    ''' Each folder in queuePath is deleted with all its contents unless some item's text equals the
    ''' folder name exactly, case included. An empty list view therefore deletes every folder in
    ''' that queue.
    ''' </summary>
    Private Shared Sub removeUnlisted(lv As ListView, queuePath As String)
        For Each folder In IO.Directory.GetDirectories(queuePath)
            If Not lv.Items.Cast(Of ListViewItem).Any(Function(itm) itm.Text.Equals(IO.Path.GetFileName(folder))) Then
                IO.Directory.Delete(folder, True)
            End If
        Next
    End Sub

    Private Sub Abbrechen_Click(sender As Object, e As EventArgs) Handles Abbrechen.Click
        ' Only Ok discards the edits. Cancel leaves the form open with its edits.
        If MsgBox("Wollen Sie alle Änderungen verwerfen und ohne zu Speichern fortfahren?", MsgBoxStyle.OkCancel, "Abbrechen") = MsgBoxResult.Ok Then
            clearAll()
            ' Close raises FormClosing, which then skips the save question and calls clearAll a
            ' second time. Clearing empty lists is harmless.
            mDiscarded = True
            Me.Close()
        End If


    End Sub

    Private Sub Schließen_Click(sender As Object, e As EventArgs) Handles Schließen.Click
        ' FormClosing asks whether to save, then clears the lists.
        Me.Close()
    End Sub

    Private Sub Queue_Bearbeiten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' AndAlso skips the question once Abbrechen has set mDiscarded. Saving must come before
        ' clearAll, because Speichern reads the list views, and empty views would make
        ' removeUnlisted delete every queue folder.
        If Not mDiscarded AndAlso MsgBox("Wollen Sie Ihre Änderungen Speichern?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Speichern_Click(sender, e)
        End If
        clearAll()
    End Sub

    ''' <summary>
    ''' This also empties the Shared lists, so a form opened later does not add its entries to the
    ''' ones left over.
    ''' </summary>
    Private Sub clearAll()
        lvAllTests.Items.Clear()
        lvHPTests.Items.Clear()
        lvLPTests.Items.Clear()
        mListOfAllTests.Clear()
        mListOfHPTests.Clear()
        mListOfLPTests.Clear()

    End Sub

End Class
