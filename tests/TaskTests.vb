''' <summary>
''' Exercises the task lists through frmMain's toolbars, tray menu and dialogs: adding, editing,
''' finishing, deleting, restoring, details and HTML reports. Most tests write Data.xml with
''' SaveTasks and act through Press, Choose and Raise. They then compare the rows on screen with
''' Data.xml read back by Saved. Rows follow Task's layout, so column 5 is the creation time, 6 the
''' done time and 7 the priority.
''' </summary>
Public Class TaskTests
    Inherits Job

    ''' <summary>
    ''' Every column's text, starting with the title.
    ''' </summary>
    Private Function Cells(ByVal item As ListViewItem) As String()
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text).ToArray()
    End Function

    <Fact>
    Public Sub AddTaskWithReminderAndPriorityRefusingAnEmptyTitle()
        Dim main As frmMain = Start()
        Dim said As String = Nothing
        Dim remindAt As Date = Now.AddDays(1)
        Answer(Of frmAddTask)(Sub(f)
                                  ' Queued inside the first answer, so it answers the message that
                                  ' pressing OK with an empty title opens.
                                  Answer(Of frmMessagebox)(Sub(m)
                                                               said = m.lbl_Message.Text
                                                               m.btn_OK.PerformClick()
                                                           End Sub)
                                  ' The title is still empty here, so OK shows the message and the
                                  ' form stays open.
                                  f.btn_OK.PerformClick()
                                  Assert.True(f.Visible)
                                  f.txtbox_Title.Text = "Dentist"
                                  f.chkbox_Remind.Checked = True
                                  f.dtp_Date.Value = remindAt
                                  f.dtp_Time.Value = remindAt
                                  ' With Remind checked, the date and time pickers fill columns 3
                                  ' and 4.
                                  f.cmbPriority.SelectedItem = "High"
                                  f.btn_OK.PerformClick()
                              End Sub)
        Press(main.Controls_ToDo, "New")

        Assert.Equal("Title Can't be Empty.", said)
        Dim added As String() = Cells(main.lstv_ToDo.Items.Cast(Of ListViewItem).Single())
        ' Comments were left empty, so column 1 is blank.
        Assert.Equal({"Dentist", "", "Yes", remindAt.ToShortDateString, remindAt.ToShortDateString & " " & remindAt.ToLongTimeString}, added.Take(5))
        ' Skip(6) leaves the done time, Null for an open task, and the priority; the creation time
        ' varies and is not checked.
        Assert.Equal({"Null", "High"}, added.Skip(6))
        Assert.Equal(1, main.lstv_ToDo.Items(0).ImageIndex)
        ' Adding through the toolbar's New saves Data.xml at once.
        Assert.Equal(added, Cells(Saved("ToDo").Items(0)))
    End Sub

    <Fact>
    Public Sub AddTaskFromTheTrayIsSavedOnClose()
        Dim main As frmMain = Start()
        Answer(Of frmAddTask)(Sub(f)
                                  f.txtbox_Title.Text = "Water plants"
                                  f.btn_OK.PerformClick()
                              End Sub)
        ' The tray's new-task item adds the row but, unlike New, saves nothing until close.
        main.MenuItem1.PerformClick()
        Assert.Equal({"Water plants"}, Titles(main.lstv_ToDo))
        Assert.Equal({"No", "Null", "Null"}, Cells(main.lstv_ToDo.Items(0)).Skip(2).Take(3))
        Assert.Empty(Titles(Saved("ToDo")))
        main.Close()
        Assert.Equal({"Water plants"}, Titles(Saved("ToDo")))
    End Sub

    <Fact>
    Public Sub AddTaskThatCannotBeSavedSaysSo()
        Dim main As frmMain = Start()
        Dim said As New List(Of String)
        ' A folder named Data.xml makes writing the file fail.
        Directory.CreateDirectory(Path.Combine(Folder, "Data.xml"))
        Try
            Answer(Of frmAddTask)(Sub(f)
                                      f.txtbox_Title.Text = "Dentist"
                                      f.btn_OK.PerformClick()
                                  End Sub)
            ' Queued after the add form's answer, because the error box opens only when OK tries
            ' to save.
            AnswerMsgBox("OK", said)
            Press(main.Controls_ToDo, "New")
            PumpUntil(Function() said.Count > 0)
        Finally
            ' Removed in Finally so that later tests can write Data.xml.
            Directory.Delete(Path.Combine(Folder, "Data.xml"))
        End Try
        ' Only the fixed opening of the message is checked.
        Assert.StartsWith("Unable to save the task list. ", said.Single())
    End Sub

    <Fact>
    Public Sub EditOpensFilledAndWritesBack()
        SaveTasks({Task("Dentist", Now.AddDays(1))})
        Dim main As frmMain = Start()
        Choose(main.lstv_ToDo, "Dentist")
        Dim shown As String() = Nothing
        Answer(Of frmEditTask)(Sub(f)
                                   ' The comments field shows Task's about text, so the form was
                                   ' filled from the row.
                                   shown = {f.txtbox_Title.Text, f.txtbox_Comments.Text, CStr(f.chkbox_Remind.Checked), CStr(f.cmbPriority.SelectedItem)}
                                   f.txtbox_Title.Text = "Dentist at nine"
                                   f.chkbox_Remind.Checked = False
                                   f.cmbPriority.SelectedItem = "Medium"
                                   f.btn_OK.PerformClick()
                               End Sub)
        Press(main.Controls_ToDo, "Edit")

        Assert.Equal({"Dentist", "about Dentist", "True", "Low"}, shown)
        Dim edited As String() = Cells(main.lstv_ToDo.Items(0))
        ' Clearing Remind sets columns 2 to 4 back to No, Null, Null and keeps the comments.
        Assert.Equal({"Dentist at nine", "about Dentist", "No", "Null", "Null"}, edited.Take(5))
        Assert.Equal("Medium", edited(7))
        Assert.Equal(edited, Cells(Saved("ToDo").Items(0)))
    End Sub

    <Fact>
    Public Sub DoneButtonOrDoubleClickMovesTheTaskToDone()
        SaveTasks({Task("Buy milk"), Task("Pay rent")})
        Dim main As frmMain = Start()
        Choose(main.lstv_ToDo, "Buy milk")
        Press(main.Controls_ToDo, "Done")
        ' Done saves the Done list to Data.xml at once.
        Assert.Equal({"Buy milk"}, Titles(Saved("Done")))
        Choose(main.lstv_ToDo, "Pay rent")
        ' Double-clicking a task without a reminder moves it to Done too.
        Raise(main.lstv_ToDo, "OnDoubleClick", EventArgs.Empty)

        Assert.Empty(main.lstv_ToDo.Items)
        Assert.Equal({"Buy milk", "Pay rent"}, Titles(main.lstv_Done))
        ' The done time is stamped when the task moves, so it falls within the last minute.
        Assert.InRange(CDate(main.lstv_Done.Items(1).SubItems(6).Text), Now.AddMinutes(-1), Now)
    End Sub

    <Fact>
    Public Sub DeleteOnEitherToolbar()
        SaveTasks({Task("Buy milk"), Task("Pay rent")}, {Task("Call mom", doneAt:=CStr(Now))})
        Dim main As frmMain = Start()
        Choose(main.lstv_ToDo, "Buy milk")
        Press(main.Controls_ToDo, "Delete")
        ' Switches to the Done list, whose toolbar deletes there.
        Press(main.tbMenu, "Done")
        Choose(main.lstv_Done, "Call mom")
        Press(main.Controls_Done, "Delete")

        Assert.Equal({"Pay rent"}, Titles(main.lstv_ToDo))
        Assert.Empty(main.lstv_Done.Items)
        Assert.Equal({"Pay rent"}, Titles(Saved("ToDo")))
        ' Both deletes reach Data.xml.
        Assert.Empty(Saved("Done").Items)
    End Sub

    <Fact>
    Public Sub ToggleButtonsShowOneListAndItsToolbar()
        Dim main As frmMain = Start()
        Press(main.tbMenu, "Done")
        Assert.Equal({True, True, False, False}, {main.lstv_Done.Visible, main.Controls_Done.Visible, main.lstv_ToDo.Visible, main.Controls_ToDo.Visible})
        ' The two toggle buttons work as a pair, with one pushed at a time.
        Assert.Equal({True, False}, {main.tbb_mDone.Pushed, main.tbb_mToDo.Pushed})
        Press(main.tbMenu, "ToDo")
        Assert.Equal({False, False, True, True}, {main.lstv_Done.Visible, main.Controls_Done.Visible, main.lstv_ToDo.Visible, main.Controls_ToDo.Visible})
        Assert.Equal({False, True}, {main.tbb_mDone.Pushed, main.tbb_mToDo.Pushed})
    End Sub

    <Fact>
    Public Sub RestoreReturnsTheTaskToToDo()
        SaveTasks({}, {Task("Call mom", doneAt:=CStr(Now))})
        Dim main As frmMain = Start()
        Press(main.tbMenu, "Done")
        Choose(main.lstv_Done, "Call mom")
        Press(main.Controls_Done, "Restore")

        Assert.Empty(main.lstv_Done.Items)
        ' Restore sets the done time back to Null.
        Assert.Equal("Null", main.lstv_ToDo.Items(0).SubItems(6).Text)
        Assert.Equal({"Call mom"}, Titles(Saved("ToDo")))
    End Sub

    <Fact>
    Public Sub DetailShowsTimesTitleAndComments()
        ' Kept as text so it can be compared with what frmDetail shows.
        Dim doneAt As String = CStr(Now)
        Dim finished As ListViewItem = Task("Call mom", doneAt:=doneAt)
        SaveTasks({}, {finished})
        Dim main As frmMain = Start()
        Press(main.tbMenu, "Done")
        Choose(main.lstv_Done, "Call mom")
        Dim shown As New List(Of String())
        ' Detail opens from the toolbar button and by double-clicking a done row.
        For Each open As Action In {Sub() Press(main.Controls_Done, "Detail"), Sub() Raise(main.lstv_Done, "OnDoubleClick", EventArgs.Empty)}
            Answer(Of frmDetail)(Sub(f)
                                     shown.Add({f.txtbox_Create_Time.Text, f.txtbox_Done_Time.Text, f.txtbox_Title.Text, f.txtbox_Comments.Text})
                                     f.btn_OK.PerformClick()
                                 End Sub)
            open()
        Next

        ' Column 5 holds the creation time Task stamped one day back.
        Dim expected As String() = {finished.SubItems(5).Text, doneAt, "Call mom", "about Call mom"}
        Assert.Equal({expected, expected}, shown)
    End Sub

    <Fact>
    Public Sub ReportWritesHtmlOrHtmButNothingForOtherNames()
        SaveTasks({Task("Buy milk")}, {Task("Call mom", doneAt:="12/14/2026 11:00:00 AM")})
        Dim main As frmMain = Start()
        Dim todoReport As String = Path.Combine(Folder, "todo.html")
        Dim doneReport As String = Path.Combine(Folder, "done.htm")
        Dim other As String = Path.Combine(Folder, "report.txt")
        For Each name As String In {todoReport, doneReport, other}
            File.Delete(name)
        Next

        ' Both lists use the same dialog title, so each AnswerFile is queued just before the
        ' button that opens its dialog.
        AnswerFile("Choose Location to Save this Report", todoReport)
        Press(main.Controls_ToDo, "View Report")
        AnswerFile("Choose Location to Save this Report", doneReport)
        Press(main.Controls_Done, "View Report")
        AnswerFile("Choose Location to Save this Report", other)
        Press(main.Controls_Done, "View Report")
        ' Gives the last dialog time to close before the files are checked.
        Pump(500)

        Dim html As String = File.ReadAllText(todoReport)
        Assert.Contains("Report Of Things To Do", html)
        ' Rows for open tasks start with Not Done, then title and comments.
        Assert.Contains("<td>Not Done</td><td>Buy milk</td><td>about Buy milk</td>", html)
        Assert.Contains("<td>12/14/2026 11:00:00 AM</td><td>Call mom</td>", File.ReadAllText(doneReport))
        ' A name ending in .txt produces no file.
        Assert.False(File.Exists(other))
    End Sub

End Class
