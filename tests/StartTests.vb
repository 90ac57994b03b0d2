''' <summary>
''' Covers starting and leaving the program: first-run registry values and default settings, the
''' launch count, a second copy, the trial limit and registration refusals, hiding to the tray, and
''' what exit keeps. Registry values go through RegSetup, which the tests also use to set up a
''' used-up trial before Start.
''' </summary>
Public Class StartTests
    Inherits Job

    <Fact>
    Public Sub StartOnAFreshMachineThenCountsUnregisteredLaunches()
        SaveTasks({Task("Buy milk")}, {Task("Pay rent", doneAt:=CStr(Now))})

        Dim main As frmMain = Start()
        Assert.True(main.Visible)
        Assert.True(main.SysTray.Visible)
        Assert.Equal({"Buy milk"}, Titles(main.lstv_ToDo))
        Assert.Equal({"Pay rent"}, Titles(main.lstv_Done))
        ' The window opens in the working area's lower-right corner: its right and bottom edges
        ' match the area's size.
        Assert.Equal(Screen.GetWorkingArea(main).Size, New Size(main.Right, main.Bottom))
        ' The PID is five groups of five digits joined by hyphens.
        Assert.Matches("^\d{5}(-\d{5}){4}$", RegSetup.ReadValue("PID"))
        Assert.Equal("ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ", RegSetup.ReadValue("Key"))
        ' The first launch counts 1, and the start below raises it to 2.
        Assert.Equal("1", RegSetup.ReadValue("Count"))
        Assert.True(xmlSettings.readxml())
        ' First start writes defaults: sound, pop-up and always-on-top on, start minimized and
        ' load-on-start off.
        Assert.Equal({"Yes", "", "Yes", "True", "No", "No", "Default"},
                     {GlobalSettings.PlaySnd, GlobalSettings.SoundFile, GlobalSettings.PopupWindow, GlobalSettings.AlwaysOnTop, GlobalSettings.MinOnStart, GlobalSettings.LoadOnstart, GlobalSettings.LogoPath})
        main.Close()

        Start().Close()
        Assert.Equal("2", RegSetup.ReadValue("Count"))
    End Sub

    <Fact>
    Public Sub SecondCopyQuitsAtOnce()
        Dim launcher As String = Path.Combine(Folder, "EToDo")
        ' Runs through the launcher in the test folder, with the exe as its argument, as a
        ' separate process.
        Dim first As Process = Process.Start(launcher, "EToDo.exe")
        Try
            ' Gives the first copy five seconds to be running before the second starts.
            Threading.Thread.Sleep(5000)
            Dim second As Process = Process.Start(launcher, "EToDo.exe")
            ' The second copy must end by itself within ten seconds while the first keeps running.
            Assert.True(second.WaitForExit(10000))
            Assert.False(first.HasExited)
        Finally
            ' Killed in every case, so no copy outlives the test.
            first.Kill()
        End Try
    End Sub

    ''' <summary>A machine whose trial has been used 30 times; this launch is the 31st.</summary>
    Private Sub TrialUsedUp()
        RegSetup.CreateKey("BRARENIA")
        RegSetup.WriteValue("PID", KeyLock.GenerateId())
        RegSetup.WriteValue("Key", "ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ")
        ' With 30 stored, the next launch is the 31st, past the trial.
        RegSetup.WriteValue("Count", "30")
    End Sub

    <Fact>
    Public Sub TrialExpiryCancelOrRegistrationCancelQuits()
        TrialUsedUp()
        Dim said As New List(Of String)
        ' Cancel on the expiry message ends the start without showing the main window.
        AnswerMsgBox("Cancel", said)
        Dim main As frmMain = Start()
        Assert.StartsWith("Trial Period has expired", said.Single())
        Assert.False(main.Visible)
        ' The expired launch is still counted.
        Assert.Equal("31", RegSetup.ReadValue("Count"))

        ' OK on the expiry message opens frmRegisteration, and its Cancel also ends the start.
        AnswerMsgBox("OK", said)
        Dim registration As frmRegisteration = Nothing
        Answer(Of frmRegisteration)(Sub(f)
                                        registration = f
                                        f.btn_Cancel.PerformClick()
                                    End Sub)
        main = Start()
        Assert.NotNull(registration)
        Assert.False(main.Visible)
        ' No Settings.xml exists, so this start ended before settings were written.
        Assert.False(File.Exists(Path.Combine(Folder, "Settings.xml")))
    End Sub

    Private Sub TypeKey(ByVal boxes() As TextBox, ByVal key As String)
        ' The key must split into at least five parts, or the loop below throws.
        Dim parts() As String = key.Split("-"c)
        For i As Integer = 0 To 4
            boxes(i).Text = parts(i)
        Next
    End Sub

    <Fact>
    Public Sub RegisterRefusesIncompleteAndWrongKeysAndStoresNothing()
        TrialUsedUp()
        Dim said As New List(Of String)
        AnswerMsgBox("OK", said)
        Answer(Of frmRegisteration)(Sub(f)
                                        Dim boxes() As TextBox = {f.Key1, f.Key2, f.Key3, f.Key4, f.Key5}
                                        ' The third part has only three letters, so OK refuses it
                                        ' as incomplete.
                                        TypeKey(boxes, "ABCDE-FGHIJ-KLM-NOPQR-STUVW")
                                        AnswerMsgBox("OK", said)
                                        f.btn_OK.PerformClick()
                                        ' Full length but not a key for this PID, so it is refused
                                        ' as invalid.
                                        TypeKey(boxes, "ABCDE-FGHIJ-KLMNO-PQRST-UVWXY")
                                        AnswerMsgBox("OK", said)
                                        f.btn_OK.PerformClick()
                                        ' After both refusals the form's action is still
                                        ' Unregistered.
                                        Assert.Equal("Unregistered", f.action)
                                        f.btn_Cancel.PerformClick()
                                    End Sub)
        Start()
        ' Skip(1) drops the expiry message that opened the form.
        Assert.Equal({"Please enter key properly.", "Invalid Key entered, Please re-enter the correct key."}, said.Skip(1))

        ' Lets the previous start finish before the count is lowered.
        Pump()
        ' Count 1 puts the next start back inside the trial, so the main window opens.
        RegSetup.WriteValue("Count", "1")
        Dim main As frmMain = Start()
        said.Clear()
        Answer(Of frmSettings)(Sub(f)
                                   Dim boxes() As TextBox = {f.Key1, f.Key2, f.Key3, f.Key4, f.Key5}
                                   f.TabControl1.SelectedTab = f.tb_Register
                                   ' The last part is short; the Settings tab words this refusal
                                   ' differently from frmRegisteration.
                                   TypeKey(boxes, "ABCDE-FGHIJ-KLMNO-PQRST-UVW")
                                   AnswerMsgBox("OK", said)
                                   f.cmdRegister.PerformClick()
                                   ' Full length but different from a valid key, so it is refused
                                   ' as invalid.
                                   TypeKey(boxes, "ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ-ZZZZY")
                                   AnswerMsgBox("OK", said)
                                   f.cmdRegister.PerformClick()
                                   f.btn_Cancel.PerformClick()
                               End Sub)
        Press(main.Controls_General, "Settings")
        Assert.Equal({"Invalid Key, Please Retype.", "Invalid Key entered, Please re-enter the correct key."}, said)
        ' Both refusals leave the stored key as it was.
        Assert.Equal("ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ", RegSetup.ReadValue("Key"))
    End Sub

    <Fact>
    Public Sub MinimizedStartHidesUntilTrayBringsItBack()
        ' Start and close to get Settings.xml, then save it with MinOnStart on.
        Start().Close()
        GlobalSettings.MinOnStart = "Yes"
        xmlSettings.writexml()

        Dim main As frmMain = Start()
        Assert.False(main.Visible)
        ' The tray item shows the hidden window again, at full opacity.
        main.MenuItem2.PerformClick()
        Pump()
        Assert.True(main.Visible)
        Assert.Equal(1.0, main.Opacity)
    End Sub

    <Fact>
    Public Sub MinimizeHidesAndTimersGoOn()
        Dim main As frmMain = Start()
        ' Hides the window; the Alarm timer must stay enabled, so reminders still come while it is
        ' hidden.
        main.MenuItem8.PerformClick()
        Pump()
        Assert.False(main.Visible)
        Assert.True(main.Alarm.Enabled)
        ' Double-clicking the tray icon brings the window back.
        Raise(main.SysTray, "OnDoubleClick", EventArgs.Empty)
        Pump()
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Public Sub ExitKeepsPlaceSettingsAndBothListsForTheNextStart()
        SaveTasks({Task("Buy milk")})
        Dim main As frmMain = Start()
        ' New bounds, checked against the next start.
        main.SetBounds(100, 120, 200, 300)
        Choose(main.lstv_ToDo, "Buy milk")
        Press(main.Controls_ToDo, "Done")
        ' Added only to the list on screen, not to Data.xml, so only exit can save it.
        main.lstv_ToDo.Items.Add(Task("Call mom"))
        ' Changed only in memory, so only exit can save it.
        GlobalSettings.PopupWindow = "No"
        ' The tray's exit item saves and disposes the form.
        main.MenuItem6.PerformClick()
        Pump()
        Assert.True(main.IsDisposed)

        main = Start()
        Assert.Equal(New Rectangle(100, 120, 200, 300), main.Bounds)
        Assert.Equal("No", GlobalSettings.PopupWindow)
        Assert.Equal({"Call mom"}, Titles(main.lstv_ToDo))
        Assert.Equal({"Buy milk"}, Titles(main.lstv_Done))
    End Sub

End Class
