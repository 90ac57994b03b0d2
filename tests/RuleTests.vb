Imports System.Reflection

''' <summary>The rules the jobs rest on.</summary>
Public Class RuleTests
    Inherits Job

    <Fact>
    Public Sub KeyLockRefusesTheFirstStartKeyAndAnotherWrongKey()
        ' GenerateId makes an id of the kind stored as PID, and both keys below must fail against
        ' it.
        Dim id As String = KeyLock.GenerateId()
        ' This is the key a fresh start writes, so it must not count as a match.
        Assert.False(KeyLock.MatchCode(id, "ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ"))
        Assert.False(KeyLock.MatchCode(id, "RKNHE-BSZVR-KNHEB-SZVRK-NHEBS"))
    End Sub

    <Fact>
    Public Sub SettingsFileMissingAnElementIsReplacedByTheDefaults()
        ' The file has only the window place and PlaySound, so readxml reports failure.
        File.WriteAllText(Path.Combine(Folder, "Settings.xml"), "<Settings><Left>5</Left><Top>6</Top><Width>200</Width><Height>300</Height><PlaySound>No</PlaySound></Settings>")
        Assert.False(xmlSettings.readxml())
        Using owner As New Form
            ' Load replaces the incomplete file with defaults: PlaySound goes back to Yes and
            ' Height to 352 instead of 300.
            GlobalSettings.Load(owner)
        End Using
        Assert.True(xmlSettings.readxml())
        Assert.Equal("Yes", GlobalSettings.PlaySnd)
        Assert.Equal(352, GlobalSettings.Height)
    End Sub

    <Fact>
    Public Sub DataWrittenIsReadBackWithAndWithoutReminders()
        ' Parsing the printed time drops its milliseconds, so it equals the text read back.
        Dim remindAt As Date = Date.Parse(Now.AddHours(2).ToString())
        SaveTasks({Task("Dentist", remindAt), Task("Buy milk")}, {Task("Pay rent", doneAt:="12/14/2026 11:00:00 AM")})
        Dim todo As ListView = Saved("ToDo")
        Assert.Equal({"Yes", remindAt.ToShortDateString, remindAt.ToShortDateString & " " & remindAt.ToLongTimeString}, {todo.Items(0).SubItems(2).Text, todo.Items(0).SubItems(3).Text, todo.Items(0).SubItems(4).Text})
        ' Image 1 marks a task with a reminder and image 0 a task without one.
        Assert.Equal({1, 0}, {todo.Items(0).ImageIndex, todo.Items(1).ImageIndex})
        Assert.Equal({"No", "Null", "Null"}, {todo.Items(1).SubItems(2).Text, todo.Items(1).SubItems(3).Text, todo.Items(1).SubItems(4).Text})
        Assert.Equal("12/14/2026 11:00:00 AM", Saved("Done").Items(0).SubItems(6).Text)
    End Sub

    <Fact>
    Public Sub AlarmedTaskListIsCheckedAndTrimmed()
        Using main As New frmMain
            Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            Dim check As MethodInfo = GetType(frmMain).GetMethod("checkString", flags)
            ' checkString tells whether a number is in the comma list: 5 is, 3 is not.
            Assert.Equal({True, False}, {check.Invoke(main, New Object() {"-1,2,5", 5}), check.Invoke(main, New Object() {"-1,2,5", 3})})
            Dim field As FieldInfo = GetType(frmMain).GetField("alarmedTasks", flags)
            Dim remove As MethodInfo = GetType(frmMain).GetMethod("removeFromString", flags)
            field.SetValue(main, "-1,2,5,2")
            ' With False, every 2 is dropped and the other numbers stay as they are.
            remove.Invoke(main, New Object() {"", 2, False})
            Assert.Equal("-1,5", field.GetValue(main))
            ' When the answer removed row 2, the rows below it move up one, those above stay.
            field.SetValue(main, "-1,1,2,5")
            ' 2 is dropped, 1 stays and 5 becomes 4; the leading -1 is kept.
            remove.Invoke(main, New Object() {"", 2, True})
            Assert.Equal("-1,1,4", field.GetValue(main))
        End Using
    End Sub

End Class
