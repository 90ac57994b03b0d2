Option Explicit On 

Partial Class frmAddTask
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents lblcomments As System.Windows.Forms.Label
    Friend WithEvents gbox_Reminder As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Public WithEvents txtbox_Title As System.Windows.Forms.TextBox
    Public WithEvents txtbox_Comments As System.Windows.Forms.TextBox
    Public WithEvents chkbox_Remind As System.Windows.Forms.CheckBox
    Public WithEvents chkbox_WordWrap As System.Windows.Forms.CheckBox
    Public WithEvents dtp_Time As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddTask))
        Me.lbltitle = New System.Windows.Forms.Label
        Me.txtbox_Title = New System.Windows.Forms.TextBox
        Me.txtbox_Comments = New System.Windows.Forms.TextBox
        Me.lblcomments = New System.Windows.Forms.Label
        Me.gbox_Reminder = New System.Windows.Forms.GroupBox
        Me.dtp_Time = New System.Windows.Forms.DateTimePicker
        Me.dtp_Date = New System.Windows.Forms.DateTimePicker
        Me.chkbox_Remind = New System.Windows.Forms.CheckBox
        Me.chkbox_WordWrap = New System.Windows.Forms.CheckBox
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.btn_OK = New System.Windows.Forms.Button
        Me.cmbPriority = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.gbox_Reminder.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbltitle
        '
        Me.lbltitle.Location = New System.Drawing.Point(56, 8)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(40, 23)
        Me.lbltitle.TabIndex = 0
        Me.lbltitle.Text = "Title:"
        '
        'txtbox_Title
        '
        Me.txtbox_Title.Location = New System.Drawing.Point(104, 8)
        Me.txtbox_Title.MaxLength = 255
        Me.txtbox_Title.Name = "txtbox_Title"
        Me.txtbox_Title.Size = New System.Drawing.Size(224, 20)
        Me.txtbox_Title.TabIndex = 1
        Me.txtbox_Title.Text = ""
        '
        'txtbox_Comments
        '
        Me.txtbox_Comments.Location = New System.Drawing.Point(104, 32)
        Me.txtbox_Comments.MaxLength = 255
        Me.txtbox_Comments.Multiline = True
        Me.txtbox_Comments.Name = "txtbox_Comments"
        Me.txtbox_Comments.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtbox_Comments.Size = New System.Drawing.Size(224, 112)
        Me.txtbox_Comments.TabIndex = 2
        Me.txtbox_Comments.Text = ""
        '
        'lblcomments
        '
        Me.lblcomments.Location = New System.Drawing.Point(32, 32)
        Me.lblcomments.Name = "lblcomments"
        Me.lblcomments.Size = New System.Drawing.Size(64, 23)
        Me.lblcomments.TabIndex = 3
        Me.lblcomments.Text = "Comments:"
        '
        'gbox_Reminder
        '
        Me.gbox_Reminder.Controls.Add(Me.dtp_Time)
        Me.gbox_Reminder.Controls.Add(Me.dtp_Date)
        Me.gbox_Reminder.Location = New System.Drawing.Point(8, 176)
        Me.gbox_Reminder.Name = "gbox_Reminder"
        Me.gbox_Reminder.Size = New System.Drawing.Size(320, 48)
        Me.gbox_Reminder.TabIndex = 4
        Me.gbox_Reminder.TabStop = False
        '
        'dtp_Time
        '
        Me.dtp_Time.CalendarMonthBackground = System.Drawing.Color.Lavender
        Me.dtp_Time.Enabled = False
        Me.dtp_Time.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtp_Time.Location = New System.Drawing.Point(192, 16)
        Me.dtp_Time.Name = "dtp_Time"
        Me.dtp_Time.ShowUpDown = True
        Me.dtp_Time.Size = New System.Drawing.Size(112, 20)
        Me.dtp_Time.TabIndex = 6
        Me.dtp_Time.Value = New Date(2005, 11, 11, 10, 19, 25, 0)
        '
        'dtp_Date
        '
        Me.dtp_Date.CalendarMonthBackground = System.Drawing.Color.Lavender
        Me.dtp_Date.Enabled = False
        Me.dtp_Date.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Date.Location = New System.Drawing.Point(16, 16)
        Me.dtp_Date.Name = "dtp_Date"
        Me.dtp_Date.Size = New System.Drawing.Size(144, 20)
        Me.dtp_Date.TabIndex = 5
        '
        'chkbox_Remind
        '
        Me.chkbox_Remind.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkbox_Remind.Location = New System.Drawing.Point(16, 168)
        Me.chkbox_Remind.Name = "chkbox_Remind"
        Me.chkbox_Remind.TabIndex = 4
        Me.chkbox_Remind.Text = "Remind Me At:"
        '
        'chkbox_WordWrap
        '
        Me.chkbox_WordWrap.Checked = True
        Me.chkbox_WordWrap.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbox_WordWrap.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkbox_WordWrap.Location = New System.Drawing.Point(16, 120)
        Me.chkbox_WordWrap.Name = "chkbox_WordWrap"
        Me.chkbox_WordWrap.Size = New System.Drawing.Size(80, 24)
        Me.chkbox_WordWrap.TabIndex = 3
        Me.chkbox_WordWrap.Text = "Word Wrap"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Location = New System.Drawing.Point(252, 228)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.TabIndex = 8
        Me.btn_Cancel.Text = "&Cancel"
        '
        'btn_OK
        '
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_OK.Location = New System.Drawing.Point(172, 228)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.TabIndex = 7
        Me.btn_OK.Text = "O&K"
        '
        'cmbPriority
        '
        Me.cmbPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.cmbPriority.Location = New System.Drawing.Point(208, 152)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Size = New System.Drawing.Size(121, 21)
        Me.cmbPriority.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(161, 156)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Priority"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(8, 254)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(328, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "(C) Copyright 2005, Example Software, ltd."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAddTask
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(338, 272)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbPriority)
        Me.Controls.Add(Me.txtbox_Title)
        Me.Controls.Add(Me.txtbox_Comments)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.chkbox_Remind)
        Me.Controls.Add(Me.chkbox_WordWrap)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.lblcomments)
        Me.Controls.Add(Me.gbox_Reminder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddTask"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Task"
        Me.gbox_Reminder.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
