''' <summary>
''' Sends the masked box's text as the unlock password via BootloaderCommands.bootloader and logs
''' it; any exception goes to TimeOutError. Either button closes the dialog.
''' </summary>
Public Class Bootloader_Password

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button1.Click

        Try
            BootloaderCommands.bootloader.CommandUnlockBootloader(MaskedTextBox_Password.Text)
            AppendInfoTerminal("Unlock Password has been sent out.", INFO_LEVEL_1)
        Catch ex As Exception
            TimeOutError()
        End Try

        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
