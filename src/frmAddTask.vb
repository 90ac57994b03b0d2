' Dialog that collects a task's title, comments, optional reminder date and time, and priority.
' The caller sets AddEditDetailMode, shows the form, then reads OkCancel and LItem after it
' closes. Only NEW_DATA mode builds LItem, and only after Validate_Form passes; the other modes
' close without touching it.
Imports System.ComponentModel
Public Class frmAddTask
    Public AddEditDetailMode As Byte = 0
    Public LItem As ListViewItem
    ''' <summary>
    ''' 0 until a button is pressed, 1 after a successful OK, 2 after Cancel.
    ''' </summary>
    Public OkCancel As Byte = 0

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub chkbox_WordWrap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbox_WordWrap.CheckedChanged
        ' Toggles Word wrap on txtbox_Comments
        If chkbox_WordWrap.Checked = True Then
            txtbox_Comments.WordWrap = True
        Else
            txtbox_Comments.WordWrap = False
        End If
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ' A failed check keeps the dialog open and leaves OkCancel unchanged.
        If Validate_Form() = False Then Exit Sub
        If AddEditDetailMode = MODES.NEW_DATA Then
            LItem = New ListViewItem
            LItem.Text = txtbox_Title.Text
            ' Subitem order is comments, remind flag, date, date plus time, creation time, "Null",
            ' priority; the list view's columns must match it.
            LItem.SubItems.Add(txtbox_Comments.Text)
            If chkbox_Remind.Checked = True Then
                LItem.SubItems.Add("Yes")
                LItem.SubItems.Add(dtp_Date.Value.ToShortDateString)
                LItem.SubItems.Add(dtp_Date.Value.ToShortDateString & " " & dtp_Time.Value.ToLongTimeString)
                ' Image 1 marks tasks with a reminder and image 0 marks those without.
                LItem.ImageIndex = 1
            Else
                LItem.SubItems.Add("No")
                ' Without a reminder the date columns hold the literal text "Null" instead of
                ' being empty.
                LItem.SubItems.Add("Null")
                LItem.SubItems.Add("Null")
                LItem.ImageIndex = 0
            End If
            LItem.SubItems.Add(Now)
            LItem.SubItems.Add("Null")
            LItem.SubItems.Add(cmbPriority.SelectedItem)
        ElseIf AddEditDetailMode = MODES.EDIT_DATA Then

        ElseIf AddEditDetailMode = 3 Then

        End If
        OkCancel = 1
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        OkCancel = 2
        Me.Close()
    End Sub

    Private Sub chkbox_Remind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbox_Remind.CheckedChanged
        ' The pickers are only editable while a reminder is wanted; when it is off, btn_OK_Click
        ' ignores their values.
        If chkbox_Remind.Checked = True Then
            dtp_Date.Enabled = True
            dtp_Time.Enabled = True
        Else
            dtp_Date.Enabled = False
            dtp_Time.Enabled = False
        End If
    End Sub
    Public Function Validate_Form() As Boolean
        ' Only an exactly empty title is rejected, so a title of spaces passes.
        If txtbox_Title.Text = "" Then
            Dim msgForm As New frmMessagebox
            msgForm.Message = "Title Can't be Empty."
            msgForm.ShowDialog(Me)
            msgForm.Dispose()
            txtbox_Title.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub frmAddTask_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = False
        Me.Hide()
    End Sub

    Private Sub frmAddTask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If AddEditDetailMode = MODES.NEW_DATA Then   'Add Task
            ' Index 0 needs cmbPriority to hold at least one item, or this assignment throws.
            cmbPriority.SelectedIndex = 0
            dtp_Date.Value = Now
            dtp_Time.Value = Now
        End If
    End Sub
End Class
