<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegisteration
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRegisteration))
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.OFDialog_Sound = New System.Windows.Forms.OpenFileDialog
        Me.lblProduct_Id = New System.Windows.Forms.TextBox
        Me.txtboxInfo = New System.Windows.Forms.TextBox
        Me.panel_register = New System.Windows.Forms.Panel
        Me.Key2 = New System.Windows.Forms.TextBox
        Me.Key1 = New System.Windows.Forms.TextBox
        Me.Key4 = New System.Windows.Forms.TextBox
        Me.Key3 = New System.Windows.Forms.TextBox
        Me.Key5 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btn_OK = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.panel_register.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Cancel.Location = New System.Drawing.Point(216, 256)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.TabIndex = 13
        Me.btn_Cancel.Text = "&Cancel"
        '
        'OFDialog_Sound
        '
        Me.OFDialog_Sound.Filter = "Wave Files|*.wav"
        Me.OFDialog_Sound.RestoreDirectory = True
        Me.OFDialog_Sound.Title = "Select a Audio Wave File"
        '
        'lblProduct_Id
        '
        Me.lblProduct_Id.BackColor = System.Drawing.Color.AntiqueWhite
        Me.lblProduct_Id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProduct_Id.Location = New System.Drawing.Point(8, 176)
        Me.lblProduct_Id.Name = "lblProduct_Id"
        Me.lblProduct_Id.ReadOnly = True
        Me.lblProduct_Id.Size = New System.Drawing.Size(280, 20)
        Me.lblProduct_Id.TabIndex = 1
        Me.lblProduct_Id.TabStop = False
        Me.lblProduct_Id.Text = ""
        '
        'txtboxInfo
        '
        Me.txtboxInfo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtboxInfo.Location = New System.Drawing.Point(8, 56)
        Me.txtboxInfo.Multiline = True
        Me.txtboxInfo.Name = "txtboxInfo"
        Me.txtboxInfo.ReadOnly = True
        Me.txtboxInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtboxInfo.Size = New System.Drawing.Size(280, 112)
        Me.txtboxInfo.TabIndex = 0
        Me.txtboxInfo.TabStop = False
        Me.txtboxInfo.Text = ""
        '
        'panel_register
        '
        Me.panel_register.Controls.Add(Me.Key2)
        Me.panel_register.Controls.Add(Me.Key1)
        Me.panel_register.Controls.Add(Me.Key4)
        Me.panel_register.Controls.Add(Me.Key3)
        Me.panel_register.Controls.Add(Me.Key5)
        Me.panel_register.Location = New System.Drawing.Point(6, 216)
        Me.panel_register.Name = "panel_register"
        Me.panel_register.Size = New System.Drawing.Size(288, 32)
        Me.panel_register.TabIndex = 11
        '
        'Key2
        '
        Me.Key2.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Key2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Key2.Location = New System.Drawing.Point(64, 8)
        Me.Key2.MaxLength = 5
        Me.Key2.Name = "Key2"
        Me.Key2.Size = New System.Drawing.Size(48, 20)
        Me.Key2.TabIndex = 18
        Me.Key2.Text = ""
        '
        'Key1
        '
        Me.Key1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Key1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Key1.Location = New System.Drawing.Point(8, 8)
        Me.Key1.MaxLength = 5
        Me.Key1.Name = "Key1"
        Me.Key1.Size = New System.Drawing.Size(48, 20)
        Me.Key1.TabIndex = 17
        Me.Key1.Text = ""
        '
        'Key4
        '
        Me.Key4.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Key4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Key4.Location = New System.Drawing.Point(176, 8)
        Me.Key4.MaxLength = 5
        Me.Key4.Name = "Key4"
        Me.Key4.Size = New System.Drawing.Size(48, 20)
        Me.Key4.TabIndex = 20
        Me.Key4.Text = ""
        '
        'Key3
        '
        Me.Key3.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Key3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Key3.Location = New System.Drawing.Point(120, 8)
        Me.Key3.MaxLength = 5
        Me.Key3.Name = "Key3"
        Me.Key3.Size = New System.Drawing.Size(48, 20)
        Me.Key3.TabIndex = 19
        Me.Key3.Text = ""
        '
        'Key5
        '
        Me.Key5.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Key5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Key5.Location = New System.Drawing.Point(232, 8)
        Me.Key5.MaxLength = 5
        Me.Key5.Name = "Key5"
        Me.Key5.Size = New System.Drawing.Size(48, 20)
        Me.Key5.TabIndex = 21
        Me.Key5.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Enter Unlock Key"
        '
        'btn_OK
        '
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_OK.Location = New System.Drawing.Point(136, 256)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.TabIndex = 12
        Me.btn_OK.Text = "O&K"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(80, 48)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(104, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "e-Task   Ver 1.1.0"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(104, 26)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(184, 16)
        Me.LinkLabel1.TabIndex = 16
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http:\\www.fabrikamworks.example"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(-11, 282)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(328, 16)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "(C) Copyright 2005, Fabrikam Works, ltd."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmRegisteration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(306, 296)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.txtboxInfo)
        Me.Controls.Add(Me.lblProduct_Id)
        Me.Controls.Add(Me.panel_register)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(312, 328)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(312, 328)
        Me.Name = "frmRegisteration"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "e-Task Registration"
        Me.panel_register.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents OFDialog_Sound As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblProduct_Id As System.Windows.Forms.TextBox
    Friend WithEvents panel_register As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Key1 As System.Windows.Forms.TextBox
    Friend WithEvents Key2 As System.Windows.Forms.TextBox
    Friend WithEvents Key3 As System.Windows.Forms.TextBox
    Friend WithEvents Key4 As System.Windows.Forms.TextBox
    Friend WithEvents Key5 As System.Windows.Forms.TextBox
    Friend WithEvents txtboxInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
