' Main window of a to-do reminder program that keeps pending tasks in lstv_ToDo and finished ones
' in lstv_Done. Each row holds its data in subitems by position: 0 title, 1 comments, 2 reminder
' flag "Yes" or "No", 3 reminder date, 4 reminder date and time or "Null", 5 creation time, 6 done
' time or "Null", 7 priority. Load allows one running copy, runs a start-count check against
' registry values, restores the window from GlobalSettings and fills both lists through xmlData.
' The Alarm timer scans lstv_ToDo for due reminders and records fired rows in alarmedTasks. The
' reminder dialog then opens either at once or on a double-click, while the FlashIcon timer blinks
' the recorded rows. Toolbar and dialog edits write both lists through xmlData.writexml, and
' closing writes them again with the window settings.
Option Strict On
Option Explicit On 
Imports System.ComponentModel
Public Class frmMain

    ''' <summary>
    ''' Scratch values for Alarm_Elapsed: the parsed reminder time of the row being checked, and its
    ''' Date.Compare result against Now.
    ''' </summary>
    Private alarmdate As Date ' Reminder date
    Private datediff As Integer
    ''' <summary>
    ''' Comma-separated lstv_ToDo positions whose reminder has fired and is unanswered. The "-1"
    ''' head keeps the string from ever being empty, so Split always yields an integer; no list
    ''' index can match it. Entries are positions, not ids: whenever a row leaves lstv_ToDo,
    ''' removeFromString moves the later entries up with their rows.
    ''' </summary>
    Private alarmedTasks As String = "-1"
    ''' <summary>
    ''' Set to 1 by the first Paint after a minimized start, so frmMain_Paint hides the form only
    ''' once.
    ''' </summary>
    Private stateFlag As Short = 0

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on its UI thread, for example for common
    ''' dialogs such as getLogoDialog.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()

        System.Windows.Forms.Application.Run(New frmMain)

    End Sub

    Public Sub New()
        MyBase.New()
        ' Visual styles are turned on before InitializeComponent creates the controls, so the
        ' controls are drawn with the themed look.
        Application.EnableVisualStyles()
        Application.DoEvents()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler MyBase.Closing, AddressOf frmMain_Closing
        ' MenuItem6 closes the window through Close, so it takes the same save path in
        ' frmMain_Closing as any other close.
        AddHandler MenuItem6.Click, AddressOf MenuItem6_Click
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim MyName As String, MyProcessName As String

            ' The check compares process names, not paths, so another program with the same file
            ' name also counts as a running copy.
            MyName = Process.GetCurrentProcess.MainModule.ModuleName
            MyProcessName = System.IO.Path.GetFileNameWithoutExtension(MyName)

            ' The current process is in its own result, so more than one match means another copy
            ' is already running.
            If Process.GetProcessesByName(MyProcessName).Length > 1 Then

                ' A second copy quits here, before it reads settings or loads the data file.
                Application.Exit()
                Exit Sub

            Else

                ' An empty PID marks a first run. It stores a machine id from KeyLock.GenerateId,
                ' a fixed key string and a count of 1. Later runs go to MatchCode instead, so the
                ' count rises only while the stored key does not match the PID.
                If RegSetup.ReadValue("PID") = "" Then 'fresh start
                    RegSetup.CreateKey("BRARENIA") 'create da
                    RegSetup.WriteValue("PID", KeyLock.GenerateId()) 'create computer specific id
                    RegSetup.WriteValue("Key", "ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ") 'create wrong key
                    RegSetup.WriteValue("Count", "1") 'initialize counter
                ElseIf KeyLock.MatchCode(RegSetup.ReadValue("PID"), RegSetup.ReadValue("Key")) = False Then

                    'first build up the counter
                    If RegSetup.ReadValue("Count") <> "" Then ' not 0 count
                        ' Each start without a matching key adds one. The first run stores 1, so
                        ' the nth start reaches n. On the 31st start the count becomes 31, which
                        ' is above 30 and brings up the expiry prompt, so 30 starts pass without
                        ' it.
                        RegSetup.WriteValue("Count", CStr(CInt(RegSetup.ReadValue("Count")) + 1))
                    End If 'not 0 count

                    'check if the counter has reached the limit
                    If RegSetup.ReadValue("Count") = "" Or CInt(RegSetup.ReadValue("Count")) > 30 Then
                        ' Only Ok opens the registration dialog, and Cancel quits. After the
                        ' dialog, any action other than "Unregistered" lets the start go on.
                        If MsgBox("Trial Period has expired, Do you want to enter registeration key.", MsgBoxStyle.OKCancel, "e-ToDo") = MsgBoxResult.Ok Then
                            Dim Objfrm As New frmRegisteration
                            Objfrm.ShowDialog(Me)
                            If Objfrm.action = "Unregistered" Then
                                Objfrm.Dispose()
                                Application.Exit()
                                Exit Sub
                            Else
                                'continue
                            End If
                        Else
                            Application.Exit()
                            Exit Sub
                        End If

                    End If 'check count

                End If 'check if the user has entered the right key

            End If
            ' Settings load only after the start checks pass. They must come before the bounds and
            ' state below, which read them.
            GlobalSettings.Load(Me) ' Load Global Settings
            TopMost = CBool(GlobalSettings.AlwaysOnTop) ' Should the Window be always on Top
            SetBounds(GlobalSettings.Left, GlobalSettings.Top, GlobalSettings.Width, GlobalSettings.Height) ' Set Bounds of the form
            ' Window state is stored as a byte (frmMain_Closing writes CByte(WindowState)) and
            ' cast back to the enum here.
            WindowState = CType(GlobalSettings.state, FormWindowState)
            ' Should We Load a Logo
            If GlobalSettings.LogoPath <> "" Then
                Try
                    pb_Logo.Image = Image.FromFile(GlobalSettings.LogoPath)
                Catch exp As Exception
                    ' A logo file that cannot be read does not stop the start; the path is
                    ' recorded as "Default" instead.
                    GlobalSettings.LogoPath = "Default" 'Use Default Image
                End Try
            End If
            ' Test to see that does user want to start minimized
            If GlobalSettings.MinOnStart = "No" Then
                ' The designer starts the form with Opacity 0. Opacity is a fraction, and anything
                ' above 1 shows as fully opaque. ShowInTaskbar is already True in the designer:
                ' under Mono a change of it recreates the window and raises Load once more.
                ShowInTaskbar = True
                Opacity = 100
            End If
            SysTray.Visible = True ' Set Visible Property to True

            ' The lists are filled before Alarm starts, because every Elapsed scan reads
            ' lstv_ToDo.
            xmlData.populateList(lstv_ToDo, lstv_Done)
            Alarm.Start()

        Catch exp As Exception
            ' Any failure during Load ends the program after a message.
            MsgBox("Application has been terminated. " + exp.Message, MsgBoxStyle.Exclamation, "e-Task")
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the window's place and size (of a normal window only), its state, the settings and
    ''' both lists. A Load that quit early, before the tray icon was shown, saves nothing.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As CancelEventArgs)
        If Not SysTray.Visible Then Exit Sub
        ' A minimized window reports a position far off screen, so its bounds would not restore
        ' well. CShort throws for values outside -32768 to 32767.
        If WindowState = FormWindowState.Normal Then
            GlobalSettings.Left = CShort(Left)
            GlobalSettings.Top = CShort(Top)
            GlobalSettings.Width = CShort(Width)
            GlobalSettings.Height = CShort(Height)
        End If
        GlobalSettings.state = CByte(WindowState)
        GlobalSettings.save(Me)
        ' Both lists are written on every close, including rows added through MenuItem1, which
        ' writes nothing itself.
        xmlData.writexml(lstv_ToDo, lstv_Done)
        ' The icon leaves the tray here; under Mono, a tray icon still shown when the program
        ' ends hangs its last clean-up.
        SysTray.Visible = False
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the alarmedTasks field, dropping every entry equal to Val and keeping the "-1"
    ''' head. Example: "-1,2,5" with Val 2 gives "-1,5", or "-1,4" when row Val was removed.
    ''' </summary>
    Private Sub removeFromString(ByVal str As String, ByVal Val As Integer, Optional ByVal removed As Boolean = False)

        Dim split() As String = alarmedTasks.Split(","c)
        Dim n As Short

        ' Restarting from "-1" drops the old head, and the loop skips -1, so the head appears only
        ' once.
        alarmedTasks = "-1"

        For n = 0 To CShort(split.GetUpperBound(0))
            ' With removed set, entries above Val move down one, as their rows did. Entries below
            ' Val stay, and Val itself fails both tests and is dropped.
            If removed And CInt(split(n)) > Val Then
                alarmedTasks = alarmedTasks + "," + CStr(CInt(split(n)) - 1)
            ElseIf CInt(split(n)) <> Val And CInt(split(n)) <> -1 Then
                alarmedTasks = alarmedTasks + "," + split(n)
            End If
        Next
    End Sub
    Private Sub lstv_ToDo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstv_ToDo.DoubleClick
        Try
            ' FocusedItem is Nothing when no row has focus. The exception then lands in the Catch,
            ' which restarts Alarm.
            Dim indexid As Short = CShort(lstv_ToDo.FocusedItem.Index)
            ' With pop-ups off, a fired reminder waits for the user: double-clicking a row listed
            ' in alarmedTasks opens the same dialog Alarm_Elapsed would show. Any other selected
            ' row is moved straight to Done.
            If GlobalSettings.PopupWindow = "No" And checkString(alarmedTasks, indexid) Then
                Dim ALARM_REMIND As New frmRemind
                ' Alarm stops so no scan runs while the modal dialog is open, and FlashIcon keeps
                ' the fired rows blinking meanwhile.
                Alarm.Stop()
                FlashIcon.Start()
                ALARM_REMIND.txtbox_Title.Text = lstv_ToDo.Items.Item(indexid).SubItems(0).Text
                ALARM_REMIND.txtbox_Comments.Text = lstv_ToDo.Items.Item(indexid).SubItems(1).Text
                ALARM_REMIND.txtbox_Create_Time.Text = lstv_ToDo.Items.Item(indexid).SubItems(5).Text
                If lstv_ToDo.Items.Item(indexid).SubItems(6).Text = "Null" Then
                    ALARM_REMIND.txtbox_Done_Time.Text = "Not Completed"
                Else
                    ALARM_REMIND.txtbox_Done_Time.Text = lstv_ToDo.Items.Item(indexid).SubItems(6).Text
                End If
                ALARM_REMIND.ShowDialog(Me)
                ' Any other outcome, such as closing the dialog, changes no row. The row keeps its
                ' "Yes" flag and past time, so it drops from alarmedTasks below and the next Alarm
                ' scan fires it again.
                If ALARM_REMIND.action = "Have Done It" Then
                    ' The same ListViewItem moves between the lists. It is removed from lstv_ToDo
                    ' first, since a ListViewItem can belong to only one ListView at a time.
                    Dim todoitem As ListViewItem = lstv_ToDo.Items.Item(indexid)
                    todoitem.SubItems(2).Text = "No"
                    ' Dates are stored as current-culture text from CStr, and CDate reads them
                    ' back in the same culture.
                    todoitem.SubItems(6).Text = CStr(Now)
                    todoitem.ImageIndex = 0
                    lstv_ToDo.Items.Item(indexid).Remove()
                    lstv_Done.Items.Add(todoitem).Selected = False

                    xmlData.writexml(lstv_ToDo, lstv_Done)

                ElseIf ALARM_REMIND.action = "Keep It" Then
                    ' Flag "No" stops further alarms for this row, while its reminder date stays
                    ' as it was.
                    lstv_ToDo.Items.Item(indexid).ImageIndex = 0
                    lstv_ToDo.Items.Item(indexid).SubItems(2).Text = "No"

                    xmlData.writexml(lstv_ToDo, lstv_Done)

                ElseIf ALARM_REMIND.action = "Delete It" Then
                    lstv_ToDo.Items.Item(indexid).Remove()

                    xmlData.writexml(lstv_ToDo, lstv_Done)

                ElseIf ALARM_REMIND.action = "Remind Me Again" Then
                    ' Worked example: "2 Hours" chosen at 23:30 sets subitem 4 to 01:30 and
                    ' subitem 3 to the next day's short date, so the date column follows the new
                    ' time.
                    lstv_ToDo.Items.Item(indexid).SubItems(2).Text = "Yes"

                    ' The snooze text must be "<number> <unit>", e.g. "15 Minutes", counted from Now.
                    ' Any other unit leaves both dates unchanged but still re-arms the task.
                    Dim splitted() As String = ALARM_REMIND.cmbAddTime.Text.Split(" "c)
                    If splitted(1) = "Minute" Or splitted(1) = "Minutes" Then
                        lstv_ToDo.Items.Item(indexid).SubItems(4).Text = CStr(Now.AddMinutes(CDbl(splitted(0))))
                        lstv_ToDo.Items.Item(indexid).SubItems(3).Text = Now.AddMinutes(CDbl(splitted(0))).ToShortDateString()

                    ElseIf splitted(1) = "Hour" Or splitted(1) = "Hours" Then
                        lstv_ToDo.Items.Item(indexid).SubItems(4).Text = CStr(Now.AddHours(CDbl(splitted(0))))
                        lstv_ToDo.Items.Item(indexid).SubItems(3).Text = Now.AddHours(CDbl(splitted(0))).ToShortDateString

                    ElseIf splitted(1) = "Day" Or splitted(1) = "Days" Then
                        lstv_ToDo.Items.Item(indexid).SubItems(4).Text = CStr(Now.AddDays(CDbl(splitted(0))))
                        lstv_ToDo.Items.Item(indexid).SubItems(3).Text = Now.AddDays(CDbl(splitted(0))).ToShortDateString
                    End If
                    ' Icon 1 marks a pending reminder, and FlashIcon switches fired rows between
                    ' icons 1 and 2.
                    lstv_ToDo.Items.Item(indexid).ImageIndex = 1

                    xmlData.writexml(lstv_ToDo, lstv_Done)
                End If
                ALARM_REMIND.Dispose()
                ' The entry leaves alarmedTasks for every outcome. For Done and Delete the row is
                ' gone, so later entries shift down one.
                removeFromString(alarmedTasks, indexid, ALARM_REMIND.action = "Have Done It" Or ALARM_REMIND.action = "Delete It")
                Alarm.Start()
                FlashIcon.Stop()

            ElseIf lstv_ToDo.FocusedItem.Selected Then
                Dim todoitem As ListViewItem = lstv_ToDo.FocusedItem
                todoitem.SubItems(2).Text = "No"
                todoitem.SubItems(6).Text = CStr(Now)
                todoitem.ImageIndex = 0
                removeFromString(alarmedTasks, indexid, True)
                lstv_ToDo.FocusedItem.Remove()
                lstv_Done.Items.Add(todoitem).Selected = False
            End If
        Catch exp As Exception
            ' A failure after Alarm.Stop above must not leave the reminders stopped.
            Alarm.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Shows a read-only detail view of the focused done task. Any error is dropped without a
    ''' message.
    ''' </summary>
    Private Sub lstv_Done_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstv_Done.DoubleClick
        Try
            Dim Detail As New frmDetail
            ' Three guards: empty list, no focused row, or a focused row that is not selected.
            If lstv_Done.Items.Count < 1 Then Exit Sub
            If lstv_Done.FocusedItem Is Nothing Then Exit Sub
            If Not lstv_Done.FocusedItem.Selected() Then Exit Sub
            Detail.txtbox_Create_Time.Text = lstv_Done.FocusedItem.SubItems(5).Text
            Detail.txtbox_Done_Time.Text = lstv_Done.FocusedItem.SubItems(6).Text
            Detail.txtbox_Title.Text = lstv_Done.FocusedItem.SubItems(0).Text
            Detail.txtbox_Comments.Text = lstv_Done.FocusedItem.SubItems(1).Text
            Detail.ShowDialog(Me)
            Detail.Dispose()
        Catch exp As Exception
        End Try
    End Sub

    Private Sub tbMenu_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMenu.ButtonClick
        Try
            If e.Button.Text = "ToDo" Then
                EnableControls()
                e.Button.Pushed = True
                tbMenu.Buttons(2).Pushed = False
            ElseIf e.Button.Text = "Done" Then
                DisableControls()
                e.Button.Pushed = True
                tbMenu.Buttons(0).Pushed = False
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the pending list with its toolbar and hides the done list with its toolbar;
    ''' DisableControls does the reverse. Only one list is visible and usable at a time.
    ''' </summary>
    Public Sub EnableControls()
        lstv_ToDo.Enabled = True
        lstv_ToDo.Visible = True
        Controls_ToDo.Enabled = True
        Controls_ToDo.Visible = True
        lstv_Done.Enabled = False
        lstv_Done.Visible = False
        Controls_Done.Enabled = False
        Controls_Done.Visible = False
    End Sub
    Public Sub DisableControls()
        lstv_Done.Enabled = True
        lstv_Done.Visible = True
        Controls_Done.Enabled = True
        Controls_Done.Visible = True
        lstv_ToDo.Enabled = False
        lstv_ToDo.Visible = False
        Controls_ToDo.Enabled = False
        Controls_ToDo.Visible = False
    End Sub

    Private Sub Controls_ToDo_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles Controls_ToDo.ButtonClick
        ' Buttons are matched by ToolTipText, so a changed tooltip text silently disables that
        ' button.
        If e.Button.ToolTipText = "New" Then
            Try
                Dim AddTask As New frmAddTask
                AddTask.AddEditDetailMode = MODES.NEW_DATA

                AddTask.ShowDialog(Me)
                ' The row built by the dialog, LItem, is added only when OkCancel is 1. The new
                ' row goes at the end, so no position in alarmedTasks changes.
                If AddTask.OkCancel = 1 Then
                    lstv_ToDo.Items.Add(AddTask.LItem)

                    xmlData.writexml(lstv_ToDo, lstv_Done)

                End If
                AddTask.Dispose()
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
                Exit Sub
            End Try
        ElseIf e.Button.ToolTipText = "Edit" Then
            Try
                ' The Edit guards need an existing, focused and selected row before the dialog
                ' opens.
                If lstv_ToDo.Items.Count < 1 Then Exit Sub
                If lstv_ToDo.FocusedItem Is Nothing Then Exit Sub
                If Not lstv_ToDo.FocusedItem.Selected() Then Exit Sub

                Dim EditTask As New frmEditTask
                EditTask.AddEditDetailMode = MODES.EDIT_DATA
                EditTask.txtboxCreateDate.Text = lstv_ToDo.FocusedItem.SubItems(5).Text
                EditTask.txtbox_Title.Text = lstv_ToDo.FocusedItem.SubItems(0).Text
                EditTask.txtbox_Comments.Text = lstv_ToDo.FocusedItem.SubItems(1).Text
                ' Only a row flagged "Yes" holds parseable dates in subitems 3 and 4. The others
                ' hold "Null", so the pickers start at Now.
                If lstv_ToDo.FocusedItem.SubItems(2).Text = "Yes" Then
                    EditTask.dtp_Date.Value = CDate(lstv_ToDo.FocusedItem.SubItems(3).Text)
                    EditTask.dtp_Time.Value = CDate(lstv_ToDo.FocusedItem.SubItems(4).Text)
                    EditTask.chkbox_Remind.Checked = True
                Else
                    EditTask.dtp_Date.Value = Now
                    EditTask.dtp_Time.Value = Now
                    EditTask.chkbox_Remind.Checked = False
                End If

                EditTask.cmbPriority.SelectedItem = lstv_ToDo.FocusedItem.SubItems(7).Text

                EditTask.ShowDialog(Me)
                If EditTask.OkCancel = 1 Then
                    lstv_ToDo.FocusedItem.SubItems(0).Text = EditTask.txtbox_Title.Text
                    lstv_ToDo.FocusedItem.SubItems(1).Text = EditTask.txtbox_Comments.Text
                    If EditTask.chkbox_Remind.Checked Then
                        lstv_ToDo.FocusedItem.SubItems(2).Text = "Yes"
                        lstv_ToDo.FocusedItem.SubItems(3).Text = EditTask.dtp_Date.Value.ToShortDateString
                        ' Subitem 4 joins dtp_Date's short date and dtp_Time's long time with a
                        ' space, which is the text CDate parses back in Alarm_Elapsed.
                        lstv_ToDo.FocusedItem.SubItems(4).Text = EditTask.dtp_Date.Value.ToShortDateString() + " " + EditTask.dtp_Time.Value.ToLongTimeString()
                        lstv_ToDo.FocusedItem.ImageIndex = 1
                    Else
                        lstv_ToDo.FocusedItem.SubItems(2).Text = "No"
                        ' "Null" in subitem 4 makes Alarm_Elapsed skip the row.
                        lstv_ToDo.FocusedItem.SubItems(3).Text = "Null"
                        lstv_ToDo.FocusedItem.SubItems(4).Text = "Null"
                        lstv_ToDo.FocusedItem.ImageIndex = 0
                    End If
                    lstv_ToDo.FocusedItem.SubItems(7).Text = CStr(EditTask.cmbPriority.SelectedItem)

                    xmlData.writexml(lstv_ToDo, lstv_Done)

                End If
                EditTask.Dispose()
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
                Exit Sub
            End Try
        ElseIf e.Button.ToolTipText = "Delete" Then
            Try
                If lstv_ToDo.FocusedItem.Selected() Then
                    ' alarmedTasks is updated before Remove, while FocusedItem.Index still names
                    ' this row. After Remove the later rows are one position higher.
                    removeFromString(alarmedTasks, lstv_ToDo.FocusedItem.Index, True)
                    lstv_ToDo.FocusedItem.Remove()

                    xmlData.writexml(lstv_ToDo, lstv_Done)

                End If
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
                Exit Sub
            End Try
        ElseIf e.Button.ToolTipText = "Done" Then
            Try
                If lstv_ToDo.FocusedItem.Selected() Then
                    Dim todoitem As ListViewItem = lstv_ToDo.FocusedItem
                    todoitem.SubItems(2).Text = "No"
                    todoitem.SubItems(6).Text = CStr(Now)
                    todoitem.ImageIndex = 0
                    ' Same order as Delete: the index is read and entries shifted before the row
                    ' leaves the list.
                    removeFromString(alarmedTasks, lstv_ToDo.FocusedItem.Index, True)
                    lstv_ToDo.FocusedItem.Remove()
                    lstv_Done.Items.Add(todoitem).Selected = False

                    xmlData.writexml(lstv_ToDo, lstv_Done)

                End If
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
                Exit Sub
            End Try
        ElseIf e.Button.ToolTipText = "View Report" Then
            Try
                ' The report is viewed only when CreateReport returns True.
                If Report.CreateReport(lstv_ToDo, "Report Of Things To Do") = True Then
                    Report.ViewReport()
                End If
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub Controls_Done_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles Controls_Done.ButtonClick
        ' A restored row gets its done time reset to "Null" and goes to the end of lstv_ToDo, so
        ' existing alarmedTasks positions stay valid. Its flag is still the "No" set when it was
        ' marked done, so it does not alarm until it is edited.
        If e.Button.ToolTipText = "Restore" Then
            Try
                If lstv_Done.FocusedItem.Selected() Then
                    Dim doneitem As ListViewItem = lstv_Done.FocusedItem
                    doneitem.SubItems(6).Text = "Null"
                    lstv_Done.FocusedItem.Remove()
                    lstv_ToDo.Items.Add(doneitem).Selected = False

                    xmlData.writexml(lstv_ToDo, lstv_Done)

                End If
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
                Exit Sub
            End Try
        ElseIf e.Button.ToolTipText = "Detail" Then
            Try
                Dim Detail As New frmDetail
                If lstv_Done.Items.Count < 1 Then Exit Sub
                If lstv_Done.FocusedItem Is Nothing Then Exit Sub
                If Not lstv_Done.FocusedItem.Selected() Then Exit Sub
                Detail.txtbox_Create_Time.Text = lstv_Done.FocusedItem.SubItems(5).Text
                Detail.txtbox_Done_Time.Text = lstv_Done.FocusedItem.SubItems(6).Text
                Detail.txtbox_Title.Text = lstv_Done.FocusedItem.SubItems(0).Text
                Detail.txtbox_Comments.Text = lstv_Done.FocusedItem.SubItems(1).Text
                Detail.ShowDialog(Me)
                Detail.Dispose()
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
                Exit Sub
            End Try
        ElseIf e.Button.ToolTipText = "Delete" Then
            Try
                If lstv_Done.FocusedItem.Selected() Then
                    ' alarmedTasks holds only lstv_ToDo positions, so deleting a done row needs no
                    ' update there.
                    lstv_Done.FocusedItem.Remove()

                    xmlData.writexml(lstv_ToDo, lstv_Done)

                End If
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
                Exit Sub
            End Try
        ElseIf e.Button.ToolTipText = "View Report" Then
            Try
                If Report.CreateReport(lstv_Done, "Report Of Done Tasks") = True Then
                    Report.ViewReport()
                End If
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub Controls_General_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles Controls_General.ButtonClick
        Try
            If e.Button.ToolTipText = "Settings" Then
                Dim SettingsForm As New frmSettings
                SettingsForm.ShowDialog(Me)
            ElseIf e.Button.ToolTipText = "Help" Then
                ' If Help file laoding is failed, then the catch portion of the code comes into action
                Try
                    ' help.htm is opened by the shell, relative to the current working directory.
                    Process.Start("help.htm")
                Catch exp As Exception
                    MsgBox(exp.Message)
                End Try

            ElseIf e.Button.ToolTipText = "About" Then
                Dim AboutForm As New frmAbout
                AboutForm.ShowDialog(Me)
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Information, "e-Task")
        End Try
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' A minimized start left the form transparent, so that is undone before Show.
        If GlobalSettings.MinOnStart = "Yes" Then
            ShowInTaskbar = True
            Opacity = 100
        End If
        Me.Show()
        ShowInTaskbar = True
        ' Setting Normal brings back a minimized window before it is activated and focused.
        Me.WindowState = Windows.Forms.FormWindowState.Normal
        Me.Activate()
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Same restore as MenuItem2_Click, reached by double-clicking the tray icon.
    ''' </summary>
    Private Sub SysTray_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SysTray.DoubleClick
        If GlobalSettings.MinOnStart = "Yes" Then
            ShowInTaskbar = True
            Opacity = 100
        End If
        Me.Show()
        ShowInTaskbar = True
        Me.WindowState = Windows.Forms.FormWindowState.Normal
        Me.Activate()
        Me.Focus()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' If Help file laoding is failed, then the catch portion of the code comes into action
        Try
            Process.Start("help.htm")
        Catch exp As Exception
            Dim msgbx As New frmMessagebox
            msgbx.Message = "Unable to Load Help File."
            msgbx.ShowDialog(Me)
        End Try
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim AboutForm As New frmAbout
        AboutForm.ShowDialog(Me)
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        ' Hiding leaves the tray icon and both timers running, so reminders still fire while the
        ' window is hidden.
        Me.Hide()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim AddTask As New frmAddTask
        AddTask.AddEditDetailMode = MODES.NEW_DATA
        AddTask.ShowDialog(Me)
        If AddTask.OkCancel = 1 Then
            ' Unlike the toolbar's New, this adds the row without writing the file; the next
            ' writexml call, at the latest on close, saves it.
            lstv_ToDo.Items.Add(AddTask.LItem)
        End If
        AddTask.Dispose()
    End Sub

    ''' <summary>
    ''' Splits on commas and compares each entry as a number. The "-1" head never equals a row
    ''' index, so a list holding only the head answers False. Example: "-1,3,7" with 7 gives True,
    ''' and with 4 gives False.
    ''' </summary>
    Private Function checkString(ByVal str As String, ByVal val As Integer) As Boolean
        Dim split() As String = str.Split(","c)
        Dim n As Short

        For n = 0 To CShort(split.GetUpperBound(0))
            If CInt(split(n)) = val Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Sub Alarm_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Alarm.Elapsed
        ' Alarm is stopped only inside the scan, so an empty list leaves the timer as it was.
        If lstv_ToDo.Items.Count > 0 Then
            Dim ile As Integer

            For ile = 0 To lstv_ToDo.Items.Count - 1
                ' Rows without a reminder hold "Null" here and are skipped before CDate.
                If lstv_ToDo.Items.Item(ile).SubItems(4).Text <> "Null" Then
                    alarmdate = CDate(lstv_ToDo.Items.Item(ile).SubItems(4).Text)
                    ' Date.Compare returns -1, 0 or 1, so 0 or -1 means the reminder time is now
                    ' or already past.
                    datediff = Date.Compare(alarmdate, Now) 'see that either given time is up or is yet to come
                    If datediff = 0 Or datediff = -1 Then
                        ' A due row fires only while flagged "Yes". Keep It and Done set "No",
                        ' which stops it from firing again.
                        If lstv_ToDo.Items.Item(ile).SubItems(2).Text = "Yes" Then
                            Dim Th As System.Threading.Thread
                            Dim ALARM_REMIND As frmRemind
                            ' Alarm stops at the first due row and restarts after the loop.
                            ' FlashIcon keeps running until a reminder dialog closes.
                            Alarm.Stop()
                            FlashIcon.Start()
                            ' The sound and the alarmedTasks entry happen only the first time a
                            ' row fires; checkString keeps a row from being listed twice across
                            ' scans. Ding runs on its own thread, so the scan does not wait for
                            ' the sound.
                            If GlobalSettings.PlaySnd = "Yes" And Not checkString(alarmedTasks, ile) Then
                                Th = New System.Threading.Thread(AddressOf PlaySound.Ding)
                                Th.Start()
                                alarmedTasks = alarmedTasks + "," + CStr(ile)
                            ElseIf Not checkString(alarmedTasks, ile) Then
                                alarmedTasks = alarmedTasks + "," + CStr(ile)
                            End If
                            ' With pop-ups off the loop goes on, so several due rows can be listed
                            ' in one scan and all blink. With pop-ups on, the first due row's
                            ' dialog ends the scan through Exit For, and later due rows wait for
                            ' the next Elapsed.
                            If GlobalSettings.PopupWindow = "Yes" Then
                                ALARM_REMIND = New frmRemind
                                ALARM_REMIND.txtbox_Title.Text = lstv_ToDo.Items.Item(ile).SubItems(0).Text
                                ALARM_REMIND.txtbox_Comments.Text = lstv_ToDo.Items.Item(ile).SubItems(1).Text
                                ALARM_REMIND.txtbox_Create_Time.Text = lstv_ToDo.Items.Item(ile).SubItems(5).Text
                                If lstv_ToDo.Items.Item(ile).SubItems(6).Text = "Null" Then
                                    ALARM_REMIND.txtbox_Done_Time.Text = "Not Completed"
                                Else
                                    ALARM_REMIND.txtbox_Done_Time.Text = lstv_ToDo.Items.Item(ile).SubItems(6).Text
                                End If
                                ALARM_REMIND.ShowDialog(Me)
                                If ALARM_REMIND.action = "Have Done It" Then
                                    Dim todoitem As ListViewItem = lstv_ToDo.Items.Item(ile)
                                    todoitem.SubItems(2).Text = "No"
                                    todoitem.SubItems(6).Text = CStr(Now)
                                    todoitem.ImageIndex = 0
                                    ' Removal shifts later rows; removeFromString below moves their
                                    ' entries, and the Exit For ends the scan before ile is reused.
                                    lstv_ToDo.Items.Item(ile).Remove()
                                    lstv_Done.Items.Add(todoitem).Selected = False

                                    xmlData.writexml(lstv_ToDo, lstv_Done)

                                ElseIf ALARM_REMIND.action = "Keep It" Then
                                    lstv_ToDo.Items.Item(ile).ImageIndex = 0
                                    lstv_ToDo.Items.Item(ile).SubItems(2).Text = "No"

                                    xmlData.writexml(lstv_ToDo, lstv_Done)

                                ElseIf ALARM_REMIND.action = "Delete It" Then
                                    lstv_ToDo.Items.Item(ile).Remove()

                                    xmlData.writexml(lstv_ToDo, lstv_Done)

                                ElseIf ALARM_REMIND.action = "Remind Me Again" Then
                                    lstv_ToDo.Items.Item(ile).SubItems(2).Text = "Yes"

                                    ' As in the double-click path, the text must be "<number>
                                    ' <unit>" counted from Now; other units leave both dates
                                    ' unchanged.
                                    Dim splitted() As String = ALARM_REMIND.cmbAddTime.Text.Split(" "c)
                                    If splitted(1) = "Minute" Or splitted(1) = "Minutes" Then
                                        lstv_ToDo.Items.Item(ile).SubItems(4).Text = CStr(Now.AddMinutes(CDbl(splitted(0))))
                                        lstv_ToDo.Items.Item(ile).SubItems(3).Text = Now.AddMinutes(CDbl(splitted(0))).ToShortDateString()

                                    ElseIf splitted(1) = "Hour" Or splitted(1) = "Hours" Then
                                        lstv_ToDo.Items.Item(ile).SubItems(4).Text = CStr(Now.AddHours(CDbl(splitted(0))))
                                        lstv_ToDo.Items.Item(ile).SubItems(3).Text = Now.AddHours(CDbl(splitted(0))).ToShortDateString

                                    ElseIf splitted(1) = "Day" Or splitted(1) = "Days" Then
                                        lstv_ToDo.Items.Item(ile).SubItems(4).Text = CStr(Now.AddDays(CDbl(splitted(0))))
                                        lstv_ToDo.Items.Item(ile).SubItems(3).Text = Now.AddDays(CDbl(splitted(0))).ToShortDateString
                                    End If
                                    lstv_ToDo.Items.Item(ile).ImageIndex = 1

                                    xmlData.writexml(lstv_ToDo, lstv_Done)
                                End If
                                ALARM_REMIND.Dispose()
                                ' The entry is dropped for every outcome, and later entries shift
                                ' down when the row was removed.
                                removeFromString(alarmedTasks, ile, ALARM_REMIND.action = "Have Done It" Or ALARM_REMIND.action = "Delete It")
                                FlashIcon.Stop()
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next ile
            Alarm.Start()
        End If
    End Sub

    ''' <summary>
    ''' Flips each recorded row between icons 2 and 1 on every tick, and the i &gt;= 0 test skips
    ''' the "-1" head. Example: "-1,0,3" toggles rows 0 and 3. This relies on removeFromString
    ''' keeping the positions in step with the list.
    ''' </summary>
    Private Sub FlashIcon_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles FlashIcon.Elapsed

        Dim split() As String = alarmedTasks.Split(","c)
        Dim n As Short
        Dim i As Short

        For n = 0 To CShort(split.GetUpperBound(0))
            i = CShort(CInt(split(n)))
            If i >= 0 Then
                If lstv_ToDo.Items.Item(i).ImageIndex <> 2 Then
                    lstv_ToDo.Items.Item(i).ImageIndex = 2
                ElseIf lstv_ToDo.Items.Item(i).ImageIndex = 2 Then
                    lstv_ToDo.Items.Item(i).ImageIndex = 1
                End If
            End If
        Next n

    End Sub
    ' Change The Logo By Clicking on PictureBox
    Private Sub pb_Logo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pb_Logo.Click
        Dim DlgResult As DialogResult = getLogoDialog.ShowDialog(Me)
        If DlgResult = DialogResult.OK Then
            ' Image.FromFile keeps the file open while the image is in use, so the one it
            ' replaces is disposed.
            Dim oldLogo As Image = pb_Logo.Image
            pb_Logo.Image = Image.FromFile(getLogoDialog.FileName)
            If oldLogo IsNot Nothing Then oldLogo.Dispose()
            ' The new path is kept in GlobalSettings and saved with the other settings on close.
            GlobalSettings.LogoPath = getLogoDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' On a minimized start the first Paint hides the still-transparent form, leaving only the tray
    ''' icon. stateFlag stops later Paints from hiding it again after the user brings it back.
    ''' </summary>
    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        If GlobalSettings.MinOnStart = "Yes" And stateFlag = 0 Then
            Me.Hide()
            stateFlag = 1
        End If
    End Sub

End Class
