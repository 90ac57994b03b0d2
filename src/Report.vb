' Writes the rows of a ListView into an HTML report file, and later opens that file. CreateReport
' asks for a destination with a save dialog, builds the whole page as one string and writes it
' out. The chosen path stays in a module field, so ViewReport, called afterwards, can open it with
' the program registered for its type. Each row's subitems 5, 6, 0 and 1 become the Create Time,
' Done Time, Title and Comment columns.
Imports System.IO

Module Report

    Private filePath As String 'Storing Path here
    Function CreateReport(ByRef lstv As ListView, ByVal Message As String) As Boolean
        Try
            Dim saveDialog As New SaveFileDialog

            With saveDialog
                .Filter = "HTML | *.html"
                .DefaultExt = "html"
                .AddExtension = True
                .RestoreDirectory = True
                .Title = "Choose Location to Save this Report"
            End With

            'choosing location to save to, path stored for viewing the report later
            If saveDialog.ShowDialog = DialogResult.OK Then
                ' filePath is set only on OK, so a cancelled dialog leaves the path of the
                ' previous report for ViewReport.
                filePath = saveDialog.FileName()
                saveDialog.Dispose()
            Else
                saveDialog.Dispose()
                Return False
            End If

            'Checks if destination has a name and if there is the HTML extension
            If filePath.Substring(filePath.Length - 4, 4) = "html" Or filePath.Substring(filePath.Length - 3, 3) = "htm" Then
            Else
                ' Exit Function returns the default result, False. The test is case-sensitive:
                ' "a.html" and "a.htm" pass, while "a.HTML" fails. A path shorter than four
                ' characters makes Substring throw, which also ends in False.
                Exit Function
            End If


            ' File Creations
            Dim fs As New FileStream(filePath, FileMode.Create, FileAccess.Write)
            Dim sw As New StreamWriter(fs)

            ' String for new file
            Dim toWrite As String

            toWrite = "<html><body bgcolor=#FFFFFF>"
            toWrite += "<h1><font color=#0000FF>" & Message & "</font></h1>"
            toWrite += "<table width=100% border=0 cellspacing=1 cellpadding=5 bgcolor=#0000FF>" _
                & "<tr>" _
                & "<td> " _
                    & "<div align=center><b><font color=#FFFFFF>Create Time</font></b></div>" _
                & "</td>" _
                & "<td>" _
                    & "<div align=center><b><font color=#FFFFFF>Done Time</font></b></div>" _
                & "</td>" _
                & "<td> " _
                    & "<div align=center><b><font color=#FFFFFF>Title</font></b></div>" _
                & "</td>" _
                & "<td> " _
                    & "<div align=center><b><font color=#FFFFFF>Comment</font></b></div>" _
                & "</td>" _
            & "</tr>"
            Dim i As Integer
            For i = 0 To lstv.Items.Count - 1
                toWrite += "<tr bgcolor=#FFFFFF>"
                'Create Time
                toWrite += "<td>" & lstv.Items(i).SubItems(5).Text & "</td>"
                'Completion time
                If lstv.Items(i).SubItems(6).Text = "Null" Then
                    ' A done-time cell holding the literal text "Null" is shown as Not Done.
                    toWrite += "<td>" & "Not Done" & "</td>"
                Else
                    toWrite += "<td>" & lstv.Items(i).SubItems(6).Text & "</td>"
                End If
                'Title 
                toWrite += "<td>" & lstv.Items(i).SubItems(0).Text & "</td>"
                'comment 
                toWrite += "<td>" & lstv.Items(i).SubItems(1).Text & "</td>"

                toWrite += "</tr>"
            Next
            toWrite += "</table></body></html>"

            ' Write Contents to file and close it
            sw.WriteLine(toWrite)
            ' Closing the StreamWriter also closes the FileStream beneath it.
            sw.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function ViewReport()
        Try
            ' This repeats CreateReport's extension test. If no report has been saved, filePath is
            ' Nothing, Substring throws, and the empty Catch makes the call do nothing.
            If filePath.Substring(filePath.Length - 4, 4) = "html" Or filePath.Substring(filePath.Length - 3, 3) = "htm" Then
                System.Diagnostics.Process.Start(filePath)
            End If

        Catch ex As Exception
        End Try
    End Function

End Module
