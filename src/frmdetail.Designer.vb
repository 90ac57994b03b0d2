Partial Class frmDetail
    Inherits System.Windows.Forms.Form

    '窗体重写 dispose 以清除组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ' 注意: 以下过程是 Windows 窗体设计器所必需的
    ' 可以使用 Windows 窗体设计器修改它。  
    ' 不要用包含在组件中的代码编辑器修改它。
    Public WithEvents txtbox_Title As System.Windows.Forms.TextBox
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Public WithEvents chkbox_WordWrap As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents lblcomments As System.Windows.Forms.Label
    Public WithEvents txtbox_Comments As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtbox_Done_Time As System.Windows.Forms.TextBox
    Public WithEvents txtbox_Create_Time As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDetail))
        Me.txtbox_Title = New System.Windows.Forms.TextBox
        Me.lbltitle = New System.Windows.Forms.Label
        Me.chkbox_WordWrap = New System.Windows.Forms.CheckBox
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.btn_OK = New System.Windows.Forms.Button
        Me.lblcomments = New System.Windows.Forms.Label
        Me.txtbox_Comments = New System.Windows.Forms.TextBox
        Me.txtbox_Done_Time = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtbox_Create_Time = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtbox_Title
        '
        Me.txtbox_Title.Location = New System.Drawing.Point(96, 64)
        Me.txtbox_Title.MaxLength = 255
        Me.txtbox_Title.Name = "txtbox_Title"
        Me.txtbox_Title.ReadOnly = True
        Me.txtbox_Title.Size = New System.Drawing.Size(224, 20)
        Me.txtbox_Title.TabIndex = 10
        Me.txtbox_Title.Text = ""
        '
        'lbltitle
        '
        Me.lbltitle.Location = New System.Drawing.Point(48, 64)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(40, 23)
        Me.lbltitle.TabIndex = 9
        Me.lbltitle.Text = "Title:"
        '
        'chkbox_WordWrap
        '
        Me.chkbox_WordWrap.Checked = True
        Me.chkbox_WordWrap.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbox_WordWrap.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkbox_WordWrap.Location = New System.Drawing.Point(8, 176)
        Me.chkbox_WordWrap.Name = "chkbox_WordWrap"
        Me.chkbox_WordWrap.Size = New System.Drawing.Size(80, 24)
        Me.chkbox_WordWrap.TabIndex = 13
        Me.chkbox_WordWrap.Text = "Word Wrap"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Location = New System.Drawing.Point(244, 208)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.TabIndex = 17
        Me.btn_Cancel.Text = "&Cancel"
        '
        'btn_OK
        '
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_OK.Location = New System.Drawing.Point(164, 208)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.TabIndex = 16
        Me.btn_OK.Text = "O&K"
        '
        'lblcomments
        '
        Me.lblcomments.Location = New System.Drawing.Point(24, 88)
        Me.lblcomments.Name = "lblcomments"
        Me.lblcomments.Size = New System.Drawing.Size(64, 23)
        Me.lblcomments.TabIndex = 12
        Me.lblcomments.Text = "Comments:"
        '
        'txtbox_Comments
        '
        Me.txtbox_Comments.Location = New System.Drawing.Point(96, 88)
        Me.txtbox_Comments.MaxLength = 255
        Me.txtbox_Comments.Multiline = True
        Me.txtbox_Comments.Name = "txtbox_Comments"
        Me.txtbox_Comments.ReadOnly = True
        Me.txtbox_Comments.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtbox_Comments.Size = New System.Drawing.Size(224, 112)
        Me.txtbox_Comments.TabIndex = 11
        Me.txtbox_Comments.Text = ""
        '
        'txtbox_Done_Time
        '
        Me.txtbox_Done_Time.Location = New System.Drawing.Point(96, 40)
        Me.txtbox_Done_Time.MaxLength = 255
        Me.txtbox_Done_Time.Name = "txtbox_Done_Time"
        Me.txtbox_Done_Time.ReadOnly = True
        Me.txtbox_Done_Time.Size = New System.Drawing.Size(224, 20)
        Me.txtbox_Done_Time.TabIndex = 19
        Me.txtbox_Done_Time.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Done Time:"
        '
        'txtbox_Create_Time
        '
        Me.txtbox_Create_Time.Location = New System.Drawing.Point(96, 16)
        Me.txtbox_Create_Time.MaxLength = 255
        Me.txtbox_Create_Time.Name = "txtbox_Create_Time"
        Me.txtbox_Create_Time.ReadOnly = True
        Me.txtbox_Create_Time.Size = New System.Drawing.Size(224, 20)
        Me.txtbox_Create_Time.TabIndex = 21
        Me.txtbox_Create_Time.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Create Time:"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(1, 232)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(328, 16)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "(C) Copyright 2005, Fabrikam Works Inc."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(330, 248)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtbox_Create_Time)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtbox_Done_Time)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtbox_Title)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.chkbox_WordWrap)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.lblcomments)
        Me.Controls.Add(Me.txtbox_Comments)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Detail"
        Me.ResumeLayout(False)

    End Sub

End Class
