''' <summary>
''' Lists each subfolder of the program's Tests folder in a grid, newest first, and lets the user
''' pick one. Load builds a table from each folder's Infos.txt, and confirm copies the selected
''' row's name into TestName before closing with OK.
''' </summary>
Public Class FBrowseTests

    Public Property TestName As String
    Private Sub FBrowseTests_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Only the grid's predefined columns are shown, so the table's columns are not added
            ' as new ones.
            DGV_Tests.AutoGenerateColumns = False
            Dim tests As DataTable = New DataTable
            tests.Columns.Add("TestName", GetType(String))
            tests.Columns.Add("CrDate", GetType(Date))
            tests.Columns.Add("Email", GetType(String))
            Dim newRow As DataRow
            For Each tst In IO.Directory.GetDirectories(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tests"))
                newRow = tests.NewRow
                Try
                    Dim infos = FMain.TestInfo.GetTestsInfo(tst & "\Infos.txt")
                    newRow("TestName") = infos.Name
                    newRow("CrDate") = infos.CreationDate
                    newRow("Email") = infos.Email
                Catch ex As Exception
                    ' When Infos.txt can't be read, the row shows only the folder name, and its
                    ' date and email stay empty.
                    newRow("TestName") = IO.Path.GetFileName(tst)
                End Try
                tests.Rows.Add(newRow)
            Next
            If tests IsNot Nothing Then
                DGV_Tests.DataSource = tests
                ' Descending order puts the most recently created tests at the top.
                DGV_Tests.Sort(colCrDate, System.ComponentModel.ListSortDirection.Descending)
            End If
        Catch ex As Exception
            ' A missing Tests folder ends up here, and the grid stays empty.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btn_confirm_Click(sender As Object, e As EventArgs) Handles btn_confirm.Click
        ' Returns the shown name, which is the folder name for unreadable tests. Without a
        ' selected row the dialog stays open.
        If DGV_Tests.SelectedRows.Count = 0 Then Return
        TestName = CStr(DGV_Tests.SelectedRows.Item(0).Cells(colName.Name).Value)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
