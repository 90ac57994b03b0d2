' Reminder dialog that turns each of its four buttons into a fixed string in action and then
' closes, so the caller reads that string afterwards. A checkbox toggles wrapping in the comments
' box, and a cancelled close clears action.
Option Explicit On

Public Class frmRemind
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing when the form closes without a button press, such as from the title bar.
    ''' </summary>
    Public action As String

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub chkbox_WordWrap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbox_WordWrap.CheckedChanged

        If chkbox_WordWrap.Checked Then
            txtbox_Comments.WordWrap = True
        Else
            txtbox_Comments.WordWrap = False
        End If

    End Sub

    Private Sub frmRemind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starts the delay list at its first entry; this throws if the combo box has no items.
        cmbAddTime.SelectedIndex = 0

    End Sub

    Private Sub cmdDoneIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDoneIt.Click

        action = "Have Done It"
        ' Closing a modal dialog does not dispose it, so the caller can still read action and the
        ' chosen delay.
        Me.Close()

    End Sub

    Private Sub cmdKeepIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeepIt.Click

        action = "Keep It"
        Me.Close()

    End Sub

    Private Sub cmdDeleteIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteIt.Click

        action = "Delete It"
        Me.Close()

    End Sub

    Private Sub cmdRemindLater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemindLater.Click

        action = "Remind Me Again"
        Me.Close()

    End Sub

    Private Sub frmRemind_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' True when the close was vetoed, so the still-open form drops the chosen action.
        If e.Cancel Then
            action = ""
        End If

    End Sub

End Class
