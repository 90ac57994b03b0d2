''' <summary>
''' Checks what frmMain does when a saved task's reminder is already past at start: whether
''' frmRemind opens or the row's icon flashes, which sound plays, and how each answer changes the
''' lists and Data.xml. Each test writes Data.xml with SaveTasks before Start, so the task is due
''' when the list loads. Each test also queues its dialog answers with Answer before the action that
''' opens the dialog. Played sounds are told apart by the sample rate in the played-*.raw file
''' names.
''' </summary>
Public Class ReminderTests
    Inherits Job

    ''' <summary>A task whose reminder came two hours ago, to the second as the list keeps it.</summary>
    Private ReadOnly due As Date = Date.Parse(Now.AddHours(-2).ToString())

    ''' <summary>
    ''' Each InlineData value indexes the buttons array below: 0 done, 1 keep, 2 delete, 3 remind
    ''' later.
    ''' </summary>
    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    Public Sub PopupAnswersChangeTheTaskAndSaveIt(ByVal choice As Integer)
        ' These are selectors, not buttons, because the frmRemind instance exists only once the
        ' answer runs.
        Dim buttons() As Func(Of frmRemind, Button) = {Function(f) f.cmdDoneIt, Function(f) f.cmdKeepIt, Function(f) f.cmdDeleteIt, Function(f) f.cmdRemindLater}
        ' Saved before Start, so the list loads with a task two hours overdue.
        SaveTasks({Task("Dentist", due)})
        Dim shownTitle As String = Nothing
        ' The one-hour delay is typed for every choice but counts only for remind later (choice
        ' 3).
        Answer(Of frmRemind)(Sub(f)
                                 shownTitle = f.txtbox_Title.Text
                                 f.cmbAddTime.Text = "1 Hour"
                                 buttons(choice)(f).PerformClick()
                             End Sub)
        Dim main As frmMain = Start()
        ' Waits, up to PumpUntil's ten seconds, for both the popup and the sound.
        PumpUntil(Function() shownTitle IsNot Nothing AndAlso Played().Any())
        Assert.Equal("Dentist", shownTitle)
        ' On a fresh machine SoundFile is empty, and the sound heard runs at 22050 samples a
        ' second.
        Assert.Equal({"played-22050.raw"}, Played())
        ' Saved reads Data.xml back, so the cases below check what each answer wrote to disk.
        Dim kept As ListView = Saved("ToDo")
        Select Case choice
            Case 0
                Assert.Empty(kept.Items)
                Assert.Equal({"Dentist"}, Titles(Saved("Done")))
                Assert.Equal("No", main.lstv_Done.Items(0).SubItems(2).Text)
            Case 1
                ' Keep clears the reminder: column 2 becomes No, and the row gets image 0, the
                ' image a task without a reminder loads with.
                Assert.Equal({"No", "0"}, {kept.Items(0).SubItems(2).Text, CStr(main.lstv_ToDo.Items(0).ImageIndex)})
            Case 2
                ' Delete removes the task from the window and from the file.
                Assert.Empty(main.lstv_ToDo.Items)
                Assert.Empty(kept.Items)
            Case 3
                ' The late reminder comes due again an hour from now, not at once.
                Dim remindAt As Date = CDate(kept.Items(0).SubItems(4).Text)
                ' The hour is counted from the answer, which came before this line, so the time
                ' falls between 59 minutes and one hour ahead.
                Assert.InRange(remindAt, Now.AddMinutes(59), Now.AddHours(1))
                ' Column 3 keeps only the date part of the new time, and column 4 keeps date and
                ' time.
                Assert.Equal({"Yes", remindAt.ToShortDateString}, {kept.Items(0).SubItems(2).Text, kept.Items(0).SubItems(3).Text})
                ' Image 1 is the steady image of a task with a reminder, so the row no longer
                ' flashes.
                Assert.Equal(1, main.lstv_ToDo.Items(0).ImageIndex)
        End Select
    End Sub

    ''' <summary>
    ''' With pop-ups off, a due task flashes instead of opening frmRemind and plays the chosen
    ''' SoundFile; the popup comes only when its row is double-clicked.
    ''' </summary>
    <Fact>
    Public Sub WithoutPopupTheChosenSoundPlaysAndTheIconFlashesUntilTheTaskIsDoubleClicked()
        ' The chosen sound is ding.wav's tone at half its rate, 11025 samples a second.
        Dim chosen() As Byte = File.ReadAllBytes(Path.Combine(Folder, "ding.wav"))
        ' In a canonical WAV header, bytes 24 to 27 hold the sample rate and bytes 28 to 31 the
        ' byte rate, so 11025 and 22050 mean two bytes per frame. The played file name then tells
        ' this copy from the default sound.
        BitConverter.GetBytes(11025).CopyTo(chosen, 24)
        BitConverter.GetBytes(22050).CopyTo(chosen, 28)
        File.WriteAllBytes(Path.Combine(Folder, "chosen.wav"), chosen)
        ' A first start writes Settings.xml and fills GlobalSettings, so the two values changed
        ' below are written over real defaults.
        Start().Close()
        GlobalSettings.SoundFile = Path.Combine(Folder, "chosen.wav")
        GlobalSettings.PopupWindow = "No"
        xmlSettings.writexml()
        SaveTasks({Task("Dentist", due)})
        Dim main As frmMain = Start()
        ' Sampled ten times a second for two seconds; the set keeps each image index seen.
        Dim seen As New HashSet(Of Integer)
        For i As Integer = 1 To 20
            Pump(100)
            seen.Add(main.lstv_ToDo.Items(0).ImageIndex)
        Next
        ' Only images 1 and 2 appear, so the icon alternates between them while the reminder
        ' stands.
        Assert.Equal({1, 2}, seen.OrderBy(Function(n) n))
        PumpUntil(Function() Played().Any())
        Assert.Equal({"played-11025.raw"}, Played())

        ' Double-clicking the selected flashing row opens frmRemind, whose answer is queued first.
        Choose(main.lstv_ToDo, "Dentist")
        Answer(Of frmRemind)(Sub(f)
                                 f.cmbAddTime.Text = "2 Days"
                                 f.cmdRemindLater.PerformClick()
                             End Sub)
        Raise(main.lstv_ToDo, "OnDoubleClick", EventArgs.Empty)
        ' Long enough for the answer's timer to run and for the result to be saved.
        Pump(1200)
        Dim snoozed As ListViewItem = Saved("ToDo").Items(0)
        ' The late reminder comes two days from the answer, so it falls inside the minute before
        ' two days from now.
        Assert.InRange(CDate(snoozed.SubItems(4).Text), Now.AddDays(2).AddMinutes(-1), Now.AddDays(2))
        Assert.Equal(CDate(snoozed.SubItems(4).Text).ToShortDateString, snoozed.SubItems(3).Text)
        ' Back to image 1: the row has stopped flashing.
        Assert.Equal(1, main.lstv_ToDo.Items(0).ImageIndex)
    End Sub

    ''' <summary>
    ''' With pop-ups off, a row that leaves the list above a flashing task, by a reminder's answer,
    ''' the toolbar's Done or Delete or a plain double-click, leaves that task answering by
    ''' double-click without a second sound, and a task without a reminder still moves to Done.
    ''' </summary>
    <Theory>
    <InlineData("Have done it")>
    <InlineData("Delete it")>
    <InlineData("Done")>
    <InlineData("Delete")>
    <InlineData("double-click")>
    Public Sub RemovingARowLeavesTheAlarmedTasksInTheirRows(ByVal how As String)
        ' Start and close to get Settings.xml, then save it with pop-ups off.
        Start().Close()
        GlobalSettings.PopupWindow = "No"
        xmlSettings.writexml()
        ' Only the two cases ending in " it" answer a frmRemind, so only then does the first row
        ' carry a due reminder too.
        Dim answered As Boolean = how.EndsWith(" it")
        ' The row acted on is first, above the flashing task, so removing it moves that task up
        ' one row; the last task has no reminder.
        SaveTasks({Task("Call Bob", If(answered, due, Nothing)), Task("Pay rent", due), Task("Old note")})
        Dim main As frmMain = Start()
        ' Gives the alarm timer time to find the due rows before the sound is awaited.
        Pump(1200)
        PumpUntil(Function() Played().Any())
        ' Deleting the played file lets the Assert.Empty below show that no second sound came.
        File.Delete(Path.Combine(Home, Played()(0)))
        Choose(main.lstv_ToDo, "Call Bob")
        ' Here the first row is flashing too, so its double-click opens frmRemind, answered with
        ' done or delete.
        If answered Then Answer(Of frmRemind)(Sub(f) Call If(how = "Have done it", f.cmdDoneIt, f.cmdDeleteIt).PerformClick())
        ' The toolbar's Done and Delete act on the selected row; the other cases double-click it,
        ' and a row without a reminder then moves straight to Done.
        If how = "Done" Or how = "Delete" Then Press(main.Controls_ToDo, how) Else Raise(main.lstv_ToDo, "OnDoubleClick", EventArgs.Empty)
        Pump(1200)
        ' Removing a row must not set off the sound again for the tasks left.
        Assert.Empty(Played())

        ' The flashing task must still open its own popup from its new row.
        Dim shownTitle As String = Nothing
        Answer(Of frmRemind)(Sub(f)
                                 shownTitle = f.txtbox_Title.Text
                                 f.cmdKeepIt.PerformClick()
                             End Sub)
        ' The task without a reminder goes to Done on double-click without a popup, leaving the
        ' flashing task alone in the list.
        Choose(main.lstv_ToDo, "Old note")
        Raise(main.lstv_ToDo, "OnDoubleClick", EventArgs.Empty)
        Choose(main.lstv_ToDo, "Pay rent")
        Raise(main.lstv_ToDo, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("Pay rent", shownTitle)
        Assert.Equal({"Pay rent"}, Titles(main.lstv_ToDo))
        ' The done answer, Done and plain double-click move the first task to Done ahead of the
        ' note, and both delete cases leave only the note there.
        Assert.Equal(If(how.StartsWith("Delete"), {"Old note"}, {"Call Bob", "Old note"}), Titles(main.lstv_Done))
    End Sub

End Class
