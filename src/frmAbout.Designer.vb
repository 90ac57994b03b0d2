Partial Class frmAbout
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pb_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents Link1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Link2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_Version As System.Windows.Forms.Label
    Friend WithEvents lbl_CopyRight As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.pb_Logo = New System.Windows.Forms.PictureBox
        Me.Link1 = New System.Windows.Forms.LinkLabel
        Me.Link2 = New System.Windows.Forms.LinkLabel
        Me.lbl_Version = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl_CopyRight = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pb_Logo
        '
        Me.pb_Logo.Image = CType(resources.GetObject("pb_Logo.Image"), System.Drawing.Image)
        Me.pb_Logo.Location = New System.Drawing.Point(8, 8)
        Me.pb_Logo.Name = "pb_Logo"
        Me.pb_Logo.Size = New System.Drawing.Size(96, 48)
        Me.pb_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Logo.TabIndex = 0
        Me.pb_Logo.TabStop = False
        '
        'Link1
        '
        Me.Link1.Location = New System.Drawing.Point(16, 96)
        Me.Link1.Name = "Link1"
        Me.Link1.Size = New System.Drawing.Size(216, 16)
        Me.Link1.TabIndex = 1
        Me.Link1.TabStop = True
        Me.Link1.Text = "Mailto: software@sample-vendor.example"
        Me.Link1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Link2
        '
        Me.Link2.Location = New System.Drawing.Point(16, 112)
        Me.Link2.Name = "Link2"
        Me.Link2.Size = New System.Drawing.Size(216, 16)
        Me.Link2.TabIndex = 2
        Me.Link2.TabStop = True
        Me.Link2.Text = "http:\\www.sample-vendor.example"
        Me.Link2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Version
        '
        Me.lbl_Version.Location = New System.Drawing.Point(104, 40)
        Me.lbl_Version.Name = "lbl_Version"
        Me.lbl_Version.Size = New System.Drawing.Size(120, 16)
        Me.lbl_Version.TabIndex = 3
        Me.lbl_Version.Text = "e-Task - Version 1.1.0"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pb_Logo)
        Me.GroupBox1.Controls.Add(Me.lbl_Version)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 64)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'lbl_CopyRight
        '
        Me.lbl_CopyRight.Location = New System.Drawing.Point(4, 72)
        Me.lbl_CopyRight.Name = "lbl_CopyRight"
        Me.lbl_CopyRight.Size = New System.Drawing.Size(240, 16)
        Me.lbl_CopyRight.TabIndex = 5
        Me.lbl_CopyRight.Text = "(c) Copy Right 2005, Sample Vendor, ltd."
        Me.lbl_CopyRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(250, 136)
        Me.Controls.Add(Me.lbl_CopyRight)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Link2)
        Me.Controls.Add(Me.Link1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
