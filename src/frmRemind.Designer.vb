Partial Class frmRemind
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents txtbox_Title As System.Windows.Forms.TextBox
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Public WithEvents chkbox_WordWrap As System.Windows.Forms.CheckBox
    Friend WithEvents lblcomments As System.Windows.Forms.Label
    Public WithEvents txtbox_Comments As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtbox_Done_Time As System.Windows.Forms.TextBox
    Public WithEvents txtbox_Create_Time As System.Windows.Forms.TextBox
    Friend WithEvents cmbAddTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDoneIt As System.Windows.Forms.Button
    Friend WithEvents cmdKeepIt As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteIt As System.Windows.Forms.Button
    Friend WithEvents cmdRemindLater As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRemind))
        Me.txtbox_Title = New System.Windows.Forms.TextBox
        Me.lbltitle = New System.Windows.Forms.Label
        Me.chkbox_WordWrap = New System.Windows.Forms.CheckBox
        Me.lblcomments = New System.Windows.Forms.Label
        Me.txtbox_Comments = New System.Windows.Forms.TextBox
        Me.txtbox_Done_Time = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtbox_Create_Time = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdDoneIt = New System.Windows.Forms.Button
        Me.cmdKeepIt = New System.Windows.Forms.Button
        Me.cmdDeleteIt = New System.Windows.Forms.Button
        Me.cmdRemindLater = New System.Windows.Forms.Button
        Me.cmbAddTime = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtbox_Title
        '
        Me.txtbox_Title.Location = New System.Drawing.Point(96, 56)
        Me.txtbox_Title.MaxLength = 255
        Me.txtbox_Title.Name = "txtbox_Title"
        Me.txtbox_Title.ReadOnly = True
        Me.txtbox_Title.Size = New System.Drawing.Size(224, 20)
        Me.txtbox_Title.TabIndex = 10
        Me.txtbox_Title.Text = ""
        '
        'lbltitle
        '
        Me.lbltitle.Location = New System.Drawing.Point(48, 56)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(40, 23)
        Me.lbltitle.TabIndex = 9
        Me.lbltitle.Text = "Title:"
        '
        'chkbox_WordWrap
        '
        Me.chkbox_WordWrap.Checked = True
        Me.chkbox_WordWrap.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbox_WordWrap.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkbox_WordWrap.Location = New System.Drawing.Point(8, 168)
        Me.chkbox_WordWrap.Name = "chkbox_WordWrap"
        Me.chkbox_WordWrap.Size = New System.Drawing.Size(80, 24)
        Me.chkbox_WordWrap.TabIndex = 13
        Me.chkbox_WordWrap.Text = "Word Wrap"
        '
        'lblcomments
        '
        Me.lblcomments.Location = New System.Drawing.Point(24, 80)
        Me.lblcomments.Name = "lblcomments"
        Me.lblcomments.Size = New System.Drawing.Size(64, 23)
        Me.lblcomments.TabIndex = 12
        Me.lblcomments.Text = "Comments:"
        '
        'txtbox_Comments
        '
        Me.txtbox_Comments.Location = New System.Drawing.Point(96, 80)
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
        Me.txtbox_Done_Time.Location = New System.Drawing.Point(96, 32)
        Me.txtbox_Done_Time.MaxLength = 255
        Me.txtbox_Done_Time.Name = "txtbox_Done_Time"
        Me.txtbox_Done_Time.ReadOnly = True
        Me.txtbox_Done_Time.Size = New System.Drawing.Size(224, 20)
        Me.txtbox_Done_Time.TabIndex = 19
        Me.txtbox_Done_Time.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Done Time:"
        '
        'txtbox_Create_Time
        '
        Me.txtbox_Create_Time.Location = New System.Drawing.Point(96, 8)
        Me.txtbox_Create_Time.MaxLength = 255
        Me.txtbox_Create_Time.Name = "txtbox_Create_Time"
        Me.txtbox_Create_Time.ReadOnly = True
        Me.txtbox_Create_Time.Size = New System.Drawing.Size(224, 20)
        Me.txtbox_Create_Time.TabIndex = 21
        Me.txtbox_Create_Time.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Create Time:"
        '
        'cmdDoneIt
        '
        Me.cmdDoneIt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDoneIt.Location = New System.Drawing.Point(72, 200)
        Me.cmdDoneIt.Name = "cmdDoneIt"
        Me.cmdDoneIt.Size = New System.Drawing.Size(88, 23)
        Me.cmdDoneIt.TabIndex = 22
        Me.cmdDoneIt.Text = "Have done it!"
        '
        'cmdKeepIt
        '
        Me.cmdKeepIt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdKeepIt.Location = New System.Drawing.Point(168, 200)
        Me.cmdKeepIt.Name = "cmdKeepIt"
        Me.cmdKeepIt.Size = New System.Drawing.Size(72, 23)
        Me.cmdKeepIt.TabIndex = 23
        Me.cmdKeepIt.Text = "Keep it!"
        '
        'cmdDeleteIt
        '
        Me.cmdDeleteIt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDeleteIt.Location = New System.Drawing.Point(248, 200)
        Me.cmdDeleteIt.Name = "cmdDeleteIt"
        Me.cmdDeleteIt.Size = New System.Drawing.Size(72, 23)
        Me.cmdDeleteIt.TabIndex = 24
        Me.cmdDeleteIt.Text = "Delete it!"
        '
        'cmdRemindLater
        '
        Me.cmdRemindLater.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdRemindLater.Location = New System.Drawing.Point(8, 230)
        Me.cmdRemindLater.Name = "cmdRemindLater"
        Me.cmdRemindLater.Size = New System.Drawing.Size(152, 23)
        Me.cmdRemindLater.TabIndex = 25
        Me.cmdRemindLater.Text = "Remind me again in"
        '
        'cmbAddTime
        '
        Me.cmbAddTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAddTime.Items.AddRange(New Object() {"1 Minute", "5 Minutes", "10 Minutes", "30 Minutes", "1 Hour", "2 Hours", "5 Hours", "1 Day", "2 Days", "5 Days", "7 Days", "10 Days", "30 Days"})
        Me.cmbAddTime.Location = New System.Drawing.Point(168, 232)
        Me.cmbAddTime.Name = "cmbAddTime"
        Me.cmbAddTime.Size = New System.Drawing.Size(152, 21)
        Me.cmbAddTime.TabIndex = 26
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(1, 256)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(328, 16)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "(C) Copyright 2005, Contoso Corporation."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmRemind
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(330, 272)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbAddTime)
        Me.Controls.Add(Me.cmdRemindLater)
        Me.Controls.Add(Me.cmdDeleteIt)
        Me.Controls.Add(Me.cmdKeepIt)
        Me.Controls.Add(Me.cmdDoneIt)
        Me.Controls.Add(Me.txtbox_Create_Time)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtbox_Done_Time)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtbox_Title)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.chkbox_WordWrap)
        Me.Controls.Add(Me.lblcomments)
        Me.Controls.Add(Me.txtbox_Comments)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRemind"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reminder"
        Me.ResumeLayout(False)

    End Sub

End Class
