' Loads device definitions from device.inf and keeps the chosen one in the shared active_device.
' ImportDevice reads the file into device_configuration and lists the PN of each DEVICE group.
' SetActiveDevice then finds the group that matches the list text and copies all of its fields. It
' also refreshes the labels through ShowDeviceInfo, refills the four memory buffers with "FF" and
' reports the change. ImportDevice must run first so the file data is in memory before any lookup,
' and UpdateLastLoadedDevice later reads active_device.PN.
Imports config.CyvoLia

Module Import_Device
    Public Const CONF_DEVICE As String = "DEVICE"
    Public Const CONF_PN As String = "PN"
    Public Const CONF_ID As String = "ID"
    Public Const CONF_VERSION As String = "VERSION"
    Public Const CONF_ARCHITECTURE As String = "ARCHITECTURE"
    Public Const CONF_ADDRESS_BYTE_WIDTH As String = "ADDRESS_BYTE_WIDTH"
    Public Const CONF_WORD_SIZE As String = "WORD_SIZE"
    Public Const CONF_MEMORY_ORDER As String = "MEMORY_ORDER"
    Public Const CONF_PROGRAM_MEMORY_ENABLE As String = "PROGRAM_MEMORY_ENABLE"
    Public Const CONF_PROGRAM_MEMORY_START_ADDRESS As String = "PROGRAM_MEMORY_START_ADDRESS"
    Public Const CONF_PROGRAM_MEMORY_SIZE As String = "PROGRAM_MEMORY_SIZE"
    Public Const CONF_PROGRAM_MEMORY_WRITE_BLOCK As String = "PROGRAM_MEMORY_WRITE_BLOCK"
    Public Const CONF_PROGRAM_MEMORY_ERASE_BLOCK As String = "PROGRAM_MEMORY_ERASE_BLOCK"
    Public Const CONF_EEPROM_MEMORY_ENABLE As String = "EEPROM_MEMORY_ENABLE"
    Public Const CONF_EEPROM_MEMORY_START_ADDRESS As String = "EEPROM_MEMORY_START_ADDRESS"
    Public Const CONF_EEPROM_MEMORY_SIZE As String = "EEPROM_MEMORY_SIZE"
    Public Const CONF_ID_MEMORY_ENABLE As String = "ID_MEMORY_ENABLE"
    Public Const CONF_ID_MEMORY_START_ADDRESS As String = "ID_MEMORY_START_ADDRESS"
    Public Const CONF_ID_MEMORY_SIZE As String = "ID_MEMORY_SIZE"
    Public Const CONF_CONFIGURATION_MEMORY_ENABLE As String = "CONFIGURATION_MEMORY_ENABLE"
    Public Const CONF_CONFIGURATION_MEMORY_START_ADDRESS As String = "CONFIGURATION_MEMORY_START_ADDRESS"
    Public Const CONF_CONFIGURATION_MEMORY_SIZE As String = "CONFIGURATION_MEMORY_SIZE"

    Public Const DEVICE_PATH As String = ""
    Public Const DEVICE_FILE As String = "device.inf"

    ''' <summary>
    ''' Filled by ReadParameters in ImportDevice; SetActiveDevice only reads from it.
    ''' </summary>
    Public device_configuration As New settings(DEVICE_FILE)
    ''' <summary>
    ''' Single shared record of the selected device; SetActiveDevice overwrites its fields in place.
    ''' </summary>
    Public active_device As New Device

    Public Sub ImportDevice()
        Dim Param As settings.Parameter
        device_configuration.ReadParameters()
        Dim GroupIndex As UInt16
        ' Adds one list entry per DEVICE group in file order. The list is not cleared here, so
        ' calling ImportDevice twice repeats the entries.
        For GroupIndex = 0 To device_configuration.GetGroupCount(CONF_DEVICE) - 1
            Param = device_configuration.GetParameter(CONF_PN, CONF_DEVICE, GroupIndex)
            GUI.ComboBox_Device.Items.Add(Param.Value)
        Next
    End Sub

    Public Sub SetActiveDevice()
        Dim Param As settings.Parameter

        ' Reloading happens only when the selected part number differs from the one already
        ' applied. Picking the same device again leaves the current buffers and labels untouched.
        If active_device.PN <> GUI.ComboBox_Device.Text Then
            Dim GroupIndex As UInt16
            ' Every read below uses this index, so all fields come from the one group whose PN
            ' equals the list text.
            GroupIndex = device_configuration.GetGroupIndex(CONF_PN, GUI.ComboBox_Device.Text, CONF_DEVICE)

            'Save Parameters to variables
            Param = device_configuration.GetParameter(CONF_PN, CONF_DEVICE, GroupIndex)
            ' PN is copied first, and it is the value the check above compares against on the next
            ' call.
            active_device.PN = Param.Value

            Param = device_configuration.GetParameter(CONF_WORD_SIZE, CONF_DEVICE, GroupIndex)
            active_device.WordSize = Param.Value

            Param = device_configuration.GetParameter(CONF_MEMORY_ORDER, CONF_DEVICE, GroupIndex)
            active_device.MemoryOrder = Param.Value

            Param = device_configuration.GetParameter(CONF_ID, CONF_DEVICE, GroupIndex)
            active_device.ID = Param.Value

            Param = device_configuration.GetParameter(CONF_VERSION, CONF_DEVICE, GroupIndex)
            active_device.Version = Param.Value

            Param = device_configuration.GetParameter(CONF_ARCHITECTURE, CONF_DEVICE, GroupIndex)
            active_device.Architecture = Param.Value

            Param = device_configuration.GetParameter(CONF_ADDRESS_BYTE_WIDTH, CONF_DEVICE, GroupIndex)
            active_device.AddressByteWidth = Param.Value

            Param = device_configuration.GetParameter(CONF_PROGRAM_MEMORY_ENABLE, CONF_DEVICE, GroupIndex)
            active_device.ProgramMemoryEnable = Param.Value

            Param = device_configuration.GetParameter(CONF_PROGRAM_MEMORY_START_ADDRESS, CONF_DEVICE, GroupIndex)
            active_device.ProgramMemoryStartAddress = Param.Value

            Param = device_configuration.GetParameter(CONF_PROGRAM_MEMORY_SIZE, CONF_DEVICE, GroupIndex)
            active_device.ProgramMemorySize = Param.Value

            Param = device_configuration.GetParameter(CONF_PROGRAM_MEMORY_WRITE_BLOCK, CONF_DEVICE, GroupIndex)
            active_device.ProgramMemoryWriteBlock = Param.Value

            Param = device_configuration.GetParameter(CONF_PROGRAM_MEMORY_ERASE_BLOCK, CONF_DEVICE, GroupIndex)
            active_device.ProgramMemoryEraseBlock = Param.Value

            Param = device_configuration.GetParameter(CONF_EEPROM_MEMORY_ENABLE, CONF_DEVICE, GroupIndex)
            active_device.EEPROMMemoryEnable = Param.Value

            Param = device_configuration.GetParameter(CONF_EEPROM_MEMORY_START_ADDRESS, CONF_DEVICE, GroupIndex)
            active_device.EEPROMMemoryStartAddress = Param.Value

            Param = device_configuration.GetParameter(CONF_EEPROM_MEMORY_SIZE, CONF_DEVICE, GroupIndex)
            active_device.EEPROMMemorySize = Param.Value

            Param = device_configuration.GetParameter(CONF_ID_MEMORY_ENABLE, CONF_DEVICE, GroupIndex)
            active_device.IDMemoryEnable = Param.Value

            Param = device_configuration.GetParameter(CONF_ID_MEMORY_START_ADDRESS, CONF_DEVICE, GroupIndex)
            active_device.IDMemoryStartAddress = Param.Value

            Param = device_configuration.GetParameter(CONF_ID_MEMORY_SIZE, CONF_DEVICE, GroupIndex)
            active_device.IDMemorySize = Param.Value

            Param = device_configuration.GetParameter(CONF_CONFIGURATION_MEMORY_ENABLE, CONF_DEVICE, GroupIndex)
            active_device.ConfigurationMemoryEnable = Param.Value

            Param = device_configuration.GetParameter(CONF_CONFIGURATION_MEMORY_START_ADDRESS, CONF_DEVICE, GroupIndex)
            active_device.ConfigurationMemoryStartAddress = Param.Value

            Param = device_configuration.GetParameter(CONF_CONFIGURATION_MEMORY_SIZE, CONF_DEVICE, GroupIndex)
            active_device.ConfigurationMemorySize = Param.Value

            ' Labels are refreshed only after every field has been copied, so they show one
            ' consistent device.
            ShowDeviceInfo()

            ' Each memory area is refilled with "FF" for the new device. Because of the check
            ' above, this runs only on a real device change.
            ProgramMemoryFill("FF")
            EEPROMMemoryFill("FF")
            ConfigurationMemoryFill("FF")
            IDMemoryFill("FF")

            AppendInfoTerminal("New device: " + active_device.PN, INFO_LEVEL_1)
            ' Shows the part number in the form's main device label, which is separate from the
            ' parameter labels set in ShowDeviceInfo.
            GUI.Label_Device.Text = active_device.PN
        End If
    End Sub

    ''' <summary>
    ''' Copies the active_device fields straight into the parameter labels. It reads no file, so
    ''' calling it again only redraws the current values.
    ''' </summary>
    Public Sub ShowDeviceInfo()
        GUI.Parameter_Label_Device.Text = active_device.PN
        GUI.Parameter_Label_WordSize.Text = active_device.WordSize
        GUI.Parameter_Label_DeviceID.Text = active_device.ID
        GUI.Parameter_Label_WordSize.Text = active_device.WordSize
        GUI.Parameter_Label_MemoryOrder.Text = active_device.MemoryOrder
        GUI.Parameter_Label_Architecture.Text = active_device.Architecture
        GUI.Parameter_Label_Version.Text = active_device.Version
        GUI.Parameter_Label_AddressWidth.Text = active_device.AddressByteWidth

        GUI.Parameter_Label_ProgramMemoryStartAddress.Text = active_device.ProgramMemoryStartAddress
        GUI.Parameter_Label_ProgramMemorySize.Text = active_device.ProgramMemorySize
        GUI.Parameter_Label_WriteBlock.Text = active_device.ProgramMemoryWriteBlock
        GUI.Parameter_Label_EraseBlock.Text = active_device.ProgramMemoryEraseBlock

        GUI.Parameter_Label_EEPROMMemoryStartAddress.Text = active_device.EEPROMMemoryStartAddress
        GUI.Parameter_Label_EEPROMMemorySize.Text = active_device.EEPROMMemorySize

        GUI.Parameter_Label_ConfigurationMemoryStartAddress.Text = active_device.ConfigurationMemoryStartAddress
        GUI.Parameter_Label_ConfigurationMemorySize.Text = active_device.ConfigurationMemorySize

        GUI.Parameter_Label_IDMemoryStartAddress.Text = active_device.IDMemoryStartAddress
        GUI.Parameter_Label_IDMemorySize.Text = active_device.IDMemorySize
    End Sub
End Module
