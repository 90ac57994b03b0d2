Imports Microsoft.Win32

''' <summary>
''' Drives frmSettings, the logo picture box, Help and About through the toolbar and the tray menu.
''' </summary>
Public Class SettingsTests
    Inherits Job

    ''' <summary>
    ''' Reads the current user's Run value named e-Task, which is Nothing while the value is absent.
    ''' </summary>
    Private Function RunValue() As Object
        Return Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("e-Task")
    End Function

    <Fact>
    Public Sub SettingsOkStoresEveryBoxAndTheRunValueCancelStoresNothing()
        ' Creates the Run key so that RunValue's OpenSubKey finds a key to read.
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        Dim main As frmMain = Start()
        Dim sound As String = Path.Combine(Folder, "ding.wav")
        Dim shown As Boolean() = Nothing
        ' Records the boxes before changing them; on a fresh machine PlaySound, Popup and OnTop
        ' start checked.
        Answer(Of frmSettings)(Sub(f)
                                   shown = {f.chkbox_Playsound.Checked, f.chkbox_Popup.Checked, f.chkbox_OnTop.Checked, f.chkbox_Load.Checked, f.chkbox_Min.Checked}
                                   f.TabControl1.SelectedTab = f.tb_Reminder
                                   ' Queued before Browse, so the file dialog is answered with
                                   ' ding.wav once it opens.
                                   AnswerFile("Select a Audio Wave File", sound)
                                   f.cmdBrowse.PerformClick()
                                   ' Play sounds the chosen file at once, and that is the only
                                   ' played file checked below.
                                   f.cmdPlay.PerformClick()
                                   f.chkbox_Popup.Checked = False
                                   f.chkbox_OnTop.Checked = False
                                   f.chkbox_Load.Checked = True
                                   ' OK writes Settings.xml and adds the Run value.
                                   f.btn_OK.PerformClick()
                               End Sub)
        Press(main.Controls_General, "Settings")
        Assert.Equal({True, True, True, False, False}, shown)
        PumpUntil(Function() Played().Any())
        Assert.Equal({"played-22050.raw"}, Played())
        Assert.True(xmlSettings.readxml())
        ' AlwaysOnTop is kept as True or False, while the other settings are Yes or No.
        Assert.Equal({"Yes", sound, "No", "False", "Yes", "No"}, {GlobalSettings.PlaySnd, GlobalSettings.SoundFile, GlobalSettings.PopupWindow, GlobalSettings.AlwaysOnTop, GlobalSettings.LoadOnstart, GlobalSettings.MinOnStart})
        Assert.Equal(Application.ExecutablePath, RunValue())

        ' Taken after the first OK, so Cancel must leave the file exactly as it was.
        Dim before As String = File.ReadAllText(Path.Combine(Folder, "Settings.xml"))
        Answer(Of frmSettings)(Sub(f)
                                   f.chkbox_Load.Checked = False
                                   f.chkbox_Playsound.Checked = False
                                   f.btn_Cancel.PerformClick()
                               End Sub)
        Press(main.Controls_General, "Settings")
        Assert.Equal(before, File.ReadAllText(Path.Combine(Folder, "Settings.xml")))
        ' Cancel also leaves the settings in memory unchanged.
        Assert.Equal("Yes", GlobalSettings.PlaySnd)

        Answer(Of frmSettings)(Sub(f)
                                   f.chkbox_Load.Checked = False
                                   f.btn_OK.PerformClick()
                               End Sub)
        Press(main.Controls_General, "Settings")
        ' Unchecking load-on-start and pressing OK removes the Run value.
        Assert.Null(RunValue())
    End Sub

    <Fact>
    Public Sub ClickingTheLogoTakesAnImageAndKeepsItsPath()
        Dim logo As String = Path.Combine(Folder, "logo.bmp")
        ' An 8 by 4 image, so its size shows that this file is the one loaded.
        Using picture As New Bitmap(8, 4)
            picture.Save(logo, Imaging.ImageFormat.Bmp)
        End Using
        Dim main As frmMain = Start()
        AnswerFile("Select Image for your Logo", logo)
        ' Clicking the logo opens the image dialog answered above.
        Raise(main.pb_Logo, "OnClick", EventArgs.Empty)
        Assert.Equal(New Size(8, 4), main.pb_Logo.Image.Size)
        ' Closing writes the logo path to Settings.xml, which is read back below.
        main.Close()
        Assert.True(xmlSettings.readxml())
        Assert.Equal(logo, GlobalSettings.LogoPath)
    End Sub

    <Fact>
    Public Sub HelpThatCannotOpenShowsTheErrorOnTheToolbarAndTheTray()
        Dim main As frmMain = Start()
        Dim said As New List(Of String)
        ' Help from the toolbar reports failure with a MsgBox, while the tray's Help item uses
        ' frmMessagebox.
        AnswerMsgBox("OK", said)
        Press(main.Controls_General, "Help")
        Dim trayMessage As String = Nothing
        Answer(Of frmMessagebox)(Sub(f)
                                     trayMessage = f.lbl_Message.Text
                                     f.btn_OK.PerformClick()
                                 End Sub)
        main.MenuItem5.PerformClick()
        ' Exactly one MsgBox came, from the toolbar.
        Assert.Single(said)
        Assert.Equal("Unable to Load Help File.", trayMessage)
    End Sub

    <Fact>
    Public Sub AboutOpensFromTheToolbarAndTheTray()
        Dim main As frmMain = Start()
        Dim links As New List(Of String)
        ' Opens About once from each place, and each answer closes the form after reading its
        ' link.
        For Each open As Action In {Sub() Press(main.Controls_General, "About"), Sub() main.MenuItem4.PerformClick()}
            Answer(Of frmAbout)(Sub(f)
                                    links.Add(f.Link1.Text)
                                    f.Close()
                                End Sub)
            open()
        Next
        Assert.Equal({"Mailto: software@sample-vendor.example", "Mailto: software@sample-vendor.example"}, links)
    End Sub

End Class
