' Loads bootloader definitions from bootloader.inf and shows the selected one on the form.
' ImportBootloaderTypes must run first. It reads the file into Boot_conf and fills the bootloader
' type list, whose text SetActiveBootloader later uses to find a group. SetActiveBootloader copies
' every field of that group into the shared active_bootloader, then calls ShowBootloaderInfo.
' ShowBootloaderInfo puts those values into labels and enables or locks the address boxes and the
' readback check box. The start-up configuration code reads active_bootloader.Type when it stores
' the last used bootloader.
Imports config.CyvoLia

Module Import_Bootloader_Info
    Public Const BOOT_ENABLED As String = "ENABLED"

    ''' <summary>
    ''' Group name under which every bootloader entry is stored. GetGroupCount, GetGroupIndex and
    ''' GetParameter all look groups up by this exact string, so it must match the group spelling
    ''' used in bootloader.inf.
    ''' </summary>
    Public Const BOOT_BOOTLOADER As String = "BOOTLADER"

    Public Const BOOT_TYPE As String = "TYPE"
    Public Const BOOT_TYPE_ID As String = "TYPE_ID"
    Public Const BOOT_VERSION As String = "VERSION"

    Public Const BOOT_START_ADDRESS As String = "START_ADDRESS"
    Public Const BOOT_SIZE As String = "SIZE"

    Public Const BOOT_PROTOCOL As String = "PROTOCOL"
    Public Const BOOT_BITRATE As String = "BITRATE"
    Public Const BOOT_PASSWORD As String = "PASSWORD"

    Public Const BOOT_DEVICE_ADDRESS As String = "DEVICE_ADDRESS"
    Public Const BOOT_DEVICE_ADDRESS_ENABLE As String = "DEVICE_ADDRESS_ENABLE"

    Public Const BOOT_HOST_ADDRESS As String = "HOST_ADDRESS"
    Public Const BOOT_HOST_ADDRESS_ENABLE As String = "HOST_ADDRESS_ENABLE"

    Public Const BOOT_READBACK_ENABLE As String = "MEMORY_READBACK_ENABLE"

    Public Const BOOTLOADER_PATH As String = ""
    Public Const BOOTLOADER_FILE As String = "bootloader.inf"

    ''' <summary>
    ''' ImportBootloaderTypes reads the file into this shared object, so SetActiveBootloader should
    ''' not run before that call.
    ''' </summary>
    Public Boot_conf As New settings(BOOTLOADER_FILE)
    Public active_bootloader As New BootloaderInfo

    Public Sub ImportBootloaderTypes()
        Dim Param As New settings.Parameter
        Boot_conf.ReadParameters()

        Dim GroupIndex As UInt16
        ' Adds one list entry per group, in group order, showing the group's TYPE value. This
        ' method does not clear the list, so a second call appends the same entries again.
        For GroupIndex = 0 To Boot_conf.GetGroupCount(BOOT_BOOTLOADER) - 1
            Param = Boot_conf.GetParameter(BOOT_TYPE, BOOT_BOOTLOADER, GroupIndex)
            GUI.ComboBox_BootloaderTypes.Items.Add(Param.Value)
        Next

        'Load last used bootloader info
        Param = Boot_conf.GetParameter(BOOT_BOOTLOADER, "LAST_LOADED_DEVICE", 0)
        GUI.ComboBox_Device.Text = Param.Value
    End Sub

    Public Sub SetActiveBootloader()
        Dim Param As New settings.Parameter
        ' Type
        Dim GroupIndex As UInt16

        ' Finds the group whose TYPE equals the chosen list text. Every read below uses this same
        ' index, so all copied fields come from one entry.
        GroupIndex = Boot_conf.GetGroupIndex(BOOT_TYPE, GUI.ComboBox_BootloaderTypes.Text, BOOT_BOOTLOADER)

        Param = Boot_conf.GetParameter(BOOT_TYPE, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.Type = Param.Value

        ' Type ID
        Param = Boot_conf.GetParameter(BOOT_TYPE_ID, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.TypeID = Param.Value

        ' Version
        Param = Boot_conf.GetParameter(BOOT_VERSION, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.Version = Param.Value

        ' Start Address
        Param = Boot_conf.GetParameter(BOOT_START_ADDRESS, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.StartAddress = Param.Value

        ' Size
        Param = Boot_conf.GetParameter(BOOT_SIZE, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.Size = Param.Value

        ' Protocol
        Param = Boot_conf.GetParameter(BOOT_PROTOCOL, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.Protocol = Param.Value

        ' Bitrate
        Param = Boot_conf.GetParameter(BOOT_BITRATE, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.Bitrate = Param.Value

        ' Password
        Param = Boot_conf.GetParameter(BOOT_PASSWORD, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.Password = Param.Value

        ' Device Address
        Param = Boot_conf.GetParameter(BOOT_DEVICE_ADDRESS, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.DeviceAddress = Param.Value

        ' Device Address Enable
        Param = Boot_conf.GetParameter(BOOT_DEVICE_ADDRESS_ENABLE, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.DeviceAddressEnable = Param.Value

        ' Host Address
        Param = Boot_conf.GetParameter(BOOT_HOST_ADDRESS, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.HostAddress = Param.Value

        ' Host Address Enable
        Param = Boot_conf.GetParameter(BOOT_HOST_ADDRESS_ENABLE, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.HostAddressEnable = Param.Value

        ' Memory Readback Enable
        Param = Boot_conf.GetParameter(BOOT_READBACK_ENABLE, BOOT_BOOTLOADER, GroupIndex)
        active_bootloader.ReadbackEnable = Param.Value

        ShowBootloaderInfo()
    End Sub

    Public Sub ShowBootloaderInfo()
        GUI.Parameter_Label_Boot_Type_ID.Text = active_bootloader.TypeID
        GUI.Parameter_Label_BootloaderStartAddress.Text = active_bootloader.StartAddress
        GUI.Parameter_Label_BootloaderMemorySize.Text = active_bootloader.Size
        GUI.TextBox_Device_Address.Text = active_bootloader.DeviceAddress
        GUI.TextBox_Host_Address.Text = active_bootloader.HostAddress
        GUI.Parameter_Label_BootloaderVersion.Text = active_bootloader.Version
        GUI.Parameter_Label_Protocol.Text = active_bootloader.Protocol
        GUI.Parameter_Label_Bitrate.Text = active_bootloader.Bitrate
        GUI.Parameter_Label_Password.Text = active_bootloader.Password
        ' Any value other than ENABLED locks the box and overwrites the address written just above
        ' with "-", so the placeholder has to be set after that assignment.
        If (active_bootloader.DeviceAddressEnable = BOOT_ENABLED) Then
            GUI.TextBox_Device_Address.Enabled = True
        Else
            GUI.TextBox_Device_Address.Enabled = False
            GUI.TextBox_Device_Address.Text = "-"
        End If

        If (active_bootloader.HostAddressEnable = BOOT_ENABLED) Then
            GUI.TextBox_Host_Address.Enabled = True
        Else
            GUI.TextBox_Host_Address.Enabled = False
            GUI.TextBox_Host_Address.Text = "-"
        End If

        ' Unchecking here also changes what UpdateCheckMemoryAfterProgramming later saves, so
        ' choosing a bootloader without readback stores DISABLED for that setting.
        If (active_bootloader.ReadbackEnable = BOOT_ENABLED) Then
            GUI.CheckBox_Check_Memory_After_Programming.Enabled = True
        Else
            GUI.CheckBox_Check_Memory_After_Programming.Enabled = False
            GUI.CheckBox_Check_Memory_After_Programming.Checked = False

        End If

    End Sub
End Module
