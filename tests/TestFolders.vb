' The program keeps its data beside the exe, so the tests work in the test assembly's folder and
' share it: they run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestFolders
    ReadOnly Property BaseDir As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>
    ''' Empties the Tests and Queue folders and makes one test folder for each name.
    ''' </summary>
    Sub Reset(ParamArray testNames As String())
        For Each folder In {"Tests", "Queue"}
            If Directory.Exists(Path.Combine(BaseDir, folder)) Then Directory.Delete(Path.Combine(BaseDir, folder), True)
        Next
        Directory.CreateDirectory(Path.Combine(BaseDir, "Tests"))
        For Each name In testNames
            Directory.CreateDirectory(Path.Combine(BaseDir, "Tests", name))
        Next
    End Sub

    Sub WriteInfos(testName As String, creationDate As String, email As String)
        File.WriteAllLines(Path.Combine(BaseDir, "Tests", testName, "Infos.txt"), {testName, creationDate, email})
    End Sub

    ''' <summary>
    ''' Runs the action on the given dialog once the program has opened it with ShowDialog.
    ''' </summary>
    Sub WhenOpened(Of T As Form)(action As Action(Of T))
        Dim poll As New Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  Dim dialog = Application.OpenForms.OfType(Of T).FirstOrDefault
                                  If dialog Is Nothing OrElse Not dialog.Visible Then Return
                                  poll.Dispose()
                                  action(dialog)
                              End Sub
        poll.Start()
    End Sub

    ''' <summary>
    ''' Runs the action and answers each MsgBox that it opens with the button that shows one of the
    ''' answers; returns how many boxes were answered.
    ''' </summary>
    Function AnswerMessageBoxes(action As Action, ParamArray answers As String()) As Integer
        Dim answered As Integer
        Using poll As New Timer With {.Interval = 50}
            AddHandler poll.Tick, Sub()
                                      For Each box In Application.OpenForms.Cast(Of Form).ToList
                                          Dim button = box.Controls.OfType(Of Button).FirstOrDefault(Function(b) answers.Contains(b.Text))
                                          If button Is Nothing Then Continue For
                                          answered += 1
                                          button.PerformClick()
                                      Next
                                  End Sub
            poll.Start()
            action()
        End Using
        Return answered
    End Function
End Module
