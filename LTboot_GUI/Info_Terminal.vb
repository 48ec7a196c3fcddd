''' <summary>
''' Shows timestamped messages in the GUI terminal list and can clear it. A message appears only
''' when its priority is at most InfoLevel, so at the default level 1 only level-1 messages show.
''' </summary>
Module Info_Terminal

    Public InfoLevel As UInt16 = INFO_LEVEL_1
    Public Const INFO_LEVEL_1 As UInt16 = 1
    Public Const INFO_LEVEL_2 As UInt16 = 2
    Public Const INFO_LEVEL_3 As UInt16 = 3

    Public Const INFO_NEW_COMMAND_DELIMITER As String = "----------------------------------------------------------------" & vbCrLf


    Public Sub AppendInfoTerminal(ByVal Info As String, ByVal Priority As UInt16)

        If Priority <= InfoLevel Then
            GUI.ListBox_Terminal.Items.Add(Microsoft.VisualBasic.Right(DateTime.Now.ToString(), 8) & ":   " & Info)
            GUI.ListBox_Terminal.SelectedIndex = GUI.ListBox_Terminal.Items.Count - 1
        End If

    End Sub

    Public Sub FlashInfoTerminal()
        GUI.ListBox_Terminal.Items.Clear()
    End Sub

End Module
