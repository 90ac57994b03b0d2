''' <summary>
''' Form whose OK and Cancel buttons both simply close it, while a check box switches word wrap on
''' the comments text box.
''' </summary>
Public Class frmDetail

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

    Private Sub frmDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' frmDetail  创建       
    End Sub


    Private Sub frmDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' frmDetail 正在关闭
        e.Cancel = False
        ' OK and Cancel both reach this handler through Close, so the two buttons have the same
        ' effect, and the close is not cancelled.
        Me.Hide()
    End Sub



    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ' OK 按钮
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        'Cancel 按钮
        Me.Close()
    End Sub

    Private Sub chkbox_WordWrap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbox_WordWrap.CheckedChanged
        ' 自动换行
        If Me.chkbox_WordWrap.Checked Then
            ' Wrapping mirrors the check box state each time it changes.
            Me.txtbox_Comments.WordWrap = True
        Else
            Me.txtbox_Comments.WordWrap = False
        End If
    End Sub

End Class
