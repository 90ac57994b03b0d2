Public Class ReminderTests
    Inherits Job

    ''' <summary>A task whose reminder came a minute ago, to the second as the list keeps it.</summary>
    Private ReadOnly due As Date = Date.Parse(Now.AddMinutes(-1).ToString())

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    Public Sub PopupAnswersChangeTheTaskAndSaveIt(ByVal choice As Integer)
        Dim buttons() As Func(Of frmRemind, Button) = {Function(f) f.cmdDoneIt, Function(f) f.cmdKeepIt, Function(f) f.cmdDeleteIt, Function(f) f.cmdRemindLater}
        SaveTasks({Task("Dentist", due)})
        Dim shownTitle As String = Nothing
        Answer(Of frmRemind)(Sub(f)
                                 shownTitle = f.txtbox_Title.Text
                                 f.cmbAddTime.Text = "5 Minutes"
                                 buttons(choice)(f).PerformClick()
                             End Sub)
        Dim main As frmMain = Start()
        PumpUntil(Function() shownTitle IsNot Nothing AndAlso Played().Any())
        Assert.Equal("Dentist", shownTitle)
        Assert.Equal({"played-22050.raw"}, Played())
        Dim kept As ListView = Saved("ToDo")
        Select Case choice
            Case 0
                Assert.Empty(kept.Items)
                Assert.Equal({"Dentist"}, Titles(Saved("Done")))
                Assert.Equal("No", main.lstv_Done.Items(0).SubItems(2).Text)
            Case 1
                Assert.Equal({"No", "0"}, {kept.Items(0).SubItems(2).Text, CStr(main.lstv_ToDo.Items(0).ImageIndex)})
            Case 2
                Assert.Empty(main.lstv_ToDo.Items)
                Assert.Empty(kept.Items)
            Case 3
                Assert.Equal({"Yes", CStr(due.AddMinutes(5))}, {kept.Items(0).SubItems(2).Text, kept.Items(0).SubItems(4).Text})
                Assert.Equal(1, main.lstv_ToDo.Items(0).ImageIndex)
        End Select
    End Sub

    <Fact>
    Public Sub WithoutPopupTheChosenSoundPlaysAndTheIconFlashesUntilTheTaskIsDoubleClicked()
        ' The chosen sound is ding.wav's tone at half its rate, 11025 samples a second.
        Dim chosen() As Byte = File.ReadAllBytes(Path.Combine(Folder, "ding.wav"))
        BitConverter.GetBytes(11025).CopyTo(chosen, 24)
        BitConverter.GetBytes(22050).CopyTo(chosen, 28)
        File.WriteAllBytes(Path.Combine(Folder, "chosen.wav"), chosen)
        Start().Close()
        GlobalSettings.SoundFile = Path.Combine(Folder, "chosen.wav")
        GlobalSettings.PopupWindow = "No"
        xmlSettings.writexml()
        SaveTasks({Task("Dentist", due)})
        Dim main As frmMain = Start()
        Dim seen As New HashSet(Of Integer)
        For i As Integer = 1 To 20
            Pump(100)
            seen.Add(main.lstv_ToDo.Items(0).ImageIndex)
        Next
        Assert.Equal({1, 2}, seen.OrderBy(Function(n) n))
        PumpUntil(Function() Played().Any())
        Assert.Equal({"played-11025.raw"}, Played())

        Choose(main.lstv_ToDo, "Dentist")
        Answer(Of frmRemind)(Sub(f)
                                 f.cmbAddTime.Text = "2 Days"
                                 f.cmdRemindLater.PerformClick()
                             End Sub)
        Raise(main.lstv_ToDo, "OnDoubleClick", EventArgs.Empty)
        Pump(1200)
        Dim snoozed As ListViewItem = Saved("ToDo").Items(0)
        Assert.Equal({due.AddDays(2).ToShortDateString, CStr(due.AddDays(2))}, {snoozed.SubItems(3).Text, snoozed.SubItems(4).Text})
        Assert.Equal(1, main.lstv_ToDo.Items(0).ImageIndex)
    End Sub

End Class
