''' <summary>
''' Lets the user pick memory regions of the active device to erase. Loading switches the main GUI
''' to its first tab, unchecks all four boxes and enables each only when Import_Device.active_device
''' reports that region as "ENABLED"; checking configuration memory pops a warning. The erase button
''' logs a delimiter, shows the password dialog when the active bootloader's Password equals
''' BOOT_ENABLED, resets the progress bar and checks the device; a failed check logs and returns,
''' leaving the window open. Otherwise it erases checked regions in the order program, EEPROM,
''' configuration, ID. Any exception goes to TimeOutError, then the window closes.
''' </summary>
Public Class EraseSelectionWindow

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub EraseSelectionWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GUI.TabControl.SelectTab(0)

        CheckBox_EraseProgramMemory.Checked = False
        CheckBox_EraseEEPROMMemory.Checked = False
        CheckBox_EraseConfigurationMemory.Checked = False
        CheckBox_EraseIDMemory.Checked = False

        'If Active Device has Program Memory
        If Import_Device.active_device.ProgramMemoryEnable <> "ENABLED" Then
            CheckBox_EraseProgramMemory.Enabled = False
        Else
            CheckBox_EraseProgramMemory.Enabled = True
        End If

        'If Active Device has EEPROM Memory
        If Import_Device.active_device.EEPROMMemoryEnable <> "ENABLED" Then
            CheckBox_EraseEEPROMMemory.Enabled = False
        Else
            CheckBox_EraseEEPROMMemory.Enabled = True
        End If

        'If Active Device has Configuration Memory
        If Import_Device.active_device.ConfigurationMemoryEnable <> "ENABLED" Then
            CheckBox_EraseConfigurationMemory.Enabled = False
        Else
            CheckBox_EraseConfigurationMemory.Enabled = True
        End If

        'If Active Device has ID Memory
        If Import_Device.active_device.IDMemoryEnable <> "ENABLED" Then
            CheckBox_EraseIDMemory.Enabled = False
        Else
            CheckBox_EraseIDMemory.Enabled = True
        End If
    End Sub

    Private Sub CheckBox_EraseConfigurationMemory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_EraseConfigurationMemory.CheckedChanged
        If CheckBox_EraseConfigurationMemory.Checked = True Then
            MsgBox("Erasing the configuration memory may create problems to the bootloader and application.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            AppendInfoTerminal(INFO_NEW_COMMAND_DELIMITER, INFO_LEVEL_1)

            If Import_Bootloader_Info.active_bootloader.Password = BOOT_ENABLED Then
                AppendInfoTerminal("The Bootloader requires a password.", INFO_LEVEL_1)
                Bootloader_Password.ShowDialog()
            End If

            'Set progress bar to zero position
            GUI.ProgressBar1.Value = 0

            If Send_Command_CheckDevice() = True Then
                AppendInfoTerminal("Device Check: PASSED", INFO_LEVEL_1)
            Else
                AppendInfoTerminal("Device Check: FAILED", INFO_LEVEL_1)
                AppendInfoTerminal("The deivice is not matching. Erase process aborted.", INFO_LEVEL_2)
                Exit Sub
            End If

            If CheckBox_EraseProgramMemory.Checked = True Then
                Send_Command_EraseProgramMemory()
            End If

            If CheckBox_EraseEEPROMMemory.Checked = True Then
                Send_Command_EraseEEPROMMemory()
            End If

            If CheckBox_EraseConfigurationMemory.Checked = True Then
                Send_Command_EraseConfigurationMemory()
            End If

            If CheckBox_EraseIDMemory.Checked = True Then
                Send_Command_EraseIDMemory()
            End If
        Catch ex As Exception
            TimeOutError()
        End Try

        Me.Close()
    End Sub

    Private Sub CheckBox_EraseIDMemory_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_EraseIDMemory.CheckedChanged

    End Sub
End Class
