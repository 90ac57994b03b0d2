' Collects a task's title, comments, priority and optional reminder date and time in a modal
' dialog and, when confirmed, packs them into a ListViewItem for the caller. The caller sets
' AddEditDetailMode before the form loads, because Load fills in defaults only for new data. OK
' runs Validate_Form first, then builds LItem and sets OkCancel. Cancel only sets OkCancel, so
' LItem is built only on a confirmed new entry.
Partial Public Class frmEditTask

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Starts at 0 and is compared with MODES values.
    ''' </summary>
    Public AddEditDetailMode As Byte = Nothing
    Public LItem As ListViewItem = Nothing
    Public OkCancel As Byte = Nothing


    ''' <summary>
    ''' Comment box wrapping simply follows the checkbox state.
    ''' </summary>
    Private Sub chkbox_WordWrap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbox_WordWrap.CheckedChanged
        If (chkbox_WordWrap.Checked = True) Then
            txtbox_Comments.WordWrap = True
            Exit Sub
        Else
            txtbox_Comments.WordWrap = False
            Exit Sub
        End If


    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ' A failed check keeps the dialog open and leaves OkCancel unchanged.
        If Validate_Form() = False Then
            Exit Sub
        Else
            If AddEditDetailMode = MODES.NEW_DATA Then
                ' Sub-item order is title, comments, reminder flag, reminder date, reminder
                ' date-time, creation time, a "Null" placeholder and priority, so readers of LItem
                ' rely on these positions.
                LItem = New ListViewItem
                LItem.Text = txtbox_Title.Text
                LItem.SubItems.Add(txtbox_Comments.Text)
                If chkbox_Remind.Checked = True Then
                    LItem.SubItems.Add("Yes")
                    LItem.SubItems.Add(dtp_Date.Value.ToShortDateString)
                    ' Joins the date picker's date with the time picker's time, both formatted by
                    ' the current culture.
                    LItem.SubItems.Add(dtp_Date.Value.ToShortDateString & " " & dtp_Time.Value.ToLongTimeString)
                    LItem.ImageIndex = 1

                Else
                    LItem.SubItems.Add("No")
                    LItem.SubItems.Add("Null")
                    LItem.SubItems.Add("Null")
                    ' Image 1 marks a task with a reminder and image 0 one without.
                    LItem.ImageIndex = 0

                End If
                LItem.SubItems.Add(Now())
                LItem.SubItems.Add("Null")
                LItem.SubItems.Add(cmbPriority.SelectedItem)
            ElseIf AddEditDetailMode = MODES.EDIT_DATA Then

            ElseIf AddEditDetailMode = 3 Then

            End If
            ' Closing a modal dialog does not dispose it, so the caller can still read LItem and
            ' OkCancel; Mono enables the main window again only when a dialog closes. 1 means
            ' confirmed and 2 means cancelled.
            OkCancel = 1
            Me.Close()
        End If
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        OkCancel = 2
        Me.Close()

    End Sub

    ''' <summary>
    ''' With the reminder off, OK stores "Null" instead of reading the pickers.
    ''' </summary>
    Private Sub chkbox_Remind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbox_Remind.CheckedChanged
        If (chkbox_Remind.Checked = True) Then
            dtp_Date.Enabled = True
            dtp_Time.Enabled = True
        Else
            dtp_Date.Enabled = False
            dtp_Time.Enabled = False
        End If



    End Sub 'chkbox_Remind_CheckedChanged

    ''' <summary>
    ''' Only an empty title is rejected, so a title of spaces passes. The message dialog is disposed
    ''' at once, and focus goes back to the title box.
    ''' </summary>
    Public Function Validate_Form() As Boolean
        If txtbox_Title.Text = "" Then
            Dim msgForm As New frmMessagebox
            msgForm.Message = "Title Can't be Empty."
            msgForm.ShowDialog(Me)
            msgForm.Dispose()
            txtbox_Title.Focus()
            Return False
        Else
            Return True
        End If


    End Function 'Validate_Form

    Private Sub frmEditTask_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' New tasks default to the first priority and to the current date and time.
    ''' </summary>
    Private Sub frmEditTask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If AddEditDetailMode = MODES.NEW_DATA Then
            cmbPriority.SelectedIndex = 0
            dtp_Date.Value = Now()
            dtp_Time.Value = Now()

        End If

    End Sub

End Class
