Partial Class frmSettings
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tb_General As System.Windows.Forms.TabPage
    Friend WithEvents tb_Reminder As System.Windows.Forms.TabPage
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkbox_Load As System.Windows.Forms.CheckBox
    Friend WithEvents chkbox_OnTop As System.Windows.Forms.CheckBox
    Friend WithEvents chkbox_Min As System.Windows.Forms.CheckBox
    Friend WithEvents chkbox_Popup As System.Windows.Forms.CheckBox
    Friend WithEvents chkbox_Playsound As System.Windows.Forms.CheckBox
    Friend WithEvents txtboxsound As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents cmdPlay As System.Windows.Forms.Button
    Friend WithEvents OFDialog_Sound As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tb_Register As System.Windows.Forms.TabPage
    Friend WithEvents txtboxInfo As System.Windows.Forms.TextBox
    Friend WithEvents lblProduct_Id As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents panel_register As System.Windows.Forms.Panel
    Friend WithEvents Panel_Registered As System.Windows.Forms.Panel
    Friend WithEvents lblRegistered_Key As System.Windows.Forms.TextBox
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents Key2 As System.Windows.Forms.TextBox
    Friend WithEvents Key1 As System.Windows.Forms.TextBox
    Friend WithEvents Key4 As System.Windows.Forms.TextBox
    Friend WithEvents Key3 As System.Windows.Forms.TextBox
    Friend WithEvents Key5 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSettings))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tb_General = New System.Windows.Forms.TabPage
        Me.chkbox_Load = New System.Windows.Forms.CheckBox
        Me.chkbox_OnTop = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkbox_Min = New System.Windows.Forms.CheckBox
        Me.tb_Reminder = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkbox_Popup = New System.Windows.Forms.CheckBox
        Me.chkbox_Playsound = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtboxsound = New System.Windows.Forms.TextBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.cmdPlay = New System.Windows.Forms.Button
        Me.tb_Register = New System.Windows.Forms.TabPage
        Me.lblProduct_Id = New System.Windows.Forms.TextBox
        Me.txtboxInfo = New System.Windows.Forms.TextBox
        Me.panel_register = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Key4 = New System.Windows.Forms.TextBox
        Me.Key3 = New System.Windows.Forms.TextBox
        Me.Key5 = New System.Windows.Forms.TextBox
        Me.Key2 = New System.Windows.Forms.TextBox
        Me.Key1 = New System.Windows.Forms.TextBox
        Me.cmdRegister = New System.Windows.Forms.Button
        Me.Panel_Registered = New System.Windows.Forms.Panel
        Me.lblRegistered_Key = New System.Windows.Forms.TextBox
        Me.btn_OK = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.OFDialog_Sound = New System.Windows.Forms.OpenFileDialog
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.tb_General.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tb_Reminder.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tb_Register.SuspendLayout()
        Me.panel_register.SuspendLayout()
        Me.Panel_Registered.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tb_General)
        Me.TabControl1.Controls.Add(Me.tb_Reminder)
        Me.TabControl1.Controls.Add(Me.tb_Register)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(304, 208)
        Me.TabControl1.TabIndex = 0
        '
        'tb_General
        '
        Me.tb_General.Controls.Add(Me.chkbox_Load)
        Me.tb_General.Controls.Add(Me.chkbox_OnTop)
        Me.tb_General.Controls.Add(Me.GroupBox1)
        Me.tb_General.Location = New System.Drawing.Point(4, 22)
        Me.tb_General.Name = "tb_General"
        Me.tb_General.Size = New System.Drawing.Size(296, 182)
        Me.tb_General.TabIndex = 0
        Me.tb_General.Text = "General"
        '
        'chkbox_Load
        '
        Me.chkbox_Load.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkbox_Load.Location = New System.Drawing.Point(32, 16)
        Me.chkbox_Load.Name = "chkbox_Load"
        Me.chkbox_Load.Size = New System.Drawing.Size(144, 24)
        Me.chkbox_Load.TabIndex = 3
        Me.chkbox_Load.Text = "Load e-ToDo at Startup"
        '
        'chkbox_OnTop
        '
        Me.chkbox_OnTop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkbox_OnTop.Location = New System.Drawing.Point(24, 96)
        Me.chkbox_OnTop.Name = "chkbox_OnTop"
        Me.chkbox_OnTop.Size = New System.Drawing.Size(136, 16)
        Me.chkbox_OnTop.TabIndex = 1
        Me.chkbox_OnTop.Text = "Always on the Top"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkbox_Min)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 64)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chkbox_Min
        '
        Me.chkbox_Min.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkbox_Min.Location = New System.Drawing.Point(32, 20)
        Me.chkbox_Min.Name = "chkbox_Min"
        Me.chkbox_Min.Size = New System.Drawing.Size(128, 24)
        Me.chkbox_Min.TabIndex = 4
        Me.chkbox_Min.Text = "Minimize at Startup"
        '
        'tb_Reminder
        '
        Me.tb_Reminder.Controls.Add(Me.GroupBox2)
        Me.tb_Reminder.Location = New System.Drawing.Point(4, 22)
        Me.tb_Reminder.Name = "tb_Reminder"
        Me.tb_Reminder.Size = New System.Drawing.Size(296, 182)
        Me.tb_Reminder.TabIndex = 1
        Me.tb_Reminder.Text = "Reminder"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkbox_Popup)
        Me.GroupBox2.Controls.Add(Me.chkbox_Playsound)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtboxsound)
        Me.GroupBox2.Controls.Add(Me.cmdBrowse)
        Me.GroupBox2.Controls.Add(Me.cmdPlay)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 112)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Notification"
        '
        'chkbox_Popup
        '
        Me.chkbox_Popup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkbox_Popup.Location = New System.Drawing.Point(24, 24)
        Me.chkbox_Popup.Name = "chkbox_Popup"
        Me.chkbox_Popup.TabIndex = 1
        Me.chkbox_Popup.Text = "Popup Window"
        '
        'chkbox_Playsound
        '
        Me.chkbox_Playsound.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkbox_Playsound.Location = New System.Drawing.Point(24, 48)
        Me.chkbox_Playsound.Name = "chkbox_Playsound"
        Me.chkbox_Playsound.TabIndex = 2
        Me.chkbox_Playsound.Text = "Play Sound"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Song"
        '
        'txtboxsound
        '
        Me.txtboxsound.Location = New System.Drawing.Point(56, 80)
        Me.txtboxsound.Name = "txtboxsound"
        Me.txtboxsound.Size = New System.Drawing.Size(160, 20)
        Me.txtboxsound.TabIndex = 4
        Me.txtboxsound.Text = ""
        '
        'cmdBrowse
        '
        Me.cmdBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse.Location = New System.Drawing.Point(222, 80)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(24, 23)
        Me.cmdBrowse.TabIndex = 5
        Me.cmdBrowse.Text = "..."
        '
        'cmdPlay
        '
        Me.cmdPlay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlay.Location = New System.Drawing.Point(246, 80)
        Me.cmdPlay.Name = "cmdPlay"
        Me.cmdPlay.Size = New System.Drawing.Size(24, 23)
        Me.cmdPlay.TabIndex = 6
        Me.cmdPlay.Text = ">"
        '
        'tb_Register
        '
        Me.tb_Register.Controls.Add(Me.lblProduct_Id)
        Me.tb_Register.Controls.Add(Me.txtboxInfo)
        Me.tb_Register.Controls.Add(Me.panel_register)
        Me.tb_Register.Controls.Add(Me.Panel_Registered)
        Me.tb_Register.Location = New System.Drawing.Point(4, 22)
        Me.tb_Register.Name = "tb_Register"
        Me.tb_Register.Size = New System.Drawing.Size(296, 182)
        Me.tb_Register.TabIndex = 2
        Me.tb_Register.Text = "Registration"
        '
        'lblProduct_Id
        '
        Me.lblProduct_Id.BackColor = System.Drawing.Color.AntiqueWhite
        Me.lblProduct_Id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProduct_Id.Location = New System.Drawing.Point(8, 80)
        Me.lblProduct_Id.Name = "lblProduct_Id"
        Me.lblProduct_Id.ReadOnly = True
        Me.lblProduct_Id.Size = New System.Drawing.Size(280, 20)
        Me.lblProduct_Id.TabIndex = 1
        Me.lblProduct_Id.TabStop = False
        Me.lblProduct_Id.Text = ""
        '
        'txtboxInfo
        '
        Me.txtboxInfo.Location = New System.Drawing.Point(8, 8)
        Me.txtboxInfo.Multiline = True
        Me.txtboxInfo.Name = "txtboxInfo"
        Me.txtboxInfo.ReadOnly = True
        Me.txtboxInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtboxInfo.Size = New System.Drawing.Size(280, 64)
        Me.txtboxInfo.TabIndex = 0
        Me.txtboxInfo.TabStop = False
        Me.txtboxInfo.Text = ""
        '
        'panel_register
        '
        Me.panel_register.Controls.Add(Me.Label2)
        Me.panel_register.Controls.Add(Me.Key4)
        Me.panel_register.Controls.Add(Me.Key3)
        Me.panel_register.Controls.Add(Me.Key5)
        Me.panel_register.Controls.Add(Me.Key2)
        Me.panel_register.Controls.Add(Me.Key1)
        Me.panel_register.Controls.Add(Me.cmdRegister)
        Me.panel_register.Location = New System.Drawing.Point(5, 104)
        Me.panel_register.Name = "panel_register"
        Me.panel_register.Size = New System.Drawing.Size(288, 72)
        Me.panel_register.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Enter Key"
        '
        'Key4
        '
        Me.Key4.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Key4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Key4.Location = New System.Drawing.Point(176, 24)
        Me.Key4.MaxLength = 5
        Me.Key4.Name = "Key4"
        Me.Key4.Size = New System.Drawing.Size(48, 20)
        Me.Key4.TabIndex = 25
        Me.Key4.Text = ""
        '
        'Key3
        '
        Me.Key3.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Key3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Key3.Location = New System.Drawing.Point(120, 24)
        Me.Key3.MaxLength = 5
        Me.Key3.Name = "Key3"
        Me.Key3.Size = New System.Drawing.Size(48, 20)
        Me.Key3.TabIndex = 24
        Me.Key3.Text = ""
        '
        'Key5
        '
        Me.Key5.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Key5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Key5.Location = New System.Drawing.Point(232, 24)
        Me.Key5.MaxLength = 5
        Me.Key5.Name = "Key5"
        Me.Key5.Size = New System.Drawing.Size(48, 20)
        Me.Key5.TabIndex = 26
        Me.Key5.Text = ""
        '
        'Key2
        '
        Me.Key2.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Key2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Key2.Location = New System.Drawing.Point(64, 24)
        Me.Key2.MaxLength = 5
        Me.Key2.Name = "Key2"
        Me.Key2.Size = New System.Drawing.Size(48, 20)
        Me.Key2.TabIndex = 23
        Me.Key2.Text = ""
        '
        'Key1
        '
        Me.Key1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Key1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Key1.Location = New System.Drawing.Point(8, 24)
        Me.Key1.MaxLength = 5
        Me.Key1.Name = "Key1"
        Me.Key1.Size = New System.Drawing.Size(48, 20)
        Me.Key1.TabIndex = 22
        Me.Key1.Text = ""
        '
        'cmdRegister
        '
        Me.cmdRegister.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRegister.Location = New System.Drawing.Point(224, 48)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(56, 23)
        Me.cmdRegister.TabIndex = 2
        Me.cmdRegister.Text = "Register"
        '
        'Panel_Registered
        '
        Me.Panel_Registered.BackColor = System.Drawing.SystemColors.Control
        Me.Panel_Registered.Controls.Add(Me.lblRegistered_Key)
        Me.Panel_Registered.Location = New System.Drawing.Point(5, 104)
        Me.Panel_Registered.Name = "Panel_Registered"
        Me.Panel_Registered.Size = New System.Drawing.Size(288, 32)
        Me.Panel_Registered.TabIndex = 11
        '
        'lblRegistered_Key
        '
        Me.lblRegistered_Key.BackColor = System.Drawing.Color.AntiqueWhite
        Me.lblRegistered_Key.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRegistered_Key.Location = New System.Drawing.Point(4, 7)
        Me.lblRegistered_Key.Name = "lblRegistered_Key"
        Me.lblRegistered_Key.ReadOnly = True
        Me.lblRegistered_Key.Size = New System.Drawing.Size(280, 20)
        Me.lblRegistered_Key.TabIndex = 11
        Me.lblRegistered_Key.Text = ""
        '
        'btn_OK
        '
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_OK.Location = New System.Drawing.Point(149, 211)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.TabIndex = 9
        Me.btn_OK.Text = "&OK"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Location = New System.Drawing.Point(229, 211)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.TabIndex = 10
        Me.btn_Cancel.Text = "&Cancel"
        '
        'OFDialog_Sound
        '
        Me.OFDialog_Sound.Filter = "Wave Files|*.wav"
        Me.OFDialog_Sound.RestoreDirectory = True
        Me.OFDialog_Sound.Title = "Select a Audio Wave File"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(-7, 237)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(328, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "(C) Copyright 2005, Contoso Software."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(314, 256)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.tb_General.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tb_Reminder.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.tb_Register.ResumeLayout(False)
        Me.panel_register.ResumeLayout(False)
        Me.Panel_Registered.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
