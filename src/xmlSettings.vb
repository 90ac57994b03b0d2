' Saves and restores application settings through Settings.xml in the startup folder, with
' GlobalSettings as the in-memory copy that both directions share. writexml turns each
' GlobalSettings member into one child of a Settings root. readxml reads the first element of each
' name back into the same member and reports success as a Boolean. Element names must match on
' both sides, because a name changed in only one routine makes the next load fail.
Imports System.Xml

Module xmlSettings
    Private mywriter As XmlTextWriter 'Read/Write Data
    ''' <summary>
    ''' This XmlDocument is separate from the one in xmlData, and each Load replaces its previous
    ''' content.
    ''' </summary>
    Dim myreader As New XmlDocument ' For Loading Data


    Sub writexml()
        ' The file is replaced on every save, once every setting is written to memory; a save
        ' that fails leaves the file as it was and tells the user.
        Dim buffer As New IO.MemoryStream
        Try
            mywriter = New XmlTextWriter(buffer, Nothing)
            With mywriter
                .Indentation = 4
                .IndentChar = " "c
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteComment("These are Application Settings")
                .WriteStartElement("Settings")
                .WriteElementString("Left", GlobalSettings.Left)
                .WriteElementString("Top", GlobalSettings.Top)
                .WriteElementString("Width", GlobalSettings.Width)
                .WriteElementString("Height", GlobalSettings.Height)
                .WriteElementString("State", GlobalSettings.state)
                .WriteElementString("PlaySound", GlobalSettings.PlaySnd)
                .WriteElementString("SoundFile", GlobalSettings.SoundFile)
                .WriteElementString("PopupWindow", GlobalSettings.PopupWindow)
                .WriteElementString("AlwaysOnTop", GlobalSettings.AlwaysOnTop)
                .WriteElementString("MinOnStart", GlobalSettings.MinOnStart)
                .WriteElementString("LoadOnStart", GlobalSettings.LoadOnstart)
                .WriteElementString("LogoPath", GlobalSettings.LogoPath)
                .WriteEndElement()
                .WriteEndDocument()
            End With 'End With Structure
            mywriter.Flush()
            ' The buffer is complete only after the root is closed and the writer flushed, so the
            ' file is written here and not earlier.
            IO.File.WriteAllBytes(Application.StartupPath & "\Settings.xml", buffer.ToArray())
            mywriter.Close() 'Stream Down
        Catch ex As Exception
            MsgBox("Unable to save the settings. " + ex.Message, MsgBoxStyle.Exclamation, "e-Task")
        End Try
    End Sub
    Function readxml() As Boolean
        Try
            ' Any failure here returns False: a missing or malformed file, or a setting element
            ' that is absent, so that index 0 gives Nothing and reading its InnerText throws.
            ' Members assigned before the failure keep their new values. For example, a file with
            ' Left and Top but no Width updates Left and Top and then returns False.
            myreader.Load(Application.StartupPath & "\Settings.xml") 'Open XMLFILE
            With myreader
                Dim nodeleft As XmlNodeList = .GetElementsByTagName("Left")
                Dim nodeTop As XmlNodeList = .GetElementsByTagName("Top")
                Dim nodeWidth As XmlNodeList = .GetElementsByTagName("Width")
                Dim nodeheight As XmlNodeList = .GetElementsByTagName("Height")
                Dim nodestate As XmlNodeList = .GetElementsByTagName("State")
                Dim nodeplaySnd As XmlNodeList = .GetElementsByTagName("PlaySound")
                Dim nodesoundFile As XmlNodeList = .GetElementsByTagName("SoundFile")
                Dim nodePopupWindow As XmlNodeList = .GetElementsByTagName("PopupWindow")
                Dim nodeAlwaysOnTop As XmlNodeList = .GetElementsByTagName("AlwaysOnTop")
                Dim nodeMinOnStart As XmlNodeList = .GetElementsByTagName("MinOnStart")
                Dim nodeLoadOnStart As XmlNodeList = .GetElementsByTagName("LoadOnStart")
                Dim nodeLogoPath As XmlNodeList = .GetElementsByTagName("LogoPath")
                ' Only the first element of each name is read, so later duplicates in the file
                ' have no effect.
                GlobalSettings.Left = nodeleft(0).InnerText
                GlobalSettings.Top = nodeTop(0).InnerText
                GlobalSettings.Width = nodeWidth(0).InnerText
                GlobalSettings.Height = nodeheight(0).InnerText
                GlobalSettings.state = nodestate(0).InnerText
                GlobalSettings.PlaySnd = nodeplaySnd(0).InnerText
                GlobalSettings.SoundFile = nodesoundFile(0).InnerText
                GlobalSettings.PopupWindow = nodePopupWindow(0).InnerText
                GlobalSettings.AlwaysOnTop = nodeAlwaysOnTop(0).InnerText
                GlobalSettings.MinOnStart = nodeMinOnStart(0).InnerText
                GlobalSettings.LoadOnstart = nodeLoadOnStart(0).InnerText
                GlobalSettings.LogoPath = nodeLogoPath.Item(0).InnerText

            End With
            ' True is reached only after all twelve settings have been assigned.
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
End Module
