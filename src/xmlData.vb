Imports System.Xml

Module xmlData
    Private mywriter As XmlTextWriter 'Read/Write Data
    ''' <summary>
    ''' One XmlDocument is shared by the readers, and each Load replaces whatever an earlier call
    ''' loaded.
    ''' </summary>
    Dim myreader As New XmlDocument ' For Loading Data

    Sub writexml(ByVal Title As String, ByVal Comments As String, ByVal Alarm As String, ByVal AlarmTime As String, _
                           ByVal AlarmDate As String, ByVal CreateDateTime As String, ByVal DoneDateTime As String, ByVal Priority As String, ByVal Status As String)
        ' Opening the writer on the file path truncates Data.xml at once, so tasks already saved
        ' are replaced by this single entry.
        mywriter = New XmlTextWriter(Application.StartupPath & "\Data.xml", Nothing)
        With mywriter
            .Indentation = 4
            .IndentChar = " "c
            .Formatting = Formatting.Indented

            .WriteStartDocument()
            .WriteComment("This Is A List of Things To Do")
            .WriteStartElement("ToDoList")
            .WriteStartElement("ToDo")
            .WriteElementString("Title", Title)
            .WriteElementString("Comments", Comments)
            .WriteElementString("Alarm", Alarm)
            .WriteElementString("AlarmTime", AlarmTime)
            .WriteElementString("AlarmDate", AlarmDate)
            .WriteElementString("CreateDateTime", CreateDateTime)
            .WriteElementString("DoneDateTime", DoneDateTime)
            .WriteElementString("Priority", Priority)
            .WriteElementString("Status", Status)
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndDocument()
        End With 'End With Structure
        mywriter.Flush()
        mywriter.Close() 'Stream Down
    End Sub


    Sub readxml()
        Try
            myreader.Load(Application.StartupPath & "\Data.xml") 'Open XMLFILE
        Catch ex As Exception
            Exit Sub
        End Try
        With myreader
            Dim nodetitle As XmlNodeList = .GetElementsByTagName("Title")
            Dim nodeComments As XmlNodeList = .GetElementsByTagName("Comments")
            Dim nodeAlarm As XmlNodeList = .GetElementsByTagName("Alarm")
            Dim nodeAlarmTime As XmlNodeList = .GetElementsByTagName("AlarmTime")
            Dim nodealarmdate As XmlNodeList = .GetElementsByTagName("AlarmDate")
            Dim nodeCreateDateTime As XmlNodeList = .GetElementsByTagName("CreateDateTime")
            Dim nodeDoneDateTime As XmlNodeList = .GetElementsByTagName("DoneDateTime")
            Dim nodePriority As XmlNodeList = .GetElementsByTagName("Priority")
            Dim nodeStatus As XmlNodeList = .GetElementsByTagName("Status")
        End With
    End Sub
    'Populate List
    Sub populateList(ByRef Lstv_ToDo As ListView, ByRef Lstv_Done As ListView)
        Try
            myreader.Load(Application.StartupPath & "\Data.xml") 'Open XMLFILE
        Catch ex As Exception
            ' A missing or malformed Data.xml leaves both views untouched.
            Exit Sub
        End Try
        With myreader
            Dim nodetitle As XmlNodeList = .GetElementsByTagName("Title")
            Dim nodeComments As XmlNodeList = .GetElementsByTagName("Comments")
            Dim nodeAlarm As XmlNodeList = .GetElementsByTagName("Alarm")
            Dim nodeAlarmTime As XmlNodeList = .GetElementsByTagName("AlarmTime")
            Dim nodealarmdate As XmlNodeList = .GetElementsByTagName("AlarmDate")
            Dim nodeCreateDateTime As XmlNodeList = .GetElementsByTagName("CreateDateTime")
            Dim nodeDoneDateTime As XmlNodeList = .GetElementsByTagName("DoneDateTime")
            Dim nodePriority As XmlNodeList = .GetElementsByTagName("Priority")
            Dim nodeStatus As XmlNodeList = .GetElementsByTagName("Status")
            Dim j As ListViewItem
            Dim i As Int16

            ' An empty file gives a count of 0, and the loop does not run. The Int16 counter
            ' overflows past 32,767 tasks.
            For i = 0 To nodetitle.Count - 1
                j = New ListViewItem()
                j.Text = nodetitle.Item(i).InnerText
                j.SubItems.Add(nodeComments.Item(i).InnerText)
                ' Only the exact text "Yes" counts as an alarm. With Yes, date d and time t,
                ' subitems 2 to 4 become Yes, d, t and the item uses image 1. Any other value
                ' gives No, Null, Null and image 0.
                If nodeAlarm.Item(i).InnerText = "Yes" Then
                    j.SubItems.Add(nodeAlarm.Item(i).InnerText)
                    j.SubItems.Add(nodealarmdate.Item(i).InnerText)
                    j.SubItems.Add(nodeAlarmTime.Item(i).InnerText)
                    j.ImageIndex = 1
                Else
                    j.SubItems.Add("No")
                    j.SubItems.Add("Null")
                    j.SubItems.Add("Null")
                    j.ImageIndex = 0
                End If
                j.SubItems.Add(nodeCreateDateTime.Item(i).InnerText)
                j.SubItems.Add(nodeDoneDateTime.Item(i).InnerText)
                j.SubItems.Add(nodePriority.Item(i).InnerText)

                If nodeStatus.Item(i).InnerText = "ToDo" Then
                    Lstv_ToDo.Items.Add(j)
                ElseIf nodeStatus.Item(i).InnerText = "Done" Then
                    Lstv_Done.Items.Add(j)
                End If
                j = Nothing
            Next
        End With
    End Sub
    'Write Data From List
    Sub writexml(ByRef Lstv_ToDo As ListView, ByRef Lstv_Done As ListView)
        ' The lists are written to memory first and Data.xml is replaced only once every item is
        ' written, so a failure leaves the saved tasks as they were; the user is told of it.
        Dim buffer As New IO.MemoryStream
        Try
            mywriter = New XmlTextWriter(buffer, Nothing)
            With mywriter
                .Indentation = 4
                .IndentChar = " "c
                .Formatting = Formatting.Indented

                .WriteStartDocument()
                .WriteComment("This Is A List of Things To Do")
                .WriteStartElement("ToDoList")

                ' The Int16 counters overflow on a view holding more than 32,767 items.
                Dim i, u As Int16

                'Lists loop, checks each type, writes respectively

                'ToDo Write
                For i = 0 To Lstv_ToDo.Items.Count - 1
                    .WriteStartElement("ToDo")

                    .WriteElementString("Title", Lstv_ToDo.Items(i).SubItems(0).Text)
                    .WriteElementString("Comments", Lstv_ToDo.Items(i).SubItems(1).Text)
                    .WriteElementString("Alarm", Lstv_ToDo.Items(i).SubItems(2).Text)
                    ' Subitem 3 is saved as AlarmDate and subitem 4 as AlarmTime, the same order
                    ' in which populateList puts them back.
                    .WriteElementString("AlarmDate", Lstv_ToDo.Items(i).SubItems(3).Text)
                    .WriteElementString("AlarmTime", Lstv_ToDo.Items(i).SubItems(4).Text)
                    .WriteElementString("CreateDateTime", Lstv_ToDo.Items(i).SubItems(5).Text)
                    .WriteElementString("DoneDateTime", Lstv_ToDo.Items(i).SubItems(6).Text)
                    .WriteElementString("Priority", Lstv_ToDo.Items(i).SubItems(7).Text)
                    ' Status comes from which view is being written, not from the item, so moving
                    ' an item between views is what changes its saved state.
                    .WriteElementString("Status", "ToDo")

                    .WriteEndElement()
                Next
                'Done Write
                For u = 0 To Lstv_Done.Items.Count - 1
                    .WriteStartElement("ToDo")

                    .WriteElementString("Title", Lstv_Done.Items(u).SubItems(0).Text)
                    .WriteElementString("Comments", Lstv_Done.Items(u).SubItems(1).Text)
                    .WriteElementString("Alarm", Lstv_Done.Items(u).SubItems(2).Text)
                    .WriteElementString("AlarmDate", Lstv_Done.Items(u).SubItems(3).Text)
                    .WriteElementString("AlarmTime", Lstv_Done.Items(u).SubItems(4).Text)
                    .WriteElementString("CreateDateTime", Lstv_Done.Items(u).SubItems(5).Text)
                    .WriteElementString("DoneDateTime", Lstv_Done.Items(u).SubItems(6).Text)
                    .WriteElementString("Priority", Lstv_Done.Items(u).SubItems(7).Text)
                    .WriteElementString("Status", "Done")

                    .WriteEndElement()
                Next
                .WriteEndElement()
                .WriteEndDocument()
            End With 'End With Structure
            mywriter.Flush()
            ' Flush runs first so the buffer holds the complete document; WriteAllBytes then
            ' creates or overwrites Data.xml in one call.
            IO.File.WriteAllBytes(Application.StartupPath & "\Data.xml", buffer.ToArray())
            mywriter.Close() 'Stream Down
        Catch ex As Exception
            MsgBox("Unable to save the task list. " + ex.Message, MsgBoxStyle.Exclamation, "e-Task")
        End Try
    End Sub

End Module
