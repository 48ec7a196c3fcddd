Partial Class GUI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GUI))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStrip_Info = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip_DeviceCheck = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip_SystemReset = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip_EraseDevice = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip_ReadDevice = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip_WriteDevice = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip_Device_FW_Check = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_ExportFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_ImportFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearMessageListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAllViewsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.GoToAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_ConnectDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_DisconnectDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip_RefreshPortList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_DeviceInformation = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_DeviceCheck = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_UnlockBootloader = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_LockBootloader = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_EraseDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_ReadDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_WriteDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_DeviceFWCheck = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_ResetDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnablehexReloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_AdvancedSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Debug_Level_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Debug_Level_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Debug_Level_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label_Device = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label_LoadedFile = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_PortList = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.ListBox_Terminal = New System.Windows.Forms.ListBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Button_Load_File = New System.Windows.Forms.Button()
        Me.TextBox_Selected_File = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_Erase_ID_Memory_before_Programming = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Check_Memory_After_Programming = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Erase_Flash_before_Programming = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Erase_EEPROM_before_Programming = New System.Windows.Forms.CheckBox()
        Me.ComboBox_Device = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ListView_Program_Memory = New System.Windows.Forms.ListView()
        Me.Column_Address = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_0 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_1 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_2 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_3 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_4 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_5 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_6 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_7 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_8 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_9 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_10 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_11 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_12 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_13 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_14 = New System.Windows.Forms.ColumnHeader()
        Me.Column_Data_15 = New System.Windows.Forms.ColumnHeader()
        Me.Column_ASCII = New System.Windows.Forms.ColumnHeader()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ListView_EEPROM_Memory = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ListView_ID_Memory = New System.Windows.Forms.ListView()
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader()
        Me.ListView_Configuration_Memory = New System.Windows.Forms.ListView()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Parameter_Label_Password = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Parameter_Label_Bitrate = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Parameter_Label_Boot_Type_ID = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox_Host_Address = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Parameter_Label_BootloaderVersion = New System.Windows.Forms.Label()
        Me.Parameter_Label_Protocol = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Parameter_Label_BootloaderMemorySize = New System.Windows.Forms.Label()
        Me.Parameter_Label_BootloaderStartAddress = New System.Windows.Forms.Label()
        Me.TextBox_Device_Address = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox_BootloaderTypes = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Parameter_Label_AddressWidth = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Parameter_Label_Version = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Parameter_Label_Architecture = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Parameter_Label_DeviceID = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Parameter_Label_Device = New System.Windows.Forms.Label()
        Me.Parameter_Label_MemoryOrder = New System.Windows.Forms.Label()
        Me.Parameter_Label_WordSize = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Parameter_Label_ConfigurationMemorySize = New System.Windows.Forms.Label()
        Me.Parameter_Label_ConfigurationMemoryStartAddress = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox_Enable_Configuration_Programming = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Parameter_Label_IDMemorySize = New System.Windows.Forms.Label()
        Me.Parameter_Label_IDMemoryStartAddress = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckBox_Enable_ID_Programming = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Parameter_Label_EEPROMMemorySize = New System.Windows.Forms.Label()
        Me.Parameter_Label_EEPROMMemoryStartAddress = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox_Enable_EEPROM_Programming = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Parameter_Label_EraseBlock = New System.Windows.Forms.Label()
        Me.Parameter_Label_WriteBlock = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Parameter_Label_ProgramMemorySize = New System.Windows.Forms.Label()
        Me.Parameter_Label_ProgramMemoryStartAddress = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBox_Enable_Flash_Programming = New System.Windows.Forms.CheckBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Timer_Auto_HEX_Reload = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStrip_ConnectDevice = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip_DisconnectDevice = New System.Windows.Forms.ToolStripButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStrip_ImportHexFile = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStrip_Info, Me.ToolStrip_DeviceCheck, Me.ToolStrip_SystemReset, Me.ToolStrip_EraseDevice, Me.ToolStrip_ReadDevice, Me.ToolStrip_WriteDevice, Me.ToolStrip_Device_FW_Check})
        Me.ToolStrip1.Location = New System.Drawing.Point(161, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(264, 37)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStrip_Info
        '
        Me.ToolStrip_Info.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_Info.Image = CType(resources.GetObject("ToolStrip_Info.Image"), System.Drawing.Image)
        Me.ToolStrip_Info.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_Info.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_Info.Name = "ToolStrip_Info"
        Me.ToolStrip_Info.Size = New System.Drawing.Size(36, 34)
        Me.ToolStrip_Info.Text = "Device Info"
        '
        'ToolStrip_DeviceCheck
        '
        Me.ToolStrip_DeviceCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_DeviceCheck.Image = CType(resources.GetObject("ToolStrip_DeviceCheck.Image"), System.Drawing.Image)
        Me.ToolStrip_DeviceCheck.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_DeviceCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_DeviceCheck.Name = "ToolStrip_DeviceCheck"
        Me.ToolStrip_DeviceCheck.Size = New System.Drawing.Size(36, 34)
        Me.ToolStrip_DeviceCheck.Text = "Device Check"
        Me.ToolStrip_DeviceCheck.ToolTipText = "Device Check"
        '
        'ToolStrip_SystemReset
        '
        Me.ToolStrip_SystemReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_SystemReset.Image = CType(resources.GetObject("ToolStrip_SystemReset.Image"), System.Drawing.Image)
        Me.ToolStrip_SystemReset.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_SystemReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_SystemReset.Name = "ToolStrip_SystemReset"
        Me.ToolStrip_SystemReset.Size = New System.Drawing.Size(36, 34)
        Me.ToolStrip_SystemReset.Text = "Device Reset"
        Me.ToolStrip_SystemReset.ToolTipText = "Device Reset"
        '
        'ToolStrip_EraseDevice
        '
        Me.ToolStrip_EraseDevice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_EraseDevice.Image = CType(resources.GetObject("ToolStrip_EraseDevice.Image"), System.Drawing.Image)
        Me.ToolStrip_EraseDevice.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_EraseDevice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_EraseDevice.Name = "ToolStrip_EraseDevice"
        Me.ToolStrip_EraseDevice.Size = New System.Drawing.Size(36, 34)
        Me.ToolStrip_EraseDevice.Text = "Erase Device"
        Me.ToolStrip_EraseDevice.ToolTipText = "Erase Device"
        '
        'ToolStrip_ReadDevice
        '
        Me.ToolStrip_ReadDevice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_ReadDevice.Image = CType(resources.GetObject("ToolStrip_ReadDevice.Image"), System.Drawing.Image)
        Me.ToolStrip_ReadDevice.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_ReadDevice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_ReadDevice.Name = "ToolStrip_ReadDevice"
        Me.ToolStrip_ReadDevice.Size = New System.Drawing.Size(36, 34)
        Me.ToolStrip_ReadDevice.Text = "Read Device"
        Me.ToolStrip_ReadDevice.ToolTipText = "Read Device"
        '
        'ToolStrip_WriteDevice
        '
        Me.ToolStrip_WriteDevice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_WriteDevice.Image = CType(resources.GetObject("ToolStrip_WriteDevice.Image"), System.Drawing.Image)
        Me.ToolStrip_WriteDevice.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_WriteDevice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_WriteDevice.Name = "ToolStrip_WriteDevice"
        Me.ToolStrip_WriteDevice.Size = New System.Drawing.Size(36, 34)
        Me.ToolStrip_WriteDevice.Text = "Write Device"
        '
        'ToolStrip_Device_FW_Check
        '
        Me.ToolStrip_Device_FW_Check.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_Device_FW_Check.Image = CType(resources.GetObject("ToolStrip_Device_FW_Check.Image"), System.Drawing.Image)
        Me.ToolStrip_Device_FW_Check.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_Device_FW_Check.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_Device_FW_Check.Name = "ToolStrip_Device_FW_Check"
        Me.ToolStrip_Device_FW_Check.Size = New System.Drawing.Size(36, 34)
        Me.ToolStrip_Device_FW_Check.Text = "Device FW Check"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ActionsToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(791, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_ExportFile, Me.MenuItem_ImportFile, Me.ToolStripMenuItem1, Me.ExportLogFileToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'MenuItem_ExportFile
        '
        Me.MenuItem_ExportFile.Image = CType(resources.GetObject("MenuItem_ExportFile.Image"), System.Drawing.Image)
        Me.MenuItem_ExportFile.Name = "MenuItem_ExportFile"
        Me.MenuItem_ExportFile.Size = New System.Drawing.Size(199, 22)
        Me.MenuItem_ExportFile.Text = "E&xport HEX File"
        '
        'MenuItem_ImportFile
        '
        Me.MenuItem_ImportFile.Image = CType(resources.GetObject("MenuItem_ImportFile.Image"), System.Drawing.Image)
        Me.MenuItem_ImportFile.Name = "MenuItem_ImportFile"
        Me.MenuItem_ImportFile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuItem_ImportFile.Size = New System.Drawing.Size(199, 22)
        Me.MenuItem_ImportFile.Text = "&Import HEX File"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(196, 6)
        '
        'ExportLogFileToolStripMenuItem
        '
        Me.ExportLogFileToolStripMenuItem.Name = "ExportLogFileToolStripMenuItem"
        Me.ExportLogFileToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ExportLogFileToolStripMenuItem.Text = "Export &Log File"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(196, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearMessageListToolStripMenuItem, Me.ClearAllViewsToolStripMenuItem, Me.ToolStripMenuItem9, Me.GoToAddressToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'ClearMessageListToolStripMenuItem
        '
        Me.ClearMessageListToolStripMenuItem.Name = "ClearMessageListToolStripMenuItem"
        Me.ClearMessageListToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.ClearMessageListToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ClearMessageListToolStripMenuItem.Text = "Clear &Terminal"
        '
        'ClearAllViewsToolStripMenuItem
        '
        Me.ClearAllViewsToolStripMenuItem.Name = "ClearAllViewsToolStripMenuItem"
        Me.ClearAllViewsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ClearAllViewsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ClearAllViewsToolStripMenuItem.Text = "Clear &all Views"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(194, 6)
        '
        'GoToAddressToolStripMenuItem
        '
        Me.GoToAddressToolStripMenuItem.Name = "GoToAddressToolStripMenuItem"
        Me.GoToAddressToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GoToAddressToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.GoToAddressToolStripMenuItem.Text = "&Go to address..."
        '
        'ActionsToolStripMenuItem
        '
        Me.ActionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_ConnectDevice, Me.MenuItem_DisconnectDevice, Me.ToolStrip_RefreshPortList, Me.ToolStripMenuItem6, Me.MenuItem_DeviceInformation, Me.MenuItem_DeviceCheck, Me.ToolStripMenuItem4, Me.MenuItem_UnlockBootloader, Me.MenuItem_LockBootloader, Me.ToolStripMenuItem5, Me.MenuItem_EraseDevice, Me.MenuItem_ReadDevice, Me.MenuItem_WriteDevice, Me.MenuItem_DeviceFWCheck, Me.ToolStripMenuItem7, Me.MenuItem_ResetDevice})
        Me.ActionsToolStripMenuItem.Name = "ActionsToolStripMenuItem"
        Me.ActionsToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ActionsToolStripMenuItem.Text = "&Actions"
        '
        'MenuItem_ConnectDevice
        '
        Me.MenuItem_ConnectDevice.Image = CType(resources.GetObject("MenuItem_ConnectDevice.Image"), System.Drawing.Image)
        Me.MenuItem_ConnectDevice.Name = "MenuItem_ConnectDevice"
        Me.MenuItem_ConnectDevice.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.MenuItem_ConnectDevice.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_ConnectDevice.Text = "&Connect Device"
        '
        'MenuItem_DisconnectDevice
        '
        Me.MenuItem_DisconnectDevice.Image = CType(resources.GetObject("MenuItem_DisconnectDevice.Image"), System.Drawing.Image)
        Me.MenuItem_DisconnectDevice.Name = "MenuItem_DisconnectDevice"
        Me.MenuItem_DisconnectDevice.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.MenuItem_DisconnectDevice.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_DisconnectDevice.Text = "&Disconnect Device"
        '
        'ToolStrip_RefreshPortList
        '
        Me.ToolStrip_RefreshPortList.Image = CType(resources.GetObject("ToolStrip_RefreshPortList.Image"), System.Drawing.Image)
        Me.ToolStrip_RefreshPortList.Name = "ToolStrip_RefreshPortList"
        Me.ToolStrip_RefreshPortList.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolStrip_RefreshPortList.Size = New System.Drawing.Size(210, 22)
        Me.ToolStrip_RefreshPortList.Text = "Refresh &Port List"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(207, 6)
        '
        'MenuItem_DeviceInformation
        '
        Me.MenuItem_DeviceInformation.Name = "MenuItem_DeviceInformation"
        Me.MenuItem_DeviceInformation.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_DeviceInformation.Text = "Device &Information"
        '
        'MenuItem_DeviceCheck
        '
        Me.MenuItem_DeviceCheck.Name = "MenuItem_DeviceCheck"
        Me.MenuItem_DeviceCheck.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_DeviceCheck.Text = "Device Chec&k"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(207, 6)
        '
        'MenuItem_UnlockBootloader
        '
        Me.MenuItem_UnlockBootloader.Name = "MenuItem_UnlockBootloader"
        Me.MenuItem_UnlockBootloader.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.MenuItem_UnlockBootloader.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_UnlockBootloader.Text = "&Unlock Bootloader"
        '
        'MenuItem_LockBootloader
        '
        Me.MenuItem_LockBootloader.Name = "MenuItem_LockBootloader"
        Me.MenuItem_LockBootloader.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_LockBootloader.Text = "&Lock Bootloader"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(207, 6)
        '
        'MenuItem_EraseDevice
        '
        Me.MenuItem_EraseDevice.Image = CType(resources.GetObject("MenuItem_EraseDevice.Image"), System.Drawing.Image)
        Me.MenuItem_EraseDevice.Name = "MenuItem_EraseDevice"
        Me.MenuItem_EraseDevice.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_EraseDevice.Text = "&Erase Device"
        '
        'MenuItem_ReadDevice
        '
        Me.MenuItem_ReadDevice.Name = "MenuItem_ReadDevice"
        Me.MenuItem_ReadDevice.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_ReadDevice.Text = "&Read Device"
        '
        'MenuItem_WriteDevice
        '
        Me.MenuItem_WriteDevice.Name = "MenuItem_WriteDevice"
        Me.MenuItem_WriteDevice.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.MenuItem_WriteDevice.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_WriteDevice.Text = "&Write Device"
        '
        'MenuItem_DeviceFWCheck
        '
        Me.MenuItem_DeviceFWCheck.Name = "MenuItem_DeviceFWCheck"
        Me.MenuItem_DeviceFWCheck.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_DeviceFWCheck.Text = "Device FW Check"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(207, 6)
        '
        'MenuItem_ResetDevice
        '
        Me.MenuItem_ResetDevice.Image = CType(resources.GetObject("MenuItem_ResetDevice.Image"), System.Drawing.Image)
        Me.MenuItem_ResetDevice.Name = "MenuItem_ResetDevice"
        Me.MenuItem_ResetDevice.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.MenuItem_ResetDevice.Size = New System.Drawing.Size(210, 22)
        Me.MenuItem_ResetDevice.Text = "Reset &Device"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnablehexReloadToolStripMenuItem, Me.ToolStripMenuItem8, Me.ToolStripMenuItem_AdvancedSettings, Me.DebugToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "&Settings"
        '
        'EnablehexReloadToolStripMenuItem
        '
        Me.EnablehexReloadToolStripMenuItem.Name = "EnablehexReloadToolStripMenuItem"
        Me.EnablehexReloadToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.EnablehexReloadToolStripMenuItem.Text = "&Enable .hex reload"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(169, 6)
        '
        'ToolStripMenuItem_AdvancedSettings
        '
        Me.ToolStripMenuItem_AdvancedSettings.Name = "ToolStripMenuItem_AdvancedSettings"
        Me.ToolStripMenuItem_AdvancedSettings.Size = New System.Drawing.Size(172, 22)
        Me.ToolStripMenuItem_AdvancedSettings.Text = "&Advanced Settings"
        '
        'DebugToolStripMenuItem
        '
        Me.DebugToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DebugLevelToolStripMenuItem})
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DebugToolStripMenuItem.Text = "&Debug"
        '
        'DebugLevelToolStripMenuItem
        '
        Me.DebugLevelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Debug_Level_1, Me.Debug_Level_2, Me.Debug_Level_3})
        Me.DebugLevelToolStripMenuItem.Name = "DebugLevelToolStripMenuItem"
        Me.DebugLevelToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.DebugLevelToolStripMenuItem.Text = "Debug &Level"
        '
        'Debug_Level_1
        '
        Me.Debug_Level_1.Checked = True
        Me.Debug_Level_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Debug_Level_1.Name = "Debug_Level_1"
        Me.Debug_Level_1.Size = New System.Drawing.Size(80, 22)
        Me.Debug_Level_1.Text = "&1"
        '
        'Debug_Level_2
        '
        Me.Debug_Level_2.Name = "Debug_Level_2"
        Me.Debug_Level_2.Size = New System.Drawing.Size(80, 22)
        Me.Debug_Level_2.Text = "&2"
        '
        'Debug_Level_3
        '
        Me.Debug_Level_3.Name = "Debug_Level_3"
        Me.Debug_Level_3.Size = New System.Drawing.Size(80, 22)
        Me.Debug_Level_3.Text = "&3"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HistoryToolStripMenuItem, Me.ToolStripMenuItem10, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'HistoryToolStripMenuItem
        '
        Me.HistoryToolStripMenuItem.Name = "HistoryToolStripMenuItem"
        Me.HistoryToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HistoryToolStripMenuItem.Text = "H&istory"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(149, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.Label_Device, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel1, Me.Label_LoadedFile})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 467)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(791, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(48, 17)
        Me.ToolStripStatusLabel2.Text = "Device: "
        '
        'Label_Device
        '
        Me.Label_Device.Name = "Label_Device"
        Me.Label_Device.Size = New System.Drawing.Size(12, 17)
        Me.Label_Device.Text = "-"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(25, 17)
        Me.ToolStripStatusLabel3.Text = "      "
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(31, 17)
        Me.ToolStripStatusLabel1.Text = "File: "
        '
        'Label_LoadedFile
        '
        Me.Label_LoadedFile.Name = "Label_LoadedFile"
        Me.Label_LoadedFile.Size = New System.Drawing.Size(12, 17)
        Me.Label_LoadedFile.Text = "-"
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Location = New System.Drawing.Point(0, 66)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(791, 398)
        Me.TabControl.TabIndex = 3
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Controls.Add(Me.GroupBox7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(783, 372)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Programmer"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.ComboBox_PortList)
        Me.GroupBox10.Controls.Add(Me.Label29)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox10.Location = New System.Drawing.Point(302, 96)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(473, 83)
        Me.GroupBox10.TabIndex = 11
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Communication"
        '
        'ComboBox_PortList
        '
        Me.ComboBox_PortList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_PortList.FormattingEnabled = True
        Me.ComboBox_PortList.Location = New System.Drawing.Point(42, 33)
        Me.ComboBox_PortList.Name = "ComboBox_PortList"
        Me.ComboBox_PortList.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox_PortList.TabIndex = 5
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label29.Location = New System.Drawing.Point(7, 38)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 13)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Port :"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.ListBox_Terminal)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox9.Location = New System.Drawing.Point(8, 185)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(767, 168)
        Me.GroupBox9.TabIndex = 10
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Terminal"
        '
        'ListBox_Terminal
        '
        Me.ListBox_Terminal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox_Terminal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_Terminal.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ListBox_Terminal.FormattingEnabled = True
        Me.ListBox_Terminal.Location = New System.Drawing.Point(6, 24)
        Me.ListBox_Terminal.Name = "ListBox_Terminal"
        Me.ListBox_Terminal.Size = New System.Drawing.Size(755, 134)
        Me.ListBox_Terminal.TabIndex = 9
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.Button_Load_File)
        Me.GroupBox8.Controls.Add(Me.TextBox_Selected_File)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox8.Location = New System.Drawing.Point(302, 21)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(473, 69)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "File"
        '
        'Button_Load_File
        '
        Me.Button_Load_File.Location = New System.Drawing.Point(220, 26)
        Me.Button_Load_File.Name = "Button_Load_File"
        Me.Button_Load_File.Size = New System.Drawing.Size(41, 22)
        Me.Button_Load_File.TabIndex = 3
        Me.Button_Load_File.Text = "..."
        Me.Button_Load_File.UseVisualStyleBackColor = True
        '
        'TextBox_Selected_File
        '
        Me.TextBox_Selected_File.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Selected_File.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox_Selected_File.Location = New System.Drawing.Point(42, 28)
        Me.TextBox_Selected_File.Name = "TextBox_Selected_File"
        Me.TextBox_Selected_File.Size = New System.Drawing.Size(172, 20)
        Me.TextBox_Selected_File.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label16.Location = New System.Drawing.Point(7, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "File :"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CheckBox_Erase_ID_Memory_before_Programming)
        Me.GroupBox7.Controls.Add(Me.CheckBox_Check_Memory_After_Programming)
        Me.GroupBox7.Controls.Add(Me.CheckBox_Erase_Flash_before_Programming)
        Me.GroupBox7.Controls.Add(Me.CheckBox_Erase_EEPROM_before_Programming)
        Me.GroupBox7.Controls.Add(Me.ComboBox_Device)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox7.Location = New System.Drawing.Point(8, 21)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(282, 158)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Device"
        '
        'CheckBox_Erase_ID_Memory_before_Programming
        '
        Me.CheckBox_Erase_ID_Memory_before_Programming.AutoSize = True
        Me.CheckBox_Erase_ID_Memory_before_Programming.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Erase_ID_Memory_before_Programming.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox_Erase_ID_Memory_before_Programming.Location = New System.Drawing.Point(10, 108)
        Me.CheckBox_Erase_ID_Memory_before_Programming.Name = "CheckBox_Erase_ID_Memory_before_Programming"
        Me.CheckBox_Erase_ID_Memory_before_Programming.Size = New System.Drawing.Size(203, 17)
        Me.CheckBox_Erase_ID_Memory_before_Programming.TabIndex = 9
        Me.CheckBox_Erase_ID_Memory_before_Programming.Text = "Erase ID Memory before programming"
        Me.CheckBox_Erase_ID_Memory_before_Programming.UseVisualStyleBackColor = True
        '
        'CheckBox_Check_Memory_After_Programming
        '
        Me.CheckBox_Check_Memory_After_Programming.AutoSize = True
        Me.CheckBox_Check_Memory_After_Programming.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Check_Memory_After_Programming.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox_Check_Memory_After_Programming.Location = New System.Drawing.Point(10, 131)
        Me.CheckBox_Check_Memory_After_Programming.Name = "CheckBox_Check_Memory_After_Programming"
        Me.CheckBox_Check_Memory_After_Programming.Size = New System.Drawing.Size(201, 17)
        Me.CheckBox_Check_Memory_After_Programming.TabIndex = 8
        Me.CheckBox_Check_Memory_After_Programming.Text = "Check the memory after programming"
        Me.CheckBox_Check_Memory_After_Programming.UseVisualStyleBackColor = True
        '
        'CheckBox_Erase_Flash_before_Programming
        '
        Me.CheckBox_Erase_Flash_before_Programming.AutoSize = True
        Me.CheckBox_Erase_Flash_before_Programming.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Erase_Flash_before_Programming.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox_Erase_Flash_before_Programming.Location = New System.Drawing.Point(10, 62)
        Me.CheckBox_Erase_Flash_before_Programming.Name = "CheckBox_Erase_Flash_before_Programming"
        Me.CheckBox_Erase_Flash_before_Programming.Size = New System.Drawing.Size(177, 17)
        Me.CheckBox_Erase_Flash_before_Programming.TabIndex = 7
        Me.CheckBox_Erase_Flash_before_Programming.Text = "Erase Flash before programming"
        Me.CheckBox_Erase_Flash_before_Programming.UseVisualStyleBackColor = True
        '
        'CheckBox_Erase_EEPROM_before_Programming
        '
        Me.CheckBox_Erase_EEPROM_before_Programming.AutoSize = True
        Me.CheckBox_Erase_EEPROM_before_Programming.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Erase_EEPROM_before_Programming.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox_Erase_EEPROM_before_Programming.Location = New System.Drawing.Point(10, 85)
        Me.CheckBox_Erase_EEPROM_before_Programming.Name = "CheckBox_Erase_EEPROM_before_Programming"
        Me.CheckBox_Erase_EEPROM_before_Programming.Size = New System.Drawing.Size(198, 17)
        Me.CheckBox_Erase_EEPROM_before_Programming.TabIndex = 6
        Me.CheckBox_Erase_EEPROM_before_Programming.Text = "Erase EEPROM before programming"
        Me.CheckBox_Erase_EEPROM_before_Programming.UseVisualStyleBackColor = True
        '
        'ComboBox_Device
        '
        Me.ComboBox_Device.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox_Device.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox_Device.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_Device.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ComboBox_Device.FormattingEnabled = True
        Me.ComboBox_Device.Location = New System.Drawing.Point(60, 28)
        Me.ComboBox_Device.MaxDropDownItems = 5
        Me.ComboBox_Device.Name = "ComboBox_Device"
        Me.ComboBox_Device.Size = New System.Drawing.Size(181, 21)
        Me.ComboBox_Device.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label18.Location = New System.Drawing.Point(7, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Device :"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ListView_Program_Memory)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(783, 372)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Program Memory"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ListView_Program_Memory
        '
        Me.ListView_Program_Memory.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView_Program_Memory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Program_Memory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Column_Address, Me.Column_Data_0, Me.Column_Data_1, Me.Column_Data_2, Me.Column_Data_3, Me.Column_Data_4, Me.Column_Data_5, Me.Column_Data_6, Me.Column_Data_7, Me.Column_Data_8, Me.Column_Data_9, Me.Column_Data_10, Me.Column_Data_11, Me.Column_Data_12, Me.Column_Data_13, Me.Column_Data_14, Me.Column_Data_15, Me.Column_ASCII})
        Me.ListView_Program_Memory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Program_Memory.GridLines = True
        Me.ListView_Program_Memory.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_Program_Memory.HideSelection = False
        Me.ListView_Program_Memory.HotTracking = True
        Me.ListView_Program_Memory.HoverSelection = True
        Me.ListView_Program_Memory.Location = New System.Drawing.Point(6, 6)
        Me.ListView_Program_Memory.Name = "ListView_Program_Memory"
        Me.ListView_Program_Memory.Size = New System.Drawing.Size(774, 350)
        Me.ListView_Program_Memory.TabIndex = 17
        Me.ListView_Program_Memory.UseCompatibleStateImageBehavior = False
        Me.ListView_Program_Memory.View = System.Windows.Forms.View.Details
        '
        'Column_Address
        '
        Me.Column_Address.Text = "Address"
        Me.Column_Address.Width = 78
        '
        'Column_Data_0
        '
        Me.Column_Data_0.Text = "00"
        Me.Column_Data_0.Width = 28
        '
        'Column_Data_1
        '
        Me.Column_Data_1.Text = "01"
        Me.Column_Data_1.Width = 28
        '
        'Column_Data_2
        '
        Me.Column_Data_2.Text = "02"
        Me.Column_Data_2.Width = 28
        '
        'Column_Data_3
        '
        Me.Column_Data_3.Text = "03"
        Me.Column_Data_3.Width = 28
        '
        'Column_Data_4
        '
        Me.Column_Data_4.Text = "04"
        Me.Column_Data_4.Width = 28
        '
        'Column_Data_5
        '
        Me.Column_Data_5.Text = "05"
        Me.Column_Data_5.Width = 28
        '
        'Column_Data_6
        '
        Me.Column_Data_6.Text = "06"
        Me.Column_Data_6.Width = 28
        '
        'Column_Data_7
        '
        Me.Column_Data_7.Text = "07"
        Me.Column_Data_7.Width = 28
        '
        'Column_Data_8
        '
        Me.Column_Data_8.Text = "08"
        Me.Column_Data_8.Width = 28
        '
        'Column_Data_9
        '
        Me.Column_Data_9.Text = "09"
        Me.Column_Data_9.Width = 28
        '
        'Column_Data_10
        '
        Me.Column_Data_10.Text = "0A"
        Me.Column_Data_10.Width = 28
        '
        'Column_Data_11
        '
        Me.Column_Data_11.Text = "0B"
        Me.Column_Data_11.Width = 28
        '
        'Column_Data_12
        '
        Me.Column_Data_12.Text = "0C"
        Me.Column_Data_12.Width = 28
        '
        'Column_Data_13
        '
        Me.Column_Data_13.Text = "0D"
        Me.Column_Data_13.Width = 28
        '
        'Column_Data_14
        '
        Me.Column_Data_14.Text = "0E"
        Me.Column_Data_14.Width = 28
        '
        'Column_Data_15
        '
        Me.Column_Data_15.Text = "0F"
        Me.Column_Data_15.Width = 28
        '
        'Column_ASCII
        '
        Me.Column_ASCII.Text = "ASCII"
        Me.Column_ASCII.Width = 155
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ListView_EEPROM_Memory)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(783, 372)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "EEPROM Memory"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ListView_EEPROM_Memory
        '
        Me.ListView_EEPROM_Memory.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView_EEPROM_Memory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_EEPROM_Memory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.ListView_EEPROM_Memory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_EEPROM_Memory.GridLines = True
        Me.ListView_EEPROM_Memory.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_EEPROM_Memory.Location = New System.Drawing.Point(6, 6)
        Me.ListView_EEPROM_Memory.Name = "ListView_EEPROM_Memory"
        Me.ListView_EEPROM_Memory.Size = New System.Drawing.Size(774, 350)
        Me.ListView_EEPROM_Memory.TabIndex = 18
        Me.ListView_EEPROM_Memory.UseCompatibleStateImageBehavior = False
        Me.ListView_EEPROM_Memory.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Address"
        Me.ColumnHeader1.Width = 78
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "00"
        Me.ColumnHeader2.Width = 28
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "01"
        Me.ColumnHeader3.Width = 28
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "02"
        Me.ColumnHeader4.Width = 28
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "03"
        Me.ColumnHeader5.Width = 28
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "04"
        Me.ColumnHeader6.Width = 28
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "05"
        Me.ColumnHeader7.Width = 28
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "06"
        Me.ColumnHeader8.Width = 28
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "07"
        Me.ColumnHeader9.Width = 28
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "08"
        Me.ColumnHeader10.Width = 28
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "09"
        Me.ColumnHeader11.Width = 28
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "0A"
        Me.ColumnHeader12.Width = 28
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "0B"
        Me.ColumnHeader13.Width = 28
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "0C"
        Me.ColumnHeader14.Width = 28
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "0D"
        Me.ColumnHeader15.Width = 28
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "0E"
        Me.ColumnHeader16.Width = 28
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "0F"
        Me.ColumnHeader17.Width = 28
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "ASCII"
        Me.ColumnHeader18.Width = 155
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.ListView_ID_Memory)
        Me.TabPage4.Controls.Add(Me.ListView_Configuration_Memory)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(783, 372)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Other Memory"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label27.Location = New System.Drawing.Point(3, 173)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(67, 13)
        Me.Label27.TabIndex = 22
        Me.Label27.Text = "ID Memory"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label26.Location = New System.Drawing.Point(3, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(129, 13)
        Me.Label26.TabIndex = 21
        Me.Label26.Text = "Configuration Memory"
        '
        'ListView_ID_Memory
        '
        Me.ListView_ID_Memory.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView_ID_Memory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_ID_Memory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50, Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader53, Me.ColumnHeader54})
        Me.ListView_ID_Memory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_ID_Memory.GridLines = True
        Me.ListView_ID_Memory.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_ID_Memory.Location = New System.Drawing.Point(3, 190)
        Me.ListView_ID_Memory.Name = "ListView_ID_Memory"
        Me.ListView_ID_Memory.Size = New System.Drawing.Size(777, 165)
        Me.ListView_ID_Memory.TabIndex = 20
        Me.ListView_ID_Memory.UseCompatibleStateImageBehavior = False
        Me.ListView_ID_Memory.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "Address"
        Me.ColumnHeader37.Width = 78
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "00"
        Me.ColumnHeader38.Width = 28
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "01"
        Me.ColumnHeader39.Width = 28
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "02"
        Me.ColumnHeader40.Width = 28
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "03"
        Me.ColumnHeader41.Width = 28
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "04"
        Me.ColumnHeader42.Width = 28
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "05"
        Me.ColumnHeader43.Width = 28
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "06"
        Me.ColumnHeader44.Width = 28
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "07"
        Me.ColumnHeader45.Width = 28
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = "08"
        Me.ColumnHeader46.Width = 28
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = "09"
        Me.ColumnHeader47.Width = 28
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "0A"
        Me.ColumnHeader48.Width = 28
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "0B"
        Me.ColumnHeader49.Width = 28
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "0C"
        Me.ColumnHeader50.Width = 28
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Text = "0D"
        Me.ColumnHeader51.Width = 28
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.Text = "0E"
        Me.ColumnHeader52.Width = 28
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "0F"
        Me.ColumnHeader53.Width = 28
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "ASCII"
        Me.ColumnHeader54.Width = 155
        '
        'ListView_Configuration_Memory
        '
        Me.ListView_Configuration_Memory.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView_Configuration_Memory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Configuration_Memory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36})
        Me.ListView_Configuration_Memory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Configuration_Memory.GridLines = True
        Me.ListView_Configuration_Memory.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView_Configuration_Memory.Location = New System.Drawing.Point(3, 38)
        Me.ListView_Configuration_Memory.Name = "ListView_Configuration_Memory"
        Me.ListView_Configuration_Memory.Size = New System.Drawing.Size(777, 112)
        Me.ListView_Configuration_Memory.TabIndex = 19
        Me.ListView_Configuration_Memory.UseCompatibleStateImageBehavior = False
        Me.ListView_Configuration_Memory.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Address"
        Me.ColumnHeader19.Width = 78
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "00"
        Me.ColumnHeader20.Width = 28
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "01"
        Me.ColumnHeader21.Width = 28
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "02"
        Me.ColumnHeader22.Width = 28
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "03"
        Me.ColumnHeader23.Width = 28
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "04"
        Me.ColumnHeader24.Width = 28
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "05"
        Me.ColumnHeader25.Width = 28
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "06"
        Me.ColumnHeader26.Width = 28
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "07"
        Me.ColumnHeader27.Width = 28
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "08"
        Me.ColumnHeader28.Width = 28
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "09"
        Me.ColumnHeader29.Width = 28
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "0A"
        Me.ColumnHeader30.Width = 28
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "0B"
        Me.ColumnHeader31.Width = 28
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "0C"
        Me.ColumnHeader32.Width = 28
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "0D"
        Me.ColumnHeader33.Width = 28
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "0E"
        Me.ColumnHeader34.Width = 28
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "0F"
        Me.ColumnHeader35.Width = 28
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "ASCII"
        Me.ColumnHeader36.Width = 155
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(783, 372)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Device Info"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Parameter_Label_Password)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Parameter_Label_Bitrate)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.Parameter_Label_Boot_Type_ID)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.TextBox_Host_Address)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.Parameter_Label_BootloaderVersion)
        Me.GroupBox6.Controls.Add(Me.Parameter_Label_Protocol)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Parameter_Label_BootloaderMemorySize)
        Me.GroupBox6.Controls.Add(Me.Parameter_Label_BootloaderStartAddress)
        Me.GroupBox6.Controls.Add(Me.TextBox_Device_Address)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.ComboBox_BootloaderTypes)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox6.Location = New System.Drawing.Point(393, 14)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(380, 174)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Bootloader"
        '
        'Parameter_Label_Password
        '
        Me.Parameter_Label_Password.AutoSize = True
        Me.Parameter_Label_Password.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_Password.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_Password.Location = New System.Drawing.Point(82, 105)
        Me.Parameter_Label_Password.Name = "Parameter_Label_Password"
        Me.Parameter_Label_Password.Size = New System.Drawing.Size(53, 13)
        Me.Parameter_Label_Password.TabIndex = 31
        Me.Parameter_Label_Password.Text = "Password"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label33.Location = New System.Drawing.Point(14, 105)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(69, 13)
        Me.Label33.TabIndex = 30
        Me.Label33.Text = "Password :"
        '
        'Parameter_Label_Bitrate
        '
        Me.Parameter_Label_Bitrate.AutoSize = True
        Me.Parameter_Label_Bitrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_Bitrate.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_Bitrate.Location = New System.Drawing.Point(243, 130)
        Me.Parameter_Label_Bitrate.Name = "Parameter_Label_Bitrate"
        Me.Parameter_Label_Bitrate.Size = New System.Drawing.Size(37, 13)
        Me.Parameter_Label_Bitrate.TabIndex = 29
        Me.Parameter_Label_Bitrate.Text = "Bitrate"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label32.Location = New System.Drawing.Point(185, 130)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(52, 13)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = "Bitrate :"
        '
        'Parameter_Label_Boot_Type_ID
        '
        Me.Parameter_Label_Boot_Type_ID.AutoSize = True
        Me.Parameter_Label_Boot_Type_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_Boot_Type_ID.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_Boot_Type_ID.Location = New System.Drawing.Point(76, 56)
        Me.Parameter_Label_Boot_Type_ID.Name = "Parameter_Label_Boot_Type_ID"
        Me.Parameter_Label_Boot_Type_ID.Size = New System.Drawing.Size(48, 13)
        Me.Parameter_Label_Boot_Type_ID.TabIndex = 27
        Me.Parameter_Label_Boot_Type_ID.Text = "Type_ID"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label31.Location = New System.Drawing.Point(14, 56)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 13)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "Type ID:"
        '
        'TextBox_Host_Address
        '
        Me.TextBox_Host_Address.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Host_Address.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox_Host_Address.Location = New System.Drawing.Point(295, 79)
        Me.TextBox_Host_Address.Name = "TextBox_Host_Address"
        Me.TextBox_Host_Address.Size = New System.Drawing.Size(69, 20)
        Me.TextBox_Host_Address.TabIndex = 25
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label28.Location = New System.Drawing.Point(185, 82)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 13)
        Me.Label28.TabIndex = 24
        Me.Label28.Text = "Host Address :"
        '
        'Parameter_Label_BootloaderVersion
        '
        Me.Parameter_Label_BootloaderVersion.AutoSize = True
        Me.Parameter_Label_BootloaderVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_BootloaderVersion.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_BootloaderVersion.Location = New System.Drawing.Point(82, 79)
        Me.Parameter_Label_BootloaderVersion.Name = "Parameter_Label_BootloaderVersion"
        Me.Parameter_Label_BootloaderVersion.Size = New System.Drawing.Size(42, 13)
        Me.Parameter_Label_BootloaderVersion.TabIndex = 23
        Me.Parameter_Label_BootloaderVersion.Text = "Version"
        '
        'Parameter_Label_Protocol
        '
        Me.Parameter_Label_Protocol.AutoSize = True
        Me.Parameter_Label_Protocol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_Protocol.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_Protocol.Location = New System.Drawing.Point(247, 108)
        Me.Parameter_Label_Protocol.Name = "Parameter_Label_Protocol"
        Me.Parameter_Label_Protocol.Size = New System.Drawing.Size(46, 13)
        Me.Parameter_Label_Protocol.TabIndex = 22
        Me.Parameter_Label_Protocol.Text = "Protocol"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label25.Location = New System.Drawing.Point(14, 79)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(57, 13)
        Me.Label25.TabIndex = 21
        Me.Label25.Text = "Version :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label24.Location = New System.Drawing.Point(185, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(62, 13)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "Protocol :"
        '
        'Parameter_Label_BootloaderMemorySize
        '
        Me.Parameter_Label_BootloaderMemorySize.AutoSize = True
        Me.Parameter_Label_BootloaderMemorySize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_BootloaderMemorySize.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_BootloaderMemorySize.Location = New System.Drawing.Point(107, 153)
        Me.Parameter_Label_BootloaderMemorySize.Name = "Parameter_Label_BootloaderMemorySize"
        Me.Parameter_Label_BootloaderMemorySize.Size = New System.Drawing.Size(64, 13)
        Me.Parameter_Label_BootloaderMemorySize.TabIndex = 19
        Me.Parameter_Label_BootloaderMemorySize.Text = "MemorySize"
        '
        'Parameter_Label_BootloaderStartAddress
        '
        Me.Parameter_Label_BootloaderStartAddress.AutoSize = True
        Me.Parameter_Label_BootloaderStartAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_BootloaderStartAddress.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_BootloaderStartAddress.Location = New System.Drawing.Point(107, 131)
        Me.Parameter_Label_BootloaderStartAddress.Name = "Parameter_Label_BootloaderStartAddress"
        Me.Parameter_Label_BootloaderStartAddress.Size = New System.Drawing.Size(67, 13)
        Me.Parameter_Label_BootloaderStartAddress.TabIndex = 18
        Me.Parameter_Label_BootloaderStartAddress.Text = "StartAddress"
        '
        'TextBox_Device_Address
        '
        Me.TextBox_Device_Address.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Device_Address.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox_Device_Address.Location = New System.Drawing.Point(295, 53)
        Me.TextBox_Device_Address.Name = "TextBox_Device_Address"
        Me.TextBox_Device_Address.Size = New System.Drawing.Size(69, 20)
        Me.TextBox_Device_Address.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label15.Location = New System.Drawing.Point(185, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Device Address :"
        '
        'ComboBox_BootloaderTypes
        '
        Me.ComboBox_BootloaderTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_BootloaderTypes.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ComboBox_BootloaderTypes.FormattingEnabled = True
        Me.ComboBox_BootloaderTypes.Location = New System.Drawing.Point(63, 20)
        Me.ComboBox_BootloaderTypes.Name = "ComboBox_BootloaderTypes"
        Me.ComboBox_BootloaderTypes.Size = New System.Drawing.Size(301, 21)
        Me.ComboBox_BootloaderTypes.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label14.Location = New System.Drawing.Point(14, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Type :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label12.Location = New System.Drawing.Point(14, 153)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Size :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(14, 131)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Start Address :"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Parameter_Label_AddressWidth)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Parameter_Label_Version)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Parameter_Label_Architecture)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Parameter_Label_DeviceID)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Parameter_Label_Device)
        Me.GroupBox5.Controls.Add(Me.Parameter_Label_MemoryOrder)
        Me.GroupBox5.Controls.Add(Me.Parameter_Label_WordSize)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox5.Location = New System.Drawing.Point(6, 14)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(378, 174)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Device"
        '
        'Parameter_Label_AddressWidth
        '
        Me.Parameter_Label_AddressWidth.AutoSize = True
        Me.Parameter_Label_AddressWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_AddressWidth.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_AddressWidth.Location = New System.Drawing.Point(322, 75)
        Me.Parameter_Label_AddressWidth.Name = "Parameter_Label_AddressWidth"
        Me.Parameter_Label_AddressWidth.Size = New System.Drawing.Size(73, 13)
        Me.Parameter_Label_AddressWidth.TabIndex = 21
        Me.Parameter_Label_AddressWidth.Text = "AddressWidth"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label21.Location = New System.Drawing.Point(219, 75)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(97, 13)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "Address Width :"
        '
        'Parameter_Label_Version
        '
        Me.Parameter_Label_Version.AutoSize = True
        Me.Parameter_Label_Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_Version.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_Version.Location = New System.Drawing.Point(322, 49)
        Me.Parameter_Label_Version.Name = "Parameter_Label_Version"
        Me.Parameter_Label_Version.Size = New System.Drawing.Size(42, 13)
        Me.Parameter_Label_Version.TabIndex = 19
        Me.Parameter_Label_Version.Text = "Version"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label20.Location = New System.Drawing.Point(219, 49)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 13)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "Version :"
        '
        'Parameter_Label_Architecture
        '
        Me.Parameter_Label_Architecture.AutoSize = True
        Me.Parameter_Label_Architecture.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_Architecture.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_Architecture.Location = New System.Drawing.Point(322, 23)
        Me.Parameter_Label_Architecture.Name = "Parameter_Label_Architecture"
        Me.Parameter_Label_Architecture.Size = New System.Drawing.Size(64, 13)
        Me.Parameter_Label_Architecture.TabIndex = 17
        Me.Parameter_Label_Architecture.Text = "Architecture"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label19.Location = New System.Drawing.Point(219, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 13)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "Architecture :"
        '
        'Parameter_Label_DeviceID
        '
        Me.Parameter_Label_DeviceID.AutoSize = True
        Me.Parameter_Label_DeviceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_DeviceID.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_DeviceID.Location = New System.Drawing.Point(104, 49)
        Me.Parameter_Label_DeviceID.Name = "Parameter_Label_DeviceID"
        Me.Parameter_Label_DeviceID.Size = New System.Drawing.Size(52, 13)
        Me.Parameter_Label_DeviceID.TabIndex = 15
        Me.Parameter_Label_DeviceID.Text = "DeviceID"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label17.Location = New System.Drawing.Point(8, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Device ID :"
        '
        'Parameter_Label_Device
        '
        Me.Parameter_Label_Device.AutoSize = True
        Me.Parameter_Label_Device.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_Device.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_Device.Location = New System.Drawing.Point(104, 23)
        Me.Parameter_Label_Device.Name = "Parameter_Label_Device"
        Me.Parameter_Label_Device.Size = New System.Drawing.Size(41, 13)
        Me.Parameter_Label_Device.TabIndex = 13
        Me.Parameter_Label_Device.Text = "Device"
        '
        'Parameter_Label_MemoryOrder
        '
        Me.Parameter_Label_MemoryOrder.AutoSize = True
        Me.Parameter_Label_MemoryOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_MemoryOrder.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_MemoryOrder.Location = New System.Drawing.Point(104, 101)
        Me.Parameter_Label_MemoryOrder.Name = "Parameter_Label_MemoryOrder"
        Me.Parameter_Label_MemoryOrder.Size = New System.Drawing.Size(70, 13)
        Me.Parameter_Label_MemoryOrder.TabIndex = 12
        Me.Parameter_Label_MemoryOrder.Text = "MemoryOrder"
        '
        'Parameter_Label_WordSize
        '
        Me.Parameter_Label_WordSize.AutoSize = True
        Me.Parameter_Label_WordSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_WordSize.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_WordSize.Location = New System.Drawing.Point(104, 75)
        Me.Parameter_Label_WordSize.Name = "Parameter_Label_WordSize"
        Me.Parameter_Label_WordSize.Size = New System.Drawing.Size(53, 13)
        Me.Parameter_Label_WordSize.TabIndex = 11
        Me.Parameter_Label_WordSize.Text = "WordSize"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(7, 101)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Memory order :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(8, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Word size :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(8, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Device :"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Parameter_Label_ConfigurationMemorySize)
        Me.GroupBox4.Controls.Add(Me.Parameter_Label_ConfigurationMemoryStartAddress)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.CheckBox_Enable_Configuration_Programming)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(393, 194)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(184, 164)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Configuration Memory"
        '
        'Parameter_Label_ConfigurationMemorySize
        '
        Me.Parameter_Label_ConfigurationMemorySize.AutoSize = True
        Me.Parameter_Label_ConfigurationMemorySize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_ConfigurationMemorySize.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_ConfigurationMemorySize.Location = New System.Drawing.Point(104, 53)
        Me.Parameter_Label_ConfigurationMemorySize.Name = "Parameter_Label_ConfigurationMemorySize"
        Me.Parameter_Label_ConfigurationMemorySize.Size = New System.Drawing.Size(64, 13)
        Me.Parameter_Label_ConfigurationMemorySize.TabIndex = 17
        Me.Parameter_Label_ConfigurationMemorySize.Text = "MemorySize"
        '
        'Parameter_Label_ConfigurationMemoryStartAddress
        '
        Me.Parameter_Label_ConfigurationMemoryStartAddress.AutoSize = True
        Me.Parameter_Label_ConfigurationMemoryStartAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_ConfigurationMemoryStartAddress.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_ConfigurationMemoryStartAddress.Location = New System.Drawing.Point(104, 31)
        Me.Parameter_Label_ConfigurationMemoryStartAddress.Name = "Parameter_Label_ConfigurationMemoryStartAddress"
        Me.Parameter_Label_ConfigurationMemoryStartAddress.Size = New System.Drawing.Size(67, 13)
        Me.Parameter_Label_ConfigurationMemoryStartAddress.TabIndex = 16
        Me.Parameter_Label_ConfigurationMemoryStartAddress.Text = "StartAddress"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(7, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Memory Size :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(7, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Start Address :"
        '
        'CheckBox_Enable_Configuration_Programming
        '
        Me.CheckBox_Enable_Configuration_Programming.AutoSize = True
        Me.CheckBox_Enable_Configuration_Programming.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Enable_Configuration_Programming.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox_Enable_Configuration_Programming.Location = New System.Drawing.Point(10, 141)
        Me.CheckBox_Enable_Configuration_Programming.Name = "CheckBox_Enable_Configuration_Programming"
        Me.CheckBox_Enable_Configuration_Programming.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox_Enable_Configuration_Programming.TabIndex = 0
        Me.CheckBox_Enable_Configuration_Programming.Text = "Enable programming"
        Me.CheckBox_Enable_Configuration_Programming.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Parameter_Label_IDMemorySize)
        Me.GroupBox3.Controls.Add(Me.Parameter_Label_IDMemoryStartAddress)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.CheckBox_Enable_ID_Programming)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(589, 194)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(184, 164)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ID Memory"
        '
        'Parameter_Label_IDMemorySize
        '
        Me.Parameter_Label_IDMemorySize.AutoSize = True
        Me.Parameter_Label_IDMemorySize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_IDMemorySize.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_IDMemorySize.Location = New System.Drawing.Point(104, 53)
        Me.Parameter_Label_IDMemorySize.Name = "Parameter_Label_IDMemorySize"
        Me.Parameter_Label_IDMemorySize.Size = New System.Drawing.Size(64, 13)
        Me.Parameter_Label_IDMemorySize.TabIndex = 18
        Me.Parameter_Label_IDMemorySize.Text = "MemorySize"
        '
        'Parameter_Label_IDMemoryStartAddress
        '
        Me.Parameter_Label_IDMemoryStartAddress.AutoSize = True
        Me.Parameter_Label_IDMemoryStartAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_IDMemoryStartAddress.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_IDMemoryStartAddress.Location = New System.Drawing.Point(104, 31)
        Me.Parameter_Label_IDMemoryStartAddress.Name = "Parameter_Label_IDMemoryStartAddress"
        Me.Parameter_Label_IDMemoryStartAddress.Size = New System.Drawing.Size(67, 13)
        Me.Parameter_Label_IDMemoryStartAddress.TabIndex = 16
        Me.Parameter_Label_IDMemoryStartAddress.Text = "StartAddress"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(7, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Memory Size :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(7, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Start Address :"
        '
        'CheckBox_Enable_ID_Programming
        '
        Me.CheckBox_Enable_ID_Programming.AutoSize = True
        Me.CheckBox_Enable_ID_Programming.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Enable_ID_Programming.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox_Enable_ID_Programming.Location = New System.Drawing.Point(10, 141)
        Me.CheckBox_Enable_ID_Programming.Name = "CheckBox_Enable_ID_Programming"
        Me.CheckBox_Enable_ID_Programming.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox_Enable_ID_Programming.TabIndex = 0
        Me.CheckBox_Enable_ID_Programming.Text = "Enable programming"
        Me.CheckBox_Enable_ID_Programming.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Parameter_Label_EEPROMMemorySize)
        Me.GroupBox1.Controls.Add(Me.Parameter_Label_EEPROMMemoryStartAddress)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Enable_EEPROM_Programming)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(200, 194)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 164)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "EEPROM Memory"
        '
        'Parameter_Label_EEPROMMemorySize
        '
        Me.Parameter_Label_EEPROMMemorySize.AutoSize = True
        Me.Parameter_Label_EEPROMMemorySize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_EEPROMMemorySize.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_EEPROMMemorySize.Location = New System.Drawing.Point(104, 53)
        Me.Parameter_Label_EEPROMMemorySize.Name = "Parameter_Label_EEPROMMemorySize"
        Me.Parameter_Label_EEPROMMemorySize.Size = New System.Drawing.Size(64, 13)
        Me.Parameter_Label_EEPROMMemorySize.TabIndex = 16
        Me.Parameter_Label_EEPROMMemorySize.Text = "MemorySize"
        '
        'Parameter_Label_EEPROMMemoryStartAddress
        '
        Me.Parameter_Label_EEPROMMemoryStartAddress.AutoSize = True
        Me.Parameter_Label_EEPROMMemoryStartAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_EEPROMMemoryStartAddress.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_EEPROMMemoryStartAddress.Location = New System.Drawing.Point(104, 31)
        Me.Parameter_Label_EEPROMMemoryStartAddress.Name = "Parameter_Label_EEPROMMemoryStartAddress"
        Me.Parameter_Label_EEPROMMemoryStartAddress.Size = New System.Drawing.Size(67, 13)
        Me.Parameter_Label_EEPROMMemoryStartAddress.TabIndex = 15
        Me.Parameter_Label_EEPROMMemoryStartAddress.Text = "StartAddress"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(7, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Memory Size :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(7, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Start Address :"
        '
        'CheckBox_Enable_EEPROM_Programming
        '
        Me.CheckBox_Enable_EEPROM_Programming.AutoSize = True
        Me.CheckBox_Enable_EEPROM_Programming.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Enable_EEPROM_Programming.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox_Enable_EEPROM_Programming.Location = New System.Drawing.Point(10, 141)
        Me.CheckBox_Enable_EEPROM_Programming.Name = "CheckBox_Enable_EEPROM_Programming"
        Me.CheckBox_Enable_EEPROM_Programming.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox_Enable_EEPROM_Programming.TabIndex = 0
        Me.CheckBox_Enable_EEPROM_Programming.Text = "Enable programming"
        Me.CheckBox_Enable_EEPROM_Programming.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Parameter_Label_EraseBlock)
        Me.GroupBox2.Controls.Add(Me.Parameter_Label_WriteBlock)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Parameter_Label_ProgramMemorySize)
        Me.GroupBox2.Controls.Add(Me.Parameter_Label_ProgramMemoryStartAddress)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.CheckBox_Enable_Flash_Programming)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(7, 194)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(184, 164)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Program Memory"
        '
        'Parameter_Label_EraseBlock
        '
        Me.Parameter_Label_EraseBlock.AutoSize = True
        Me.Parameter_Label_EraseBlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_EraseBlock.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_EraseBlock.Location = New System.Drawing.Point(104, 104)
        Me.Parameter_Label_EraseBlock.Name = "Parameter_Label_EraseBlock"
        Me.Parameter_Label_EraseBlock.Size = New System.Drawing.Size(61, 13)
        Me.Parameter_Label_EraseBlock.TabIndex = 19
        Me.Parameter_Label_EraseBlock.Text = "EraseBlock"
        '
        'Parameter_Label_WriteBlock
        '
        Me.Parameter_Label_WriteBlock.AutoSize = True
        Me.Parameter_Label_WriteBlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_WriteBlock.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_WriteBlock.Location = New System.Drawing.Point(103, 78)
        Me.Parameter_Label_WriteBlock.Name = "Parameter_Label_WriteBlock"
        Me.Parameter_Label_WriteBlock.Size = New System.Drawing.Size(59, 13)
        Me.Parameter_Label_WriteBlock.TabIndex = 18
        Me.Parameter_Label_WriteBlock.Text = "WriteBlock"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label23.Location = New System.Drawing.Point(7, 104)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(83, 13)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "Erase Block :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label22.Location = New System.Drawing.Point(7, 78)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(81, 13)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "Write Block :"
        '
        'Parameter_Label_ProgramMemorySize
        '
        Me.Parameter_Label_ProgramMemorySize.AutoSize = True
        Me.Parameter_Label_ProgramMemorySize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_ProgramMemorySize.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_ProgramMemorySize.Location = New System.Drawing.Point(104, 53)
        Me.Parameter_Label_ProgramMemorySize.Name = "Parameter_Label_ProgramMemorySize"
        Me.Parameter_Label_ProgramMemorySize.Size = New System.Drawing.Size(64, 13)
        Me.Parameter_Label_ProgramMemorySize.TabIndex = 15
        Me.Parameter_Label_ProgramMemorySize.Text = "MemorySize"
        '
        'Parameter_Label_ProgramMemoryStartAddress
        '
        Me.Parameter_Label_ProgramMemoryStartAddress.AutoSize = True
        Me.Parameter_Label_ProgramMemoryStartAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parameter_Label_ProgramMemoryStartAddress.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Parameter_Label_ProgramMemoryStartAddress.Location = New System.Drawing.Point(104, 31)
        Me.Parameter_Label_ProgramMemoryStartAddress.Name = "Parameter_Label_ProgramMemoryStartAddress"
        Me.Parameter_Label_ProgramMemoryStartAddress.Size = New System.Drawing.Size(67, 13)
        Me.Parameter_Label_ProgramMemoryStartAddress.TabIndex = 14
        Me.Parameter_Label_ProgramMemoryStartAddress.Text = "StartAddress"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(6, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Memory Size :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(6, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Start Address :"
        '
        'CheckBox_Enable_Flash_Programming
        '
        Me.CheckBox_Enable_Flash_Programming.AutoSize = True
        Me.CheckBox_Enable_Flash_Programming.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Enable_Flash_Programming.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.CheckBox_Enable_Flash_Programming.Location = New System.Drawing.Point(9, 141)
        Me.CheckBox_Enable_Flash_Programming.Name = "CheckBox_Enable_Flash_Programming"
        Me.CheckBox_Enable_Flash_Programming.Size = New System.Drawing.Size(122, 17)
        Me.CheckBox_Enable_Flash_Programming.TabIndex = 0
        Me.CheckBox_Enable_Flash_Programming.Text = "Enable programming"
        Me.CheckBox_Enable_Flash_Programming.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(660, 469)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(102, 18)
        Me.ProgressBar1.TabIndex = 4
        '
        'Timer_Auto_HEX_Reload
        '
        Me.Timer_Auto_HEX_Reload.Interval = 2000
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStrip_ConnectDevice, Me.ToolStrip_DisconnectDevice})
        Me.ToolStrip2.Location = New System.Drawing.Point(4, 24)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(84, 39)
        Me.ToolStrip2.TabIndex = 5
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStrip_ConnectDevice
        '
        Me.ToolStrip_ConnectDevice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_ConnectDevice.Image = CType(resources.GetObject("ToolStrip_ConnectDevice.Image"), System.Drawing.Image)
        Me.ToolStrip_ConnectDevice.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_ConnectDevice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_ConnectDevice.Name = "ToolStrip_ConnectDevice"
        Me.ToolStrip_ConnectDevice.Size = New System.Drawing.Size(36, 36)
        Me.ToolStrip_ConnectDevice.Text = "Connect Device"
        '
        'ToolStrip_DisconnectDevice
        '
        Me.ToolStrip_DisconnectDevice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_DisconnectDevice.Image = CType(resources.GetObject("ToolStrip_DisconnectDevice.Image"), System.Drawing.Image)
        Me.ToolStrip_DisconnectDevice.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_DisconnectDevice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_DisconnectDevice.Name = "ToolStrip_DisconnectDevice"
        Me.ToolStrip_DisconnectDevice.Size = New System.Drawing.Size(36, 36)
        Me.ToolStrip_DisconnectDevice.Text = "Disconnect Device"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStrip_ImportHexFile})
        Me.ToolStrip3.Location = New System.Drawing.Point(96, 24)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(48, 32)
        Me.ToolStrip3.TabIndex = 6
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStrip_ImportHexFile
        '
        Me.ToolStrip_ImportHexFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStrip_ImportHexFile.Image = CType(resources.GetObject("ToolStrip_ImportHexFile.Image"), System.Drawing.Image)
        Me.ToolStrip_ImportHexFile.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStrip_ImportHexFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStrip_ImportHexFile.Name = "ToolStrip_ImportHexFile"
        Me.ToolStrip_ImportHexFile.Size = New System.Drawing.Size(36, 29)
        Me.ToolStrip_ImportHexFile.Text = "Import Hex File"
        '
        'GUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(791, 489)
        Me.Controls.Add(Me.ToolStrip3)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "GUI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LTboot GUI"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
