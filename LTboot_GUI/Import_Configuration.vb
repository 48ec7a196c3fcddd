' Keeps the form's start-up choices in startup.inf through the shared GUI_conf object.
' ImportConfiguration reads the file and restores the device and bootloader list texts, the device
' address and eight check boxes. UpdateParameters works the other way: it writes each check box as
' ENABLED or DISABLED and stores the names of the active device and bootloader. Those two names
' come from active_device and active_bootloader rather than from the list texts, so they reflect
' the last selection that was actually applied.
Imports config.CyvoLia

Module Import_Configuration
    ''' <summary>
    ''' Value written for a checked box and compared against on load, so it must stay equal to what
    ''' earlier runs saved in startup.inf.
    ''' </summary>
    Public Const SETTING_ENABLED As String = "ENABLED"
    Public Const SETTING_DISABLED As String = "DISABLED"
    Public Const SETTING_LAST_LOADED_DEVICE As String = "LAST_LOADED_DEVICE"
    Public Const SETTING_LAST_USED_BOOTLOADER As String = "LAST_USED_BOOTLOADER"
    Public Const SETTING_DEVICE_ADDRESS As String = "DEVICE_ADDRESS"

    Public Const SETTING_ERASE_FLASH_BEFORE_PROGRAMMING As String = "ERASE_FLASH_BEFORE_PROGRAMMING"
    Public Const SETTING_ERASE_EEPROM_BEFORE_PROGRAMMING As String = "ERASE_EEPROM_BEFORE_PROGRAMMING"
    Public Const SETTING_ERASE_ID_MEMORY_BEFORE_PROGRAMMING As String = "ERASE_ID_MEMORY_BEFORE_PROGRAMMING"
    Public Const SETTING_CHECK_MEMORY_AFTER_PROGRAMMING As String = "CHECK_MEMORY_AFTER_PROGRAMMING"

    Public Const SETTING_ENABLE_FLASH_PROGRAMMING As String = "ENABLE_FLASH_PROGRAMMING"
    Public Const SETTING_ENABLE_EEPROM_PROGRAMMING As String = "ENABLE_EEPROM_PROGRAMMING"
    Public Const SETTING_ENABLE_ID_PROGRAMMING As String = "ENABLE_ID_PROGRAMMING"
    Public Const SETTING_ENABLE_CONFIGURATION_PROGRAMMING As String = "ENABLE_CONFIGURATION_PROGRAMMING"

    Public Const CONFIGURATION_PATH As String = ""
    Public Const CONFIGURATION_FILE As String = "startup.inf"

    ''' <summary>
    ''' Holds the startup.inf settings. ImportConfiguration reads the file into it, and the Update
    ''' methods change its values through UpdateParameter.
    ''' </summary>
    Public GUI_conf As New settings(CONFIGURATION_FILE)

    Public Sub ImportConfiguration()
        Dim Param As settings.Parameter
        GUI_conf.ReadParameters()

        'Load last used device
        Param = GUI_conf.GetParameter(SETTING_LAST_LOADED_DEVICE)
        ' Only sets the list text; the device itself is not applied until SetActiveDevice reads
        ' this text.
        GUI.ComboBox_Device.Text = Param.Value

        'Load last used bootloader type
        Param = GUI_conf.GetParameter(SETTING_LAST_USED_BOOTLOADER)
        ' Likewise only the text; SetActiveBootloader later looks up the matching group from it.
        GUI.ComboBox_BootloaderTypes.Text = Param.Value

        'Load device address if configured
        Param = GUI_conf.GetParameter(SETTING_DEVICE_ADDRESS)
        ' ShowBootloaderInfo assigns this box from active_bootloader, so a bootloader applied
        ' after this call replaces the restored address. None of the Update methods in this module
        ' write this key.
        GUI.TextBox_Device_Address.Text = Param.Value

        Param = GUI_conf.GetParameter(SETTING_ENABLE_FLASH_PROGRAMMING)
        ' An exact match with ENABLED checks the box and any other stored value leaves it
        ' unchecked. The seven blocks below follow the same rule.
        If Param.Value = SETTING_ENABLED Then
            GUI.CheckBox_Enable_Flash_Programming.Checked = True
        Else
            GUI.CheckBox_Enable_Flash_Programming.Checked = False
        End If

        Param = GUI_conf.GetParameter(SETTING_ENABLE_EEPROM_PROGRAMMING)
        If Param.Value = SETTING_ENABLED Then
            GUI.CheckBox_Enable_EEPROM_Programming.Checked = True
        Else
            GUI.CheckBox_Enable_EEPROM_Programming.Checked = False
        End If

        Param = GUI_conf.GetParameter(SETTING_ENABLE_ID_PROGRAMMING)
        If Param.Value = SETTING_ENABLED Then
            GUI.CheckBox_Enable_ID_Programming.Checked = True
        Else
            GUI.CheckBox_Enable_ID_Programming.Checked = False
        End If

        Param = GUI_conf.GetParameter(SETTING_ENABLE_CONFIGURATION_PROGRAMMING)
        If Param.Value = SETTING_ENABLED Then
            GUI.CheckBox_Enable_Configuration_Programming.Checked = True
        Else
            GUI.CheckBox_Enable_Configuration_Programming.Checked = False
        End If

        Param = GUI_conf.GetParameter(SETTING_ERASE_FLASH_BEFORE_PROGRAMMING)
        If Param.Value = SETTING_ENABLED Then
            GUI.CheckBox_Erase_Flash_before_Programming.Checked = True
        Else
            GUI.CheckBox_Erase_Flash_before_Programming.Checked = False
        End If

        Param = GUI_conf.GetParameter(SETTING_ERASE_EEPROM_BEFORE_PROGRAMMING)
        If Param.Value = SETTING_ENABLED Then
            GUI.CheckBox_Erase_EEPROM_before_Programming.Checked = True
        Else
            GUI.CheckBox_Erase_EEPROM_before_Programming.Checked = False
        End If

        Param = GUI_conf.GetParameter(SETTING_ERASE_ID_MEMORY_BEFORE_PROGRAMMING)
        If Param.Value = SETTING_ENABLED Then
            GUI.CheckBox_Erase_ID_Memory_before_Programming.Checked = True
        Else
            GUI.CheckBox_Erase_ID_Memory_before_Programming.Checked = False
        End If

        Param = GUI_conf.GetParameter(SETTING_CHECK_MEMORY_AFTER_PROGRAMMING)
        If Param.Value = SETTING_ENABLED Then
            ' ShowBootloaderInfo may later clear and lock this box when the chosen bootloader has
            ' readback disabled.
            GUI.CheckBox_Check_Memory_After_Programming.Checked = True
        Else
            GUI.CheckBox_Check_Memory_After_Programming.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Writes the current form state into GUI_conf. Each helper writes only its own key, so the
    ''' order of these calls does not change which values end up stored.
    ''' </summary>
    Public Sub UpdateParameters()
        AppendInfoTerminal("Updating start-up configuration... ", INFO_LEVEL_1)

        UpdateCheckMemoryAfterProgramming()

        UpdateEraseIDMemoryBeforeProgramming()
        UpdateEraseEEPROMBeforeProgramming()
        UpdateEraseFlashBeforeProgramming()

        UpdateEnableFlashProgramming()
        UpdateEnableEEPROMProgramming()
        UpdateEnableIDProgramming()
        UpdateEnableConfigurationProgramming()


        UpdateLastLoadedDevice()
        UpdateLastUsedBootloader()
    End Sub

    Public Sub UpdateCheckMemoryAfterProgramming()
        ' Every check box helper below follows this pattern: checked stores ENABLED and unchecked
        ' stores DISABLED, the two values ImportConfiguration understands.
        If (GUI.CheckBox_Check_Memory_After_Programming.Checked = True) Then
            GUI_conf.UpdateParameter(SETTING_CHECK_MEMORY_AFTER_PROGRAMMING, SETTING_ENABLED)
        Else
            GUI_conf.UpdateParameter(SETTING_CHECK_MEMORY_AFTER_PROGRAMMING, SETTING_DISABLED)
        End If
    End Sub

    Public Sub UpdateEraseIDMemoryBeforeProgramming()
        If (GUI.CheckBox_Erase_ID_Memory_before_Programming.Checked = True) Then
            GUI_conf.UpdateParameter(SETTING_ERASE_ID_MEMORY_BEFORE_PROGRAMMING, SETTING_ENABLED)
        Else
            GUI_conf.UpdateParameter(SETTING_ERASE_ID_MEMORY_BEFORE_PROGRAMMING, SETTING_DISABLED)
        End If
    End Sub

    Public Sub UpdateEraseEEPROMBeforeProgramming()
        If (GUI.CheckBox_Erase_EEPROM_before_Programming.Checked = True) Then
            GUI_conf.UpdateParameter(SETTING_ERASE_EEPROM_BEFORE_PROGRAMMING, SETTING_ENABLED)
        Else
            GUI_conf.UpdateParameter(SETTING_ERASE_EEPROM_BEFORE_PROGRAMMING, SETTING_DISABLED)
        End If
    End Sub

    Public Sub UpdateEraseFlashBeforeProgramming()
        If (GUI.CheckBox_Erase_Flash_before_Programming.Checked = True) Then
            GUI_conf.UpdateParameter(SETTING_ERASE_FLASH_BEFORE_PROGRAMMING, SETTING_ENABLED)
        Else
            GUI_conf.UpdateParameter(SETTING_ERASE_FLASH_BEFORE_PROGRAMMING, SETTING_DISABLED)
        End If
    End Sub

    Public Sub UpdateEnableFlashProgramming()
        If (GUI.CheckBox_Enable_Flash_Programming.Checked = True) Then
            GUI_conf.UpdateParameter(SETTING_ENABLE_FLASH_PROGRAMMING, SETTING_ENABLED)
        Else
            GUI_conf.UpdateParameter(SETTING_ENABLE_FLASH_PROGRAMMING, SETTING_DISABLED)
        End If
    End Sub

    Public Sub UpdateEnableEEPROMProgramming()
        If (GUI.CheckBox_Enable_EEPROM_Programming.Checked = True) Then
            GUI_conf.UpdateParameter(SETTING_ENABLE_EEPROM_PROGRAMMING, SETTING_ENABLED)
        Else
            GUI_conf.UpdateParameter(SETTING_ENABLE_EEPROM_PROGRAMMING, SETTING_DISABLED)
        End If
    End Sub

    Public Sub UpdateEnableIDProgramming()
        If (GUI.CheckBox_Enable_ID_Programming.Checked = True) Then
            GUI_conf.UpdateParameter(SETTING_ENABLE_ID_PROGRAMMING, SETTING_ENABLED)
        Else
            GUI_conf.UpdateParameter(SETTING_ENABLE_ID_PROGRAMMING, SETTING_DISABLED)
        End If
    End Sub

    Public Sub UpdateEnableConfigurationProgramming()
        If (GUI.CheckBox_Enable_Configuration_Programming.Checked = True) Then
            GUI_conf.UpdateParameter(SETTING_ENABLE_CONFIGURATION_PROGRAMMING, SETTING_ENABLED)
        Else
            GUI_conf.UpdateParameter(SETTING_ENABLE_CONFIGURATION_PROGRAMMING, SETTING_DISABLED)
        End If
    End Sub

    Public Sub UpdateLastLoadedDevice()
        ' Stores the part number of the device last applied by SetActiveDevice, not the list text,
        ' so a selection that was never applied is not saved.
        GUI_conf.UpdateParameter(SETTING_LAST_LOADED_DEVICE, active_device.PN)
    End Sub

    Public Sub UpdateLastUsedBootloader()
        ' Stores the TYPE value that SetActiveBootloader copied into active_bootloader.
        GUI_conf.UpdateParameter(SETTING_LAST_USED_BOOTLOADER, active_bootloader.Type)
    End Sub
End Module
