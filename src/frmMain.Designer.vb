Partial Class frmMain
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

    Friend WithEvents tbb_Undo As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbb_Edit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbb_New As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbb_Edit2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbb_Done As System.Windows.Forms.ToolBarButton
    Friend WithEvents lstv_Done As System.Windows.Forms.ListView
    Friend WithEvents tbb_Delete2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lstv_ToDo As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pb_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Controls_ToDo As System.Windows.Forms.ToolBar
    Friend WithEvents tbb_Delete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbb_Save As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents Controls_Done As System.Windows.Forms.ToolBar
    Friend WithEvents tbb_Save2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents tbb_mDone As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbb_mToDo As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbb_About As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbb_Help As System.Windows.Forms.ToolBarButton
    Friend WithEvents getLogoDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tbb_Settings As System.Windows.Forms.ToolBarButton
    Friend WithEvents Controls_General As System.Windows.Forms.ToolBar
    Friend WithEvents tb_Seperator As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents col_Task_Done As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_ToDo As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbMenu As System.Windows.Forms.ToolBar
    Friend WithEvents systray_Menu As System.Windows.Forms.ContextMenu
    Friend WithEvents SysTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Alarm As System.Timers.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FlashIcon As System.Timers.Timer
    Friend WithEvents gb_ListHolder As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.lstv_ToDo = New System.Windows.Forms.ListView
        Me.col_ToDo = New System.Windows.Forms.ColumnHeader
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.lstv_Done = New System.Windows.Forms.ListView
        Me.col_Task_Done = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pb_Logo = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Controls_ToDo = New System.Windows.Forms.ToolBar
        Me.tbb_New = New System.Windows.Forms.ToolBarButton
        Me.tbb_Edit = New System.Windows.Forms.ToolBarButton
        Me.tbb_Done = New System.Windows.Forms.ToolBarButton
        Me.tbb_Delete = New System.Windows.Forms.ToolBarButton
        Me.tbb_Save = New System.Windows.Forms.ToolBarButton
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Controls_Done = New System.Windows.Forms.ToolBar
        Me.tbb_Undo = New System.Windows.Forms.ToolBarButton
        Me.tbb_Edit2 = New System.Windows.Forms.ToolBarButton
        Me.tbb_Delete2 = New System.Windows.Forms.ToolBarButton
        Me.tbb_Save2 = New System.Windows.Forms.ToolBarButton
        Me.tbMenu = New System.Windows.Forms.ToolBar
        Me.tbb_mToDo = New System.Windows.Forms.ToolBarButton
        Me.tb_Seperator = New System.Windows.Forms.ToolBarButton
        Me.tbb_mDone = New System.Windows.Forms.ToolBarButton
        Me.Controls_General = New System.Windows.Forms.ToolBar
        Me.tbb_Settings = New System.Windows.Forms.ToolBarButton
        Me.tbb_Help = New System.Windows.Forms.ToolBarButton
        Me.tbb_About = New System.Windows.Forms.ToolBarButton
        Me.SysTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.systray_Menu = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.Alarm = New System.Timers.Timer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.FlashIcon = New System.Timers.Timer
        Me.gb_ListHolder = New System.Windows.Forms.GroupBox
        Me.getLogoDialog = New System.Windows.Forms.OpenFileDialog
        CType(Me.Alarm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.FlashIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_ListHolder.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstv_ToDo
        '
        Me.lstv_ToDo.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lstv_ToDo.AutoArrange = False
        Me.lstv_ToDo.BackColor = System.Drawing.Color.Ivory
        Me.lstv_ToDo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_ToDo})
        Me.lstv_ToDo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstv_ToDo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstv_ToDo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstv_ToDo.LabelWrap = False
        Me.lstv_ToDo.Location = New System.Drawing.Point(3, 16)
        Me.lstv_ToDo.MultiSelect = False
        Me.lstv_ToDo.Name = "lstv_ToDo"
        Me.lstv_ToDo.Size = New System.Drawing.Size(166, 181)
        Me.lstv_ToDo.SmallImageList = Me.ImageList2
        Me.lstv_ToDo.TabIndex = 34
        Me.lstv_ToDo.View = System.Windows.Forms.View.Details
        '
        'col_ToDo
        '
        Me.col_ToDo.Width = 500
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'lstv_Done
        '
        Me.lstv_Done.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lstv_Done.AutoArrange = False
        Me.lstv_Done.BackColor = System.Drawing.Color.SeaShell
        Me.lstv_Done.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_Task_Done})
        Me.lstv_Done.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstv_Done.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstv_Done.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstv_Done.LabelWrap = False
        Me.lstv_Done.Location = New System.Drawing.Point(3, 16)
        Me.lstv_Done.MultiSelect = False
        Me.lstv_Done.Name = "lstv_Done"
        Me.lstv_Done.Size = New System.Drawing.Size(166, 181)
        Me.lstv_Done.SmallImageList = Me.ImageList2
        Me.lstv_Done.TabIndex = 35
        Me.lstv_Done.View = System.Windows.Forms.View.Details
        Me.lstv_Done.Visible = False
        '
        'col_Task_Done
        '
        Me.col_Task_Done.Width = 500
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pb_Logo
        '
        Me.pb_Logo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pb_Logo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pb_Logo.Image = CType(resources.GetObject("pb_Logo.Image"), System.Drawing.Image)
        Me.pb_Logo.Location = New System.Drawing.Point(0, 0)
        Me.pb_Logo.Name = "pb_Logo"
        Me.pb_Logo.Size = New System.Drawing.Size(81, 40)
        Me.pb_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Logo.TabIndex = 14
        Me.pb_Logo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pb_Logo, "Logo")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 250
        Me.ToolTip1.ShowAlways = True
        '
        'Controls_ToDo
        '
        Me.Controls_ToDo.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.Controls_ToDo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls_ToDo.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbb_New, Me.tbb_Edit, Me.tbb_Done, Me.tbb_Delete, Me.tbb_Save})
        Me.Controls_ToDo.ButtonSize = New System.Drawing.Size(20, 20)
        Me.Controls_ToDo.Divider = False
        Me.Controls_ToDo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls_ToDo.DropDownArrows = True
        Me.Controls_ToDo.ImageList = Me.ImageList3
        Me.Controls_ToDo.Location = New System.Drawing.Point(0, 0)
        Me.Controls_ToDo.Name = "Controls_ToDo"
        Me.Controls_ToDo.ShowToolTips = True
        Me.Controls_ToDo.Size = New System.Drawing.Size(172, 32)
        Me.Controls_ToDo.TabIndex = 34
        '
        'tbb_New
        '
        Me.tbb_New.ImageIndex = 5
        Me.tbb_New.ToolTipText = "New"
        '
        'tbb_Edit
        '
        Me.tbb_Edit.ImageIndex = 6
        Me.tbb_Edit.ToolTipText = "Edit"
        '
        'tbb_Done
        '
        Me.tbb_Done.ImageIndex = 4
        Me.tbb_Done.ToolTipText = "Done"
        '
        'tbb_Delete
        '
        Me.tbb_Delete.ImageIndex = 3
        Me.tbb_Delete.ToolTipText = "Delete"
        '
        'tbb_Save
        '
        Me.tbb_Save.ImageIndex = 0
        Me.tbb_Save.ToolTipText = "View Report"
        '
        'ImageList3
        '
        Me.ImageList3.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        '
        'Controls_Done
        '
        Me.Controls_Done.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.Controls_Done.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls_Done.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbb_Undo, Me.tbb_Edit2, Me.tbb_Delete2, Me.tbb_Save2})
        Me.Controls_Done.ButtonSize = New System.Drawing.Size(20, 20)
        Me.Controls_Done.Divider = False
        Me.Controls_Done.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls_Done.DropDownArrows = True
        Me.Controls_Done.ImageList = Me.ImageList3
        Me.Controls_Done.Location = New System.Drawing.Point(0, 0)
        Me.Controls_Done.Name = "Controls_Done"
        Me.Controls_Done.ShowToolTips = True
        Me.Controls_Done.Size = New System.Drawing.Size(172, 32)
        Me.Controls_Done.TabIndex = 35
        '
        'tbb_Undo
        '
        Me.tbb_Undo.ImageIndex = 8
        Me.tbb_Undo.ToolTipText = "Restore"
        '
        'tbb_Edit2
        '
        Me.tbb_Edit2.ImageIndex = 6
        Me.tbb_Edit2.ToolTipText = "Detail"
        '
        'tbb_Delete2
        '
        Me.tbb_Delete2.ImageIndex = 3
        Me.tbb_Delete2.ToolTipText = "Delete"
        '
        'tbb_Save2
        '
        Me.tbb_Save2.ImageIndex = 0
        Me.tbb_Save2.ToolTipText = "View Report"
        '
        'tbMenu
        '
        Me.tbMenu.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbMenu.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbb_mToDo, Me.tb_Seperator, Me.tbb_mDone})
        Me.tbMenu.Divider = False
        Me.tbMenu.DropDownArrows = True
        Me.tbMenu.ImageList = Me.ImageList1
        Me.tbMenu.Location = New System.Drawing.Point(0, 0)
        Me.tbMenu.Name = "tbMenu"
        Me.tbMenu.ShowToolTips = True
        Me.tbMenu.Size = New System.Drawing.Size(172, 30)
        Me.tbMenu.TabIndex = 36
        Me.tbMenu.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbb_mToDo
        '
        Me.tbb_mToDo.ImageIndex = 0
        Me.tbb_mToDo.Pushed = True
        Me.tbb_mToDo.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbb_mToDo.Text = "ToDo"
        Me.tbb_mToDo.ToolTipText = "ToDo"
        '
        'tb_Seperator
        '
        Me.tb_Seperator.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbb_mDone
        '
        Me.tbb_mDone.ImageIndex = 1
        Me.tbb_mDone.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbb_mDone.Text = "Done"
        Me.tbb_mDone.ToolTipText = "Done"
        '
        'Controls_General
        '
        Me.Controls_General.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.Controls_General.AutoSize = False
        Me.Controls_General.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbb_Settings, Me.tbb_Help, Me.tbb_About})
        Me.Controls_General.ButtonSize = New System.Drawing.Size(20, 20)
        Me.Controls_General.Divider = False
        Me.Controls_General.Dock = System.Windows.Forms.DockStyle.Right
        Me.Controls_General.DropDownArrows = True
        Me.Controls_General.ImageList = Me.ImageList1
        Me.Controls_General.Location = New System.Drawing.Point(84, 0)
        Me.Controls_General.Name = "Controls_General"
        Me.Controls_General.ShowToolTips = True
        Me.Controls_General.Size = New System.Drawing.Size(88, 40)
        Me.Controls_General.TabIndex = 37
        '
        'tbb_Settings
        '
        Me.tbb_Settings.ImageIndex = 2
        Me.tbb_Settings.ToolTipText = "Settings"
        '
        'tbb_Help
        '
        Me.tbb_Help.ImageIndex = 3
        Me.tbb_Help.ToolTipText = "Help"
        '
        'tbb_About
        '
        Me.tbb_About.ImageIndex = 4
        Me.tbb_About.ToolTipText = "About"
        '
        'SysTray
        '
        Me.SysTray.ContextMenu = Me.systray_Menu
        Me.SysTray.Icon = CType(resources.GetObject("SysTray.Icon"), System.Drawing.Icon)
        Me.SysTray.Text = "e-Task"
        '
        'systray_Menu
        '
        Me.systray_Menu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem8, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem7, Me.MenuItem6})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "&New"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "Minimi&ze"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "&Maximize"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "&About"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 5
        Me.MenuItem5.Text = "&Help"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 6
        Me.MenuItem7.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 7
        Me.MenuItem6.Text = "&Exit"
        '
        'Alarm
        '
        Me.Alarm.Enabled = True
        Me.Alarm.Interval = 500
        Me.Alarm.SynchronizingObject = Me
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_Logo)
        Me.Panel1.Controls.Add(Me.Controls_General)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 262)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(172, 40)
        Me.Panel1.TabIndex = 39
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Controls_ToDo)
        Me.Panel2.Controls.Add(Me.Controls_Done)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 230)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(172, 30)
        Me.Panel2.TabIndex = 38
        '
        'FlashIcon
        '
        Me.FlashIcon.Interval = 500
        Me.FlashIcon.SynchronizingObject = Me
        '
        'gb_ListHolder
        '
        Me.gb_ListHolder.Controls.Add(Me.lstv_ToDo)
        Me.gb_ListHolder.Controls.Add(Me.lstv_Done)
        Me.gb_ListHolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gb_ListHolder.Location = New System.Drawing.Point(0, 30)
        Me.gb_ListHolder.Name = "gb_ListHolder"
        Me.gb_ListHolder.Size = New System.Drawing.Size(172, 200)
        Me.gb_ListHolder.TabIndex = 40
        Me.gb_ListHolder.TabStop = False
        '
        'getLogoDialog
        '
        Me.getLogoDialog.Filter = "All Images|*.bmp;*.jpg;*.gif|BMP Files|*.bmp|JPEG Images|*.jpg|GIF Files|*.gif"
        Me.getLogoDialog.RestoreDirectory = True
        Me.getLogoDialog.Title = "Select Image for your Logo"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(172, 302)
        Me.Controls.Add(Me.gb_ListHolder)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(180, 0)
        Me.Name = "frmMain"
        Me.Opacity = 0
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "E-Task"
        Me.ToolTip1.SetToolTip(Me, "E-Task Version 1.1.0")
        Me.TopMost = True
        CType(Me.Alarm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.FlashIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_ListHolder.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
