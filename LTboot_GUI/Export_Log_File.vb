''' <summary>
''' Saves the terminal log as text. Every ListBox_Terminal line is joined with a line break and
''' written through file number 1 to the chosen path. Both filter choices write identical content,
''' and PrintLine adds one more line break at the end.
''' </summary>
Module Export_Log_File
    Public Sub ExportLogFile()
        With GUI
            .SaveFileDialog1.Filter = "Log File (*.log)|*.log |Text File (*.txt)|*.txt"
            If .SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            If .SaveFileDialog1.FileName <> "" Then
                FileOpen(1, .SaveFileDialog1.FileName, OpenMode.Output)

                Dim szCompleteText As String = ""
                Dim n As Integer

                ' Cancelling the dialog or leaving the name empty skips this, so no file is
                ' opened.
                For n = 0 To .ListBox_Terminal.Items.Count - 1
                    szCompleteText += .ListBox_Terminal.Items(n)
                    szCompleteText += vbNewLine
                Next
                If .SaveFileDialog1.FilterIndex = 1 Then

                    PrintLine(1, szCompleteText)

                End If
                If .SaveFileDialog1.FilterIndex = 2 Then
                    PrintLine(1, szCompleteText)

                End If

                FileClose(1)
            End If
        End With
    End Sub

End Module
