Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Drives EToDo as its user does: a clean folder and registry, a shown frmMain, toolbar and menu
''' clicks raised through the controls' own events, and modal dialogs answered by a timer on the
''' test's thread.
''' </summary>
Module Harness

    Public ReadOnly Folder As String = Application.StartupPath

    Public ReadOnly Home As String = Environment.GetEnvironmentVariable("HOME")

    Sub New()
        Environment.CurrentDirectory = Folder
    End Sub

    ''' <summary>A fresh machine: no data, no settings, no registry key, no sound played.</summary>
    Sub Reset()
        File.Delete(Path.Combine(Folder, "Data.xml"))
        File.Delete(Path.Combine(Folder, "Settings.xml"))
        Registry.LocalMachine.DeleteSubKeyTree("Software\BRARENIA", False)
        For Each sound As String In Played()
            File.Delete(Path.Combine(Home, sound))
        Next
    End Sub

    ''' <summary>
    ''' The sounds played since Reset: in the tests' home (tests/run), ALSA plays each into a file
    ''' named after its sample rate instead of a sound card.
    ''' </summary>
    Function Played() As String()
        Return Directory.GetFiles(Home, "played-*.raw").Select(Function(f) Path.GetFileName(f)).ToArray()
    End Function

    ''' <summary>Writes Data.xml through the program's own writer.</summary>
    Sub SaveTasks(ByVal todo() As ListViewItem, Optional ByVal done() As ListViewItem = Nothing)
        Dim todoList As New ListView, doneList As New ListView
        todoList.Items.AddRange(todo)
        If done IsNot Nothing Then doneList.Items.AddRange(done)
        xmlData.writexml(todoList, doneList)
    End Sub

    ''' <summary>A task in the list layout: title, comments, Yes/No, date, date and time, created, done, priority.</summary>
    Function Task(ByVal title As String, Optional ByVal remindAt As Date = Nothing, Optional ByVal doneAt As String = "Null") As ListViewItem
        Dim item As New ListViewItem(title)
        item.SubItems.Add("about " & title)
        If remindAt = Nothing Then
            item.SubItems.AddRange(New String() {"No", "Null", "Null"})
        Else
            item.SubItems.AddRange(New String() {"Yes", remindAt.ToShortDateString, remindAt.ToShortDateString & " " & remindAt.ToLongTimeString})
        End If
        item.SubItems.AddRange(New String() {CStr(Now.AddDays(-1)), doneAt, "Low"})
        Return item
    End Function

    ''' <summary>The tasks of Data.xml with that status, read back through the program's reader.</summary>
    Function Saved(ByVal status As String) As ListView
        Dim todo As New ListView, done As New ListView
        xmlData.populateList(todo, done)
        Return If(status = "Done", done, todo)
    End Function

    Function Start() As frmMain
        Dim main As New frmMain
        main.Show()
        Pump()
        Return main
    End Function

    Sub Pump(Optional ByVal milliseconds As Integer = 300)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Sub PumpUntil(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(10)
        Do Until done() OrElse Now > until
            Pump(50)
        Loop
        Pump(100)
    End Sub

    Function Titles(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    Sub Choose(ByVal list As ListView, ByVal title As String)
        Dim item As ListViewItem = list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = title)
        item.Selected = True
        item.Focused = True
    End Sub

    ''' <summary>Raises a protected On... method, as the control does when it is used.</summary>
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        Dim info As MethodInfo = target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {e.GetType()}, Nothing)
        info.Invoke(target, New Object() {e})
    End Sub

    Sub Press(ByVal bar As ToolBar, ByVal tip As String)
        Raise(bar, "OnButtonClick", New ToolBarButtonClickEventArgs(bar.Buttons.Cast(Of ToolBarButton).First(Function(b) b.ToolTipText = tip)))
    End Sub

    ''' <summary>The first assertion that failed inside an answer; the test's end reports it.</summary>
    Public Failure As Exception

    ''' <summary>Once a visible form that pick accepts is open, answer runs on it, one time.</summary>
    Sub Answer(ByVal pick As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim tick As New Timer
        tick.Interval = 50
        AddHandler tick.Tick, Sub()
                                  Dim found As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso pick(f))
                                  If found Is Nothing Then Exit Sub
                                  tick.Dispose()
                                  Try
                                      answer(found)
                                  Catch failed As Exception
                                      Failure = If(Failure, failed)
                                      found.Close()
                                  End Try
                              End Sub
        tick.Start()
    End Sub

    Sub Answer(Of T As Form)(ByVal answer As Action(Of T))
        Harness.Answer(Function(f) TypeOf f Is T, Sub(f) answer(DirectCast(f, T)))
    End Sub

    ''' <summary>Answers the next MsgBox with the button of that text and keeps its message.</summary>
    Sub AnswerMsgBox(ByVal button As String, ByVal said As List(Of String))
        Harness.Answer(Function(f) f.GetType().Name = "MessageBoxForm",
                       Sub(f)
                           said.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                           Buttons(f).First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
                       End Sub)
    End Sub

    ''' <summary>Answers the next file dialog of that title by typing a full name and pressing its Save or Open.</summary>
    Sub AnswerFile(ByVal title As String, ByVal fileName As String)
        Harness.Answer(Function(f) f.Text = title,
                       Sub(f)
                           All(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                           Buttons(f).First(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open").PerformClick()
                       End Sub)
    End Sub

    Function All(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) New Control() {c}.Concat(All(c)))
    End Function

    Function Buttons(ByVal parent As Control) As IEnumerable(Of Button)
        Return All(parent).OfType(Of Button)()
    End Function

End Module

''' <summary>
''' Each job's test starts on a fresh machine and leaves no window open behind it, so no tray
''' icon outlives the run.
''' </summary>
Public MustInherit Class Job
    Implements IDisposable

    Protected Sub New()
        Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf open Is frmMain Then DirectCast(open, frmMain).Alarm.Dispose()
            open.Close()
        Next
        Pump(100)
        Dim failed As Exception = Failure
        Failure = Nothing
        If failed IsNot Nothing Then Throw failed
    End Sub

End Class
