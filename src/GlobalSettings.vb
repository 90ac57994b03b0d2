Module GlobalSettings
    Public Left As Short
    Public Top As Short
    Public Width As Short
    Public Height As Short
    Public state As Byte
    Public PlaySnd As String
    Public SoundFile As String
    Public PopupWindow As String
    Public AlwaysOnTop As String
    Public MinOnStart As String
    Public LoadOnstart As String
    Public LogoPath As String
    ''' <summary>
    ''' Reads Settings.xml; where that fails (first start, broken file) the defaults are set and
    ''' saved, and the negative Left makes save place the window.
    ''' </summary>
    Sub Load(ByRef ctrl As Form)
        If xmlSettings.readxml() = False Then
            Left = -1
            state = 0
            PlaySnd = "Yes"
            SoundFile = ""
            PopupWindow = "Yes"
            AlwaysOnTop = "True"
            MinOnStart = "No"
            LoadOnstart = "No"
            LogoPath = "Default"
            save(ctrl)
        End If
    End Sub
    Sub save(ByRef ctrl As Form)
        If (Left < 0 Or Top < 0) Then
            Width = 180
            Height = 352
            Top = Screen.GetWorkingArea(ctrl).Height - Height
            Left = Screen.GetWorkingArea(ctrl).Width - Width
        End If
        If LogoPath = "" Then LogoPath = "Default"

        xmlSettings.writexml()
    End Sub
End Module
