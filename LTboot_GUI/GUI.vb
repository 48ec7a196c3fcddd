' Main window of a serial bootloader programming tool. On load it imports the configuration, the
' device list and the bootloader types. It then picks the active device and bootloader, fills the
' four memory views with "FF", lists the ports and puts every command into its disconnected state.
' Most menu items and toolbar buttons are thin event handlers that call shared module routines
' (connect, read, write, erase, reset, checks) or open modal forms through their default
' instances, and many actions have a menu and a toolbar entry that call the same routine.
' Connection state lives only in the controls' Enabled flags: OpenCommunicationPort switches on
' the connected commands, and CloseCommunicationPort calls InitializeGUI to switch them back.
Partial Public Class GUI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' One of the two tab pages that HideAdvancedSettings removes and the advanced-settings toggle
    ''' inserts again.
    ''' </summary>
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Double-clicking a row here or in the configuration view opens Memory_Editor on that row's
    ''' index.
    ''' </summary>
    Friend WithEvents ListView_ID_Memory As System.Windows.Forms.ListView
    Friend WithEvents ListView_Configuration_Memory As System.Windows.Forms.ListView
    ''' <summary>
    ''' Changing the selection calls SetActiveDevice; on load its text is set to the active device's
    ''' part number.
    ''' </summary>
    Friend WithEvents ComboBox_Device As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Info terminal output; the Clear Message List menu item empties its items.
    ''' </summary>
    Friend WithEvents ListBox_Terminal As System.Windows.Forms.ListBox
    Friend WithEvents Button_Load_File As System.Windows.Forms.Button
    Friend WithEvents TextBox_Selected_File As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem_ConnectDevice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_DisconnectDevice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_DeviceInformation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_UnlockBootloader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_LockBootloader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_WriteDevice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_ReadDevice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_EraseDevice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_ResetDevice As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its checked state mirrors the value last passed to setAutoReload, which the click handler
    ''' toggles.
    ''' </summary>
    Friend WithEvents EnablehexReloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip_ConnectDevice As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip_DisconnectDevice As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip_RefreshPortList As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Checked means the advanced tab pages are currently shown; the click handler flips this flag
    ''' and the pages together.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem_AdvancedSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip_Info As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuItem_DeviceCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip_ImportHexFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip_Device_FW_Check As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuItem_DeviceFWCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader43 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader44 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader45 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader48 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader49 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader50 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader51 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader52 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader53 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader54 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Parameter_Label_BootloaderMemorySize As System.Windows.Forms.Label
    Friend WithEvents Parameter_Label_BootloaderStartAddress As System.Windows.Forms.Label
    Friend WithEvents Parameter_Label_WordSize As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Key presses go through Memory_Editor.check_HEX_format, the same filter used by the host
    ''' address box.
    ''' </summary>
    Friend WithEvents TextBox_Device_Address As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_Erase_EEPROM_before_Programming As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Erase_Flash_before_Programming As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so it must run before any handler or load
    ''' code touches them.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

    End Sub

    '-----------------------------------------------------------------------------------
    'GUI loading and initial configuration and setup


    'Initial GUI setup, variable and GUI startup configuration
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckForIllegalCrossThreadCalls = False 'Does not look for cross thread calles, allowing other threads to inject data into the terminal

        ' The window title is built from the running software version returned by
        ' GetSoftwareVersion.
        Me.Text = "LTboot GUI - " & GetSoftwareVersion() & "   by CyvoLia"

        ' Called before the first AppendInfoTerminal call, so the load messages below come after
        ' it.
        FlashInfoTerminal()

        ' Each import is followed by its matching Set call, so active_device and active_bootloader
        ' are set before the device combo text is read from active_device below.
        ImportConfiguration()

        AppendInfoTerminal("GUI Configuration Loaded.", INFO_LEVEL_1)

        ImportDevice()

        AppendInfoTerminal("Device List Loaded.", INFO_LEVEL_1)

        SetActiveDevice()

        ImportBootloaderTypes()

        AppendInfoTerminal("Bootloader List Loaded.", INFO_LEVEL_1)

        SetActiveBootloader()

        ' The same four fills with "FF" are used again by Clear All Views, so both paths leave the
        ' views in the same state.
        ProgramMemoryFill("FF")
        EEPROMMemoryFill("FF")
        ConfigurationMemoryFill("FF")
        IDMemoryFill("FF")

        ComboBox_Device.Text = active_device.PN

        ' The same routine the Refresh Port List item calls; it runs before InitializeGUI, which
        ' enables the refresh button.
        BootloaderFindPorts()

        ' Load ends in the disconnected state, the same state CloseCommunicationPort returns to.
        InitializeGUI()

        ' The advanced tab pages start hidden; the advanced-settings toggle inserts them again
        ' when checked.
        HideAdvancedSettings()

    End Sub

    'Initializez GUI command buttons
    Sub InitializeGUI()

        ' Disconnected state: Connect and Refresh Port List are the only toolbar items left on.
        ' The bootloader type combo is enabled here and disabled in OpenCommunicationPort, so the
        ' type can be changed only while disconnected. CloseCommunicationPort calls this too, so a
        ' disconnect resets every flag listed here.
        ToolStrip_ConnectDevice.Enabled = True
        ToolStrip_DisconnectDevice.Enabled = False
        ToolStrip_DeviceCheck.Enabled = False
        ToolStrip_SystemReset.Enabled = False
        ToolStrip_ReadDevice.Enabled = False
        ToolStrip_EraseDevice.Enabled = False
        ToolStrip_WriteDevice.Enabled = False
        ToolStrip_Info.Enabled = False
        ToolStrip_ImportHexFile.Enabled = False
        ToolStrip_Device_FW_Check.Enabled = False
        ToolStrip_RefreshPortList.Enabled = True

        MenuItem_ConnectDevice.Enabled = True
        MenuItem_DisconnectDevice.Enabled = False
        MenuItem_DeviceInformation.Enabled = False
        MenuItem_UnlockBootloader.Enabled = False
        MenuItem_LockBootloader.Enabled = False
        MenuItem_WriteDevice.Enabled = False
        MenuItem_ReadDevice.Enabled = False
        MenuItem_EraseDevice.Enabled = False
        MenuItem_ResetDevice.Enabled = False
        MenuItem_DeviceCheck.Enabled = False
        MenuItem_ImportFile.Enabled = False
        MenuItem_ExportFile.Enabled = False
        MenuItem_DeviceFWCheck.Enabled = False

        Button_Load_File.Enabled = False
        ComboBox_BootloaderTypes.Enabled = True

        ' Resets the progress bar so a later operation starts from zero.
        ProgressBar1.Value = 0

    End Sub

    ''' <summary>
    ''' Called on load and when the advanced toggle is unchecked; the toggle's other branch inserts
    ''' both pages at index 3.
    ''' </summary>
    Public Sub HideAdvancedSettings()

        TabControl.TabPages.Remove(TabPage2)
        TabControl.TabPages.Remove(TabPage4)

    End Sub

    'Import Firmware to be used for the bootloader
    Private Sub ImportFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_ImportFile.Click

        ' Menu item, Load File button and toolbar import all call the same SelectFile routine.
        SelectFile()

    End Sub

    'Import Firmware to be used for the bootloader
    Private Sub Button_Load_File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Load_File.Click

        SelectFile()

    End Sub

    'Event driven setup of Device when changed in list
    Private Sub ComboBox_Device_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Device.SelectedIndexChanged

        SetActiveDevice()

    End Sub

    'Event driven setup of Bootloader types when changed in list
    Private Sub ComboBox_BootloaderTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_BootloaderTypes.SelectedIndexChanged

        SetActiveBootloader()

    End Sub

    'Performs Device check against selected device
    Private Sub ToolStripButton_DeviceCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_DeviceCheck.Click

        ' Runs the check through Device_Information's default instance without showing that form.
        Device_Information.DeviceCheck()

    End Sub

    'Performs unlock of protection mechanism
    Private Sub ToolStripButton_Unlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Bootloader_Password.ShowDialog()

    End Sub

    'Perforest desing configured Read operations
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_ReadDevice.Click

        Send_Command_ReadDeviceMemory()

    End Sub

    'Perforest desing configured Erase operations
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_EraseDevice.Click

        ' Erase options are picked in a modal window, so nothing is erased until it closes.
        EraseSelectionWindow.ShowDialog()

    End Sub

    'Sets Info level to 1, additional information is removed, so less info is seen in the info terminal
    Private Sub Debug_Level_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Debug_Level_1.Click

        ' The three level handlers keep exactly one of the three menu items checked, so they act
        ' as a radio group over the shared InfoLevel. Each AppendInfoTerminal call names a level;
        ' the file-date message in the reload timer, for example, uses INFO_LEVEL_2.
        InfoLevel = INFO_LEVEL_1

        Debug_Level_1.Checked = True
        Debug_Level_2.Checked = False
        Debug_Level_3.Checked = False

    End Sub

    'Sets Info level to 2, additional information is shown in the info terminal
    Private Sub Debug_Level_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Debug_Level_2.Click

        InfoLevel = INFO_LEVEL_2

        Debug_Level_1.Checked = False
        Debug_Level_2.Checked = True
        Debug_Level_3.Checked = False

    End Sub

    'Sets Info level to 3, Full information is shown in the info terminal
    Private Sub Debug_Level_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Debug_Level_3.Click

        InfoLevel = INFO_LEVEL_3

        Debug_Level_1.Checked = False
        Debug_Level_2.Checked = False
        Debug_Level_3.Checked = True

    End Sub

    'Perforest desing configured Write operations
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_WriteDevice.Click

        ' The menu's Write item calls the same routine.
        Send_Command_WriteMemory()

    End Sub

    'Open COM Port based on user selection
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        OpenCommunicationPort()

    End Sub

    'Close COM Port
    Private Sub ToolStripButton_ClosePort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        CloseCommunicationPort()

    End Sub

    ''' <summary>
    ''' BootloaderConnect runs first, so if it throws, none of the connected-state flags below are
    ''' set. The catch then calls CloseCommunicationPort, which ends in InitializeGUI, and the
    ''' controls end up in the disconnected state either way.
    ''' </summary>
    Sub OpenCommunicationPort()

        Try

            BootloaderConnect()

            AppendInfoTerminal("Communication Port Opened.", INFO_LEVEL_1)

            ' The port list stays locked while connected; CloseCommunicationPort enables it again.
            ComboBox_PortList.Enabled = False

            ToolStrip_ConnectDevice.Enabled = False
            ToolStrip_DisconnectDevice.Enabled = True
            ToolStrip_DeviceCheck.Enabled = True
            ToolStrip_SystemReset.Enabled = True
            ToolStrip_ReadDevice.Enabled = True
            ToolStrip_EraseDevice.Enabled = True
            ToolStrip_Info.Enabled = True
            ' Connecting alone doesn't enable Write, and the firmware-check items aren't touched
            ' here, so they keep whatever state they already had.
            ToolStrip_WriteDevice.Enabled = False
            ToolStrip_ImportHexFile.Enabled = True
            ToolStrip_RefreshPortList.Enabled = False

            MenuItem_ConnectDevice.Enabled = False
            MenuItem_DisconnectDevice.Enabled = True
            MenuItem_DeviceInformation.Enabled = True
            MenuItem_UnlockBootloader.Enabled = True
            MenuItem_LockBootloader.Enabled = True
            MenuItem_WriteDevice.Enabled = False
            MenuItem_ReadDevice.Enabled = True
            MenuItem_EraseDevice.Enabled = True
            MenuItem_ResetDevice.Enabled = True
            MenuItem_DeviceCheck.Enabled = True
            MenuItem_ImportFile.Enabled = True
            MenuItem_ExportFile.Enabled = True

            Button_Load_File.Enabled = True
            ' The bootloader type is fixed for the whole connection.
            ComboBox_BootloaderTypes.Enabled = False

        Catch e As Exception

            ' Any exception from the connect attempt is reported with this port-in-use message,
            ' whatever its actual cause.
            AppendInfoTerminal("ERROR : The port you are trying to open, it might be used by another application.", INFO_LEVEL_1)
            CloseCommunicationPort()

        End Try


    End Sub

    ''' <summary>
    ''' Reached from both Disconnect entries, from Exit and from a failed open. It always ends in
    ''' InitializeGUI, so every command returns to its disconnected state.
    ''' </summary>
    Sub CloseCommunicationPort()

        BootloaderDisconnect()

        AppendInfoTerminal("Communication Port Closed.", INFO_LEVEL_1)

        ComboBox_PortList.Enabled = True

        InitializeGUI()

    End Sub

    'Performs clear of the info terminal
    Private Sub ClearMessageListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearMessageListToolStripMenuItem.Click

        ' Only clears what is on screen; InfoLevel and the menu checks stay as they are.
        ListBox_Terminal.Items.Clear()

    End Sub

    'Performs unlock of protection mechanism
    Private Sub UnlockBootloaderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_UnlockBootloader.Click

        Bootloader_Password.ShowDialog()

    End Sub

    'Performs lock of protection mechanism
    Private Sub LockBootloaderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_LockBootloader.Click

        ' Lock needs no dialog, unlike unlock, which asks for a password first.
        Send_Command_LockBootloader()

    End Sub

    'Performs reset of the MCU
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_SystemReset.Click

        ' Toolbar reset and menu reset both call Send_Command_SystemReset.
        Send_Command_SystemReset()

    End Sub

    'Performs reset of the MCU
    Private Sub ResetDeviceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_ResetDevice.Click

        Send_Command_SystemReset()

    End Sub

    'Performs devide information reading window production
    Private Sub DeviceInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_DeviceInformation.Click

        ' A delimiter marks a new command in the terminal. When the active bootloader's Password
        ' equals BOOT_ENABLED, the password dialog is shown before the information dialog. Any
        ' exception in this block is handled as a timeout. ToolStrip_Info_Click has the same body.
        Try

            AppendInfoTerminal(INFO_NEW_COMMAND_DELIMITER, INFO_LEVEL_1)

            If active_bootloader.Password = BOOT_ENABLED Then

                AppendInfoTerminal("The Bootloader requires a password.", INFO_LEVEL_1)

                Bootloader_Password.ShowDialog()

            End If

            ' The password dialog's result isn't checked; the information dialog opens once the
            ' password dialog has closed.
            Device_Information.ShowDialog()

        Catch ex As Exception

            TimeOutError()

        End Try


    End Sub

    'Open COM Port based on user selection
    Private Sub OpenPortToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_ConnectDevice.Click

        OpenCommunicationPort()

    End Sub

    'Close COM Port
    Private Sub ClosePortToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_DisconnectDevice.Click

        CloseCommunicationPort()

    End Sub

    'Enables or disables automatic reload of the .hex file when it has been modified
    Private Sub EnablehexReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnablehexReloadToolStripMenuItem.Click

        ' Flips the check mark and passes the new state to setAutoReload, so the menu and the
        ' reload setting stay in step.
        If EnablehexReloadToolStripMenuItem.Checked = True Then

            EnablehexReloadToolStripMenuItem.Checked = False

            setAutoReload(False)

        Else

            EnablehexReloadToolStripMenuItem.Checked = True

            setAutoReload(True)

        End If

    End Sub

    'Timer loop to check if the firmware .hex files has been updated and reloads it into the program.
    Private Sub Timer_Auto_HEX_Reload_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Auto_HEX_Reload.Tick

        ' An empty file name means no file is loaded, and the tick does nothing. Otherwise the
        ' file's current creation timestamp is compared with the stored one. Example: stored T1,
        ' file recreated at T2, so the file is reloaded and T2 is stored; on the next tick T2
        ' equals T2, so nothing happens.
        If getFileName() <> "" Then

            If getFileCreationDateAndTime(getFileName()) <> getFileDateAndTime() Then

                ' If the file is missing, the stored timestamp is not updated, so each later tick
                ' tries again until the file is back.
                If System.IO.File.Exists(getFileName()) Then

                    LoadFile(getFileName())

                    AppendInfoTerminal("The .hex file has been changed, thus it has been reloaded.", INFO_LEVEL_1)

                    ' Storing the new timestamp after LoadFile keeps the next tick from reloading
                    ' the same file again.
                    setFileDateAndTime(getFileCreationDateAndTime(getFileName()))

                    AppendInfoTerminal("File creation Date and Time : " & getFileDateAndTime(), INFO_LEVEL_2)

                End If

            End If

        End If


    End Sub

    'Open COM Port based on user selection
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_ConnectDevice.Click

        OpenCommunicationPort()

    End Sub

    'Close COM Port
    Private Sub ToolStripButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_DisconnectDevice.Click

        CloseCommunicationPort()

    End Sub

    'Orders application to terminate and clsoes the application
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        ' The port is closed before the form; GUI_Closing then runs as part of Me.Close.
        CloseCommunicationPort()
        Me.Close()

    End Sub

    'Performs update of COM Port list
    Private Sub RefreshPortListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_RefreshPortList.Click

        ' Only reachable while disconnected, since the refresh item is disabled when a port is
        ' open.
        BootloaderFindPorts()

    End Sub

    'Performs desing configured Write operations
    Private Sub MenuItem_WriteDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_WriteDevice.Click

        Send_Command_WriteMemory()

    End Sub

    'Perforest desing configured Read operations
    Private Sub MenuItem_ReadDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_ReadDevice.Click

        Send_Command_ReadDeviceMemory()

    End Sub

    'Perforest desing configured Erase operations
    Private Sub MenuItem_EraseDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_EraseDevice.Click

        EraseSelectionWindow.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem_AdvancedSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_AdvancedSettings.Click


        ' If checked, the tabs are hidden. If not, TabPage2 is inserted at index 3 and TabPage4 is
        ' then inserted at index 3 too. Example: with tabs A, B, C left, the order becomes A, B,
        ' C, TabPage4, TabPage2. Index 3 needs at least three pages left after hiding. The flag
        ' flips each time, so a page is never inserted while already present.
        If ToolStripMenuItem_AdvancedSettings.Checked = True Then

            ToolStripMenuItem_AdvancedSettings.Checked = False

            HideAdvancedSettings()

        Else

            ToolStripMenuItem_AdvancedSettings.Checked = True

            TabControl.TabPages.Insert(3, TabPage2)
            TabControl.TabPages.Insert(3, TabPage4)

        End If


    End Sub

    Private Sub ComboBox_Device_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub TextBox_Selected_File_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Selected_File.KeyPress

        ' Typed characters are discarded, so this box shows only what the code writes into it.
        e.Handled = True

    End Sub

    Private Sub ComboBox_PortList_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox_PortList.KeyPress

        ' Typing is swallowed, so a port can be chosen only from the list items.
        e.Handled = True

    End Sub

    Private Sub ComboBox_BootloaderTypes_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox_BootloaderTypes.KeyPress

        ' Same key suppression as the port list, so the bootloader type comes only from the list.
        e.Handled = True

    End Sub

    Private Sub DeviceCheckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_DeviceCheck.Click

        ' Same check as the toolbar Device Check button.
        Device_Information.DeviceCheck()

    End Sub

    Private Sub ToolStrip_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_Info.Click

        ' Same sequence as the Device Information menu item: delimiter, optional password dialog,
        ' information dialog, and any exception handled as a timeout.
        Try

            AppendInfoTerminal(INFO_NEW_COMMAND_DELIMITER, INFO_LEVEL_1)

            If active_bootloader.Password = BOOT_ENABLED Then

                AppendInfoTerminal("The Bootloader requires a password.", INFO_LEVEL_1)

                Bootloader_Password.ShowDialog()

            End If

            Device_Information.ShowDialog()

        Catch ex As Exception

            TimeOutError()

        End Try


    End Sub

    Private Sub ListView_Program_Memory_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_Program_Memory.MouseDoubleClick

        ' The editor is filled with the region name and the focused row index before it is shown
        ' modally, so it opens on that row. The region strings here are "PROGRAM_MEMORY",
        ' "EEPROM_MEMORY", "CONFIGURATION_MEMORY" and "MEMORY_ID".
        Memory_Editor.MemoryFill("PROGRAM_MEMORY", ListView_Program_Memory.FocusedItem.Index)

        Memory_Editor.ShowDialog()

    End Sub

    Private Sub ListView_EEPROM_Memory_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_EEPROM_Memory.MouseDoubleClick

        ' Same pattern as the program view, with the EEPROM region name.
        Memory_Editor.MemoryFill("EEPROM_MEMORY", ListView_EEPROM_Memory.FocusedItem.Index)

        Memory_Editor.ShowDialog()

    End Sub

    Private Sub ListView_Configuration_Memory_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_Configuration_Memory.MouseDoubleClick

        Memory_Editor.MemoryFill("CONFIGURATION_MEMORY", ListView_Configuration_Memory.FocusedItem.Index)

        Memory_Editor.ShowDialog()

    End Sub

    Private Sub ListView_ID_Memory_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_ID_Memory.MouseDoubleClick

        ' The ID region is passed as "MEMORY_ID", a different word order from the other three
        ' names.
        Memory_Editor.MemoryFill("MEMORY_ID", ListView_ID_Memory.FocusedItem.Index)

        Memory_Editor.ShowDialog()

    End Sub

    Private Sub ClearAllViewsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllViewsToolStripMenuItem.Click

        ' Clearing the file name and disabling Write and firmware check keeps those commands off
        ' while no image is loaded. The four views then get the same "FF" fill used on load, each
        ' followed by its own terminal message.
        TextBox_Selected_File.Text = ""
        ToolStrip_WriteDevice.Enabled = False
        MenuItem_WriteDevice.Enabled = False

        ToolStrip_Device_FW_Check.Enabled = False
        MenuItem_DeviceFWCheck.Enabled = False

        ProgramMemoryFill("FF")
        AppendInfoTerminal("Cleaning Program Memory.", INFO_LEVEL_1)
        EEPROMMemoryFill("FF")
        AppendInfoTerminal("Cleaning EEPROM Memory.", INFO_LEVEL_1)
        ConfigurationMemoryFill("FF")
        AppendInfoTerminal("Cleaning Configuration Memory.", INFO_LEVEL_1)
        IDMemoryFill("FF")
        AppendInfoTerminal("Cleaning ID Memory.", INFO_LEVEL_1)

    End Sub

    Private Sub ExportLogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportLogFileToolStripMenuItem.Click

        ExportLogFile()

    End Sub

    Private Sub ExportFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_ExportFile.Click

        ' The menu's Export File item calls the same ExportHEXFile routine.
        ExportHEXFile()

    End Sub

    Private Sub TextBox_Device_Address_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Device_Address.KeyPress

        ' The typed character becomes its character code, and that code is passed to
        ' check_HEX_format. The code it returns, turned back into a character with Chr, replaces
        ' the key. Whatever the filter returns is what the box receives.
        Dim value_integer As Short

        value_integer = Asc(e.KeyChar)

        e.KeyChar = Chr(Memory_Editor.check_HEX_format(value_integer))

    End Sub

    Private Sub TextBox_Host_Address_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Host_Address.KeyPress

        Dim value_integer As Short

        value_integer = Asc(e.KeyChar)

        ' Same filter as the device address box.
        e.KeyChar = Chr(Memory_Editor.check_HEX_format(value_integer))


    End Sub

    Private Sub GoToAddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToAddressToolStripMenuItem.Click

        ' Opens the go-to-address tool modally.
        Tool_GoToLine.ShowDialog()

    End Sub

    Private Sub ToolStrip_ExportHexFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ExportHEXFile()

    End Sub

    Private Sub ToolStrip_ImportHexFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_ImportHexFile.Click

        SelectFile()

    End Sub

    Private Sub ToolStrip_Device_FW_Check_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_Device_FW_Check.Click

        ' The toolbar and menu firmware checks both pass True to Send_Command_DeviceFWcheck.
        Send_Command_DeviceFWcheck(True)

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        About.ShowDialog()

    End Sub

    Private Sub HistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoryToolStripMenuItem.Click

        History.ShowDialog()

    End Sub

    Private Sub LicenseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Hiding both answer buttons before showing the license form makes it read-only when
        ' opened from here.
        License.Button_License_Agree.Visible = False
        License.Button_License_Not_Agree.Visible = False

        License.ShowDialog()

    End Sub


    Private Sub MenuItem_DeviceFWCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_DeviceFWCheck.Click

        Send_Command_DeviceFWcheck(True)

    End Sub

    ''' <summary>
    ''' Runs on every close, including Exit, after the port has been closed. UpdateParameters is
    ''' called before the license form is closed.
    ''' </summary>
    Private Sub GUI_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        UpdateParameters()

        License.Close()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Standard designer disposal: the component container is disposed only on an explicit
        ' dispose, and the base form is disposed in Finally even if that throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
