' Drives a serial bootloader from the GUI: it lists and opens ports, then runs read, write, erase,
' verify, reset and lock sequences through one shared ltboot.Bootloader instance. The longer
' operations share one path: log a delimiter, show the password dialog when the active bootloader
' definition requires it, confirm the device identity with Send_Command_CheckDevice, then walk
' each memory region in blocks. Region start addresses and sizes come from
' Import_Device.active_device as hex strings parsed with HexToUInt32. The bootloader reserve comes
' from Import_Bootloader_Info.active_bootloader. Data moves between the device and GUI list views
' holding 16 bytes per row, and each command sequence is wrapped so an exception ends it with the
' timeout message.
Imports ltboot
Imports dmath.Conversions

Module BootloaderCommands
  ''' <summary>
  ''' Must stay declared before Analyzer, because module fields initialize in declaration order and
  ''' Analyzer's initializer reads bootloader.Analyzer.
  ''' </summary>
  Public WithEvents bootloader As New ltboot.Bootloader
  ''' <summary>
  ''' WithEvents lets EventCommandLocked_Handler receive EventCommandLocked from the parser owned by
  ''' bootloader.
  ''' </summary>
  Public WithEvents Analyzer As ltboot.DataParser = bootloader.Analyzer
  Public LTmessage As ltboot.Bootloader.LTbootInfo
  ''' <summary>
  ''' Replaced wholesale by the list returned on each BootloaderFindPorts call.
  ''' </summary>
  Private ListOfPorts As New List(Of String)
#Region "Hardware Commands"

  ''' <summary>
  ''' Rebuilds the port combo box from the bootloader's port list. Items are cleared first so
  ''' repeated scans do not duplicate entries, and the first port found is put in the text that
  ''' BootloaderConnect later reads.
  ''' </summary>
  Public Sub BootloaderFindPorts()
    Dim tempI As UInt16 = 0

    GUI.ComboBox_PortList.Items.Clear()
    ListOfPorts = bootloader.GetPortList

    ' With no ports the item list stays empty and only an information box is shown.
    If ListOfPorts.Count = 0 Then
      MsgBox("No serial port has been found. Please make sure that the system is properly connected.", MsgBoxStyle.Information)
    Else
      For tempI = 0 To ListOfPorts.Count - 1
        GUI.ComboBox_PortList.Items.Add(ListOfPorts(tempI))
      Next
      GUI.ComboBox_PortList.Text = ListOfPorts(0)
    End If
  End Sub

  ''' <summary>
  ''' Only stores the settings on the bootloader object and opens nothing, so it has to run before
  ''' PortOpen, as BootloaderConnect does.
  ''' </summary>
  Public Sub BootloaderInitializePort(ByVal PortName As String, ByVal BitRate As Integer)
    bootloader.PortName = PortName
    bootloader.BaudRate = BitRate
  End Sub

  ''' <summary>
  ''' Takes the port from the combo box text and the bit rate from the active bootloader definition,
  ''' so a port must be chosen and a bootloader definition loaded beforehand.
  ''' </summary>
  Public Sub BootloaderConnect()
    BootloaderInitializePort(GUI.ComboBox_PortList.Text, Import_Bootloader_Info.active_bootloader.Bitrate)
    bootloader.PortOpen()
  End Sub

  Public Sub BootloaderDisconnect()
    bootloader.PortClose()
  End Sub

#End Region

#Region "Send Commands"

  ''' <summary>
  ''' Sends the lock command with no delimiter, password step or device check.
  ''' </summary>
  Public Sub Send_Command_LockBootloader()
    Try
      bootloader.CommandLockBootloader()
      AppendInfoTerminal("The Bootloader is locked.", INFO_LEVEL_1)
    Catch ex As Exception
      TimeOutError()
    End Try
  End Sub

  ''' <summary>
  ''' ShowDialog is modal, so the password dialog has closed before the reset command is sent.
  ''' </summary>
  Public Sub Send_Command_SystemReset()
    Try
      AppendInfoTerminal(INFO_NEW_COMMAND_DELIMITER, INFO_LEVEL_1)
      If Import_Bootloader_Info.active_bootloader.Password = BOOT_ENABLED Then
        AppendInfoTerminal("The Bootloader requires a password.", INFO_LEVEL_1)
        Bootloader_Password.ShowDialog()
      End If
      bootloader.Command_SystemReset()
    Catch ex As Exception
      TimeOutError()
    End Try
  End Sub

  ''' <summary>
  ''' Reads device ID, device version, bootloader type ID and bootloader version in that order. The
  ''' first three are compared with the active definitions; the bootloader version is only logged. A
  ''' mismatch clears the flag but the reads continue, so every failing field is logged. The read,
  ''' write and checked verify runs abort when this returns False.
  ''' </summary>
  Public Function Send_Command_CheckDevice() As Boolean

    Dim CheckFlag As Boolean = True
    Dim ReadingDeviceID As New dmath.HEX64
    Dim ReadingDeviceVersion As New dmath.HEX64
    Dim ReadingBootloaderTypeID As New dmath.HEX64
    Dim ReadingBootloaderVersion As New dmath.HEX64

    Try
      ReadingDeviceID.Value = bootloader.Command_GetDeviceID()
      AppendInfoTerminal("Send: Command_GetDeviceID", INFO_LEVEL_3)
      AppendInfoTerminal("Device ID : " + ReadingDeviceID.Formatted, INFO_LEVEL_3)
      ' This is a string comparison, so the definition must be written exactly as HEX64.Formatted
      ' renders the value, or the check fails even on the right device.
      If ReadingDeviceID.Formatted = Import_Device.active_device.ID Then
        AppendInfoTerminal("Device ID Match: PASSED ", INFO_LEVEL_2)
      Else
        CheckFlag = False
        AppendInfoTerminal("Device ID Mactch: FAILED ", INFO_LEVEL_2)
      End If

      ReadingDeviceVersion.Value = bootloader.Command_GetDeviceVersion()
      AppendInfoTerminal("Send: Command_GetDeviceVersion", INFO_LEVEL_3)
      AppendInfoTerminal("Device Version : " + ReadingDeviceVersion.Formatted, INFO_LEVEL_3)
      If ReadingDeviceVersion.Formatted = Import_Device.active_device.Version Then
        AppendInfoTerminal("Device Version: PASSED", INFO_LEVEL_2)
      Else
        CheckFlag = False
        AppendInfoTerminal("Device Version: FAILED", INFO_LEVEL_2)
      End If

      ReadingBootloaderTypeID.Value = bootloader.Command_GetBootloaderTypeID()
      AppendInfoTerminal("Send: Command_GetBootloaderTypeID", INFO_LEVEL_3)
      AppendInfoTerminal("Bootloader Type ID: " + ReadingBootloaderTypeID.Formatted, INFO_LEVEL_3)
      If ReadingBootloaderTypeID.Formatted = Import_Bootloader_Info.active_bootloader.TypeID Then
        AppendInfoTerminal("Bootloader Type ID: PASSED", INFO_LEVEL_2)
      Else
        CheckFlag = False
        AppendInfoTerminal("Bootloader Type ID: FAILED", INFO_LEVEL_2)
      End If

      ReadingBootloaderVersion.Value = bootloader.Command_GetBootloaderVersion()
      AppendInfoTerminal("Send: Command_GetBootloaderVersion", INFO_LEVEL_3)
      AppendInfoTerminal("Bootloader Version : " + ReadingBootloaderVersion.Formatted, INFO_LEVEL_2)

    Catch ex As Exception
      CheckFlag = False
      TimeOutError()
    End Try

    ' If an exception interrupts the reads, the device is not verified and the check fails.
    Return CheckFlag
  End Function

  ''' <summary>
  ''' Fills the four GUI memory tables from the device after the password step and identity check.
  ''' Program memory and EEPROM are read in write-block chunks, configuration and ID memory one byte
  ''' per command. Each table is first filled with FF, so addresses the loops do not reach show as
  ''' erased.
  ''' </summary>
  Public Sub Send_Command_ReadDeviceMemory()


    Dim BlockData As List(Of String)

    ' Round-trips the hex write-block size through UInt32 so one normalized string serves both as
    ' the length argument to the read commands and, parsed again, as the loop step.
    Dim blocksize As String = IntToHex(HexToUInt32(Import_Device.active_device.ProgramMemoryWriteBlock), "")
    Dim Ik As UInt32
    Dim Ij As UInt32

    Dim ActualAddress As New dmath.HEX64
    Dim FinalAddress As New dmath.HEX64


    Try
      AppendInfoTerminal(INFO_NEW_COMMAND_DELIMITER, INFO_LEVEL_1)
      GUI.ProgressBar1.Value = 0
      If Import_Bootloader_Info.active_bootloader.Password = BOOT_ENABLED Then
        AppendInfoTerminal("The Bootloader requires a password.", INFO_LEVEL_1)
        Bootloader_Password.ShowDialog()
      End If
      If Send_Command_CheckDevice() Then
        AppendInfoTerminal("Device Check: PASSED", INFO_LEVEL_1)
      Else
        AppendInfoTerminal("Device Check: FAILED", INFO_LEVEL_1)
        AppendInfoTerminal("The deivice is not matching. Reading process aborted.", INFO_LEVEL_2)
        Exit Sub
      End If

      ActualAddress.Value = Import_Device.active_device.ProgramMemoryStartAddress
      FinalAddress.Value = Import_Device.active_device.ProgramMemorySize
      ' Last block start, inclusive: start + size - block. Example: start 0, size 0x8000 and block
      ' 0x40 give 0x7FC0, so 512 reads, which matches the progress maximum of 0x8000 / 0x40.
      FinalAddress = FinalAddress + ActualAddress - HexToUInt32(blocksize)
      AppendInfoTerminal("Cleaning Program Memory Table", INFO_LEVEL_1)
      ProgramMemoryFill("FF")
      AppendInfoTerminal("Reading Program Memory.", INFO_LEVEL_1)
      GUI.ProgressBar1.Maximum = HexToUInt32(Import_Device.active_device.ProgramMemorySize) / HexToUInt32(blocksize)
      GUI.ProgressBar1.Value = 0
      For Ik = ActualAddress.ToInt() To FinalAddress.ToInt() Step HexToUInt32(blocksize)
        BlockData = bootloader.Command_ReadFLASH(IntToHex(Ik, ""), blocksize)
        AppendInfoTerminal("Read Program Memory Block :" + IntToHex(Ik, ""), INFO_LEVEL_3)
        GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1

        ' BlockData holds one hex byte string per address, indexed from 0 within the block just
        ' read.
        For Ij = 0 To HexToUInt32(blocksize) - 1
          sendDataToProgramMemoryListView(IntToHex(Ik + Ij, ""), BlockData(Ij))
        Next
      Next
      AppendInfoTerminal("Program Memory has been read out.", INFO_LEVEL_1)


      ' The device's EEPROM is addressed from 0, and the table address adds
      ' EEPROMMemoryStartAddress instead. Example: with a start of 0x1000, byte 3 of the block
      ' read at 0x20 lands in the table at 0x1023.
      ActualAddress.Value = 0
      FinalAddress.Value = Import_Device.active_device.EEPROMMemorySize
      FinalAddress = FinalAddress - HexToUInt32(blocksize)
      AppendInfoTerminal("Cleaning EPPROM Memory Table", INFO_LEVEL_1)
      EEPROMMemoryFill("FF")
      AppendInfoTerminal("Reading EEPROM Memory.", INFO_LEVEL_1)
      GUI.ProgressBar1.Maximum = HexToUInt32(Import_Device.active_device.EEPROMMemorySize) / HexToUInt32(blocksize)
      GUI.ProgressBar1.Value = 0
      For Ik = ActualAddress.ToInt() To FinalAddress.ToInt() Step HexToUInt32(blocksize)
        BlockData = bootloader.Command_ReadEEPROM(IntToHex(Ik, ""), blocksize)
        AppendInfoTerminal("Read EEPROM Memory Block :" + IntToHex(Ik, ""), INFO_LEVEL_3)
        GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1

        For Ij = 0 To HexToUInt32(blocksize) - 1
          sendDataToEEPROMMemoryListView(IntToHex(Ik + Ij + HexToUInt32(Import_Device.active_device.EEPROMMemoryStartAddress), ""), BlockData(Ij))
        Next
      Next
      AppendInfoTerminal("EEPROM Memory has been read out.", INFO_LEVEL_1)


      ActualAddress.Value = Import_Device.active_device.ConfigurationMemoryStartAddress
      FinalAddress.Value = Import_Device.active_device.ConfigurationMemorySize
      FinalAddress = ActualAddress + FinalAddress - 1
      AppendInfoTerminal("Cleaning Configuration Memory Table", INFO_LEVEL_1)
      ConfigurationMemoryFill("FF")
      AppendInfoTerminal("Reading Configuration Memory.", INFO_LEVEL_1)
      GUI.ProgressBar1.Maximum = HexToUInt32(Import_Device.active_device.ConfigurationMemorySize)
      GUI.ProgressBar1.Value = 0
      ' The end is start plus size minus 1, inclusive, so size single bytes are read. The progress
      ' maximum of size matches that count.
      For Ik = ActualAddress.ToInt() To FinalAddress.ToInt()
        ' Configuration bytes are fetched with the flash read command at their absolute address,
        ' so only BlockData(0) is used.
        BlockData = bootloader.Command_ReadFLASH(IntToHex(Ik, ""), "01")
        AppendInfoTerminal("Read Configuration Memory Byte :" + IntToHex(Ik, ""), INFO_LEVEL_3)
        GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1

        sendDataToConfigurationMemoryListView(IntToHex(Ik, ""), BlockData(0))
      Next
      AppendInfoTerminal("Configuration Memory has been read out.", INFO_LEVEL_1)


      ActualAddress.Value = Import_Device.active_device.IDMemoryStartAddress
      FinalAddress.Value = Import_Device.active_device.IDMemorySize
      FinalAddress = ActualAddress + FinalAddress - 1
      AppendInfoTerminal("Cleaning ID Memory Table", INFO_LEVEL_1)
      IDMemoryFill("FF")
      AppendInfoTerminal("Reading ID Memory.", INFO_LEVEL_1)
      GUI.ProgressBar1.Maximum = HexToUInt32(Import_Device.active_device.IDMemorySize)
      GUI.ProgressBar1.Value = 0
      For Ik = ActualAddress.ToInt() To FinalAddress.ToInt()
        BlockData = bootloader.Command_ReadFLASH(IntToHex(Ik, ""), "01")
        AppendInfoTerminal("Read ID Memory Byte :" + IntToHex(Ik, ""), INFO_LEVEL_3)
        GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1

        sendDataToIDMemoryListView(IntToHex(Ik, ""), BlockData(0))
      Next
      AppendInfoTerminal("ID Memory has been read out.", INFO_LEVEL_1)

    Catch ex As Exception
      TimeOutError()
    End Try
  End Sub

  ''' <summary>
  ''' Programs the device from the GUI tables in this order: password step, identity check, optional
  ''' erases, an optional reset-vector emptiness check, program, EEPROM and ID memory in write-block
  ''' chunks, then an optional verify. Blocks whose table text is all FF are skipped rather than
  ''' sent.
  ''' </summary>
  Public Sub Send_Command_WriteMemory()

    Dim blocksize As String = IntToHex(HexToUInt32(Import_Device.active_device.ProgramMemoryWriteBlock), "")
    ' Static, so it keeps its value across calls for the life of the program. It is only
    ' incremented when a run reaches the end without aborting or throwing.
    Static ProgrammedDevicesCounter As UInt16 = 1
    Dim BlockdataAscii As String
    Dim Ik As UInt32
    Dim Ij As UInt32
    Dim Il As Integer
    Dim Im As Integer

    Dim EraseDataBlock As String

    Dim ActualAddress As New dmath.HEX64
    Dim FinalAddress As New dmath.HEX64
    Dim BootloaderSize As New dmath.HEX64

    Try
      AppendInfoTerminal(INFO_NEW_COMMAND_DELIMITER, INFO_LEVEL_1)

      GUI.ProgressBar1.Value = 0
      If Import_Bootloader_Info.active_bootloader.Password = BOOT_ENABLED Then
        AppendInfoTerminal("The Bootloader requires a password.", INFO_LEVEL_1)
        Bootloader_Password.ShowDialog()
      End If
      If Send_Command_CheckDevice() Then
        AppendInfoTerminal("Device Check: PASSED", INFO_LEVEL_1)
      Else
        AppendInfoTerminal("Device Check: FAILED", INFO_LEVEL_1)
        AppendInfoTerminal("The deivice is not matching. Programming aborted.", INFO_LEVEL_2)
        Exit Sub
      End If

      ' Each erase runs only when both its erase box and the matching enable box are checked, and
      ' all erases happen before any write.
      If GUI.CheckBox_Erase_Flash_before_Programming.Checked Then
        If GUI.CheckBox_Enable_Flash_Programming.Checked Then
          Send_Command_EraseProgramMemory()
        Else
          AppendInfoTerminal("Program Memory erase command has been skipped.", INFO_LEVEL_2)
        End If
      End If
      If GUI.CheckBox_Erase_ID_Memory_before_Programming.Checked Then
        If GUI.CheckBox_Enable_ID_Programming.Checked Then
          Send_Command_EraseIDMemory()
        Else
          AppendInfoTerminal("ID Memory erase command has been skipped.", INFO_LEVEL_2)
        End If
      End If
      If GUI.CheckBox_Erase_EEPROM_before_Programming.Checked Then
        If GUI.CheckBox_Enable_EEPROM_Programming.Checked Then
          Send_Command_EraseEEPROMMemory()
        Else
          AppendInfoTerminal("EEPROM Memory erase command has been skipped.", INFO_LEVEL_2)
        End If
      End If

      ' This check comes after the erases, so a program memory erase requested above can let a
      ' non-empty device pass. A non-empty reset vector aborts before anything is written.
      If Import_Bootloader_Info.active_bootloader.ReadbackEnable = BOOT_ENABLED Then
        If GUI.CheckBox_Enable_Flash_Programming.Checked Then
          If Device_Information.IsResetVectorEmpty Then
            AppendInfoTerminal("Reset Vector Empty: PASSED ", INFO_LEVEL_1)
          Else
            AppendInfoTerminal("Reset Vector Empty: FAILED ", INFO_LEVEL_1)
            AppendInfoTerminal("The deivice is not emmpty. Programming aborted.", INFO_LEVEL_2)
            Exit Sub
          End If
        End If
      End If

      EraseDataBlock = ""
      If GUI.CheckBox_Enable_Flash_Programming.Checked Then
        ' Writing starts after the bootloader reserve, so that area is not sent. Example: size
        ' 0x8000, reserve 0x800 and block 0x40 give blocks 0x800 to 0x7FC0, 480 writes. The
        ' progress maximum 0x77FE / 0x40 = 479.97 rounds to 480 when stored in the Integer
        ' property.
        ActualAddress.Value = Import_Device.active_device.ProgramMemoryStartAddress
        BootloaderSize.Value = Import_Bootloader_Info.active_bootloader.Size
        ActualAddress = ActualAddress + BootloaderSize
        FinalAddress.Value = Import_Device.active_device.ProgramMemorySize

        AppendInfoTerminal("Writing Program Memory.", INFO_LEVEL_1)
        GUI.ProgressBar1.Maximum = ((FinalAddress - BootloaderSize).ToInt() - 2) / HexToUInt32(blocksize)
        ' Integer division on a region smaller than one block gives 0, and a maximum of 1 keeps
        ' the bar usable.
        If GUI.ProgressBar1.Maximum = 0 Then
          GUI.ProgressBar1.Maximum = 1
        End If
        GUI.ProgressBar1.Value = 0

        ' Reference text for an erased block has "FF" once per byte, so 0x40 bytes give 128
        ' characters, compared with the block text as strings.
        For Ik = 0 To HexToUInt32(blocksize) - 1
          EraseDataBlock = EraseDataBlock + "FF"
        Next

        For Ik = ActualAddress.ToInt() To FinalAddress.ToInt() - 1 Step HexToUInt32(blocksize)
          BlockdataAscii = ""
          For Ij = 0 To HexToUInt32(blocksize) - 1
            ' Maps a byte address to its table cell at 16 bytes per row: Il is the row and Im the
            ' column. Example: Ik = 0x40 and Ij = 0x13 give row 4 + 1 = 5 and column 3. Sub-item 0
            ' is the row's own text, hence Im + 1. Program memory rows count from address 0, not
            ' from the start address.
            Il = (Ik) \ 16 + (Ij) \ 16
            Im = (Ij) - ((Ij) \ 16) * 16
            BlockdataAscii = BlockdataAscii + GUI.ListView_Program_Memory.Items.Item(Il).SubItems.Item(Im + 1).Text
          Next

          If BlockdataAscii = EraseDataBlock Then
            AppendInfoTerminal("Write Program Memory Block :" + IntToHex(Ik, ""), INFO_LEVEL_3)
            AppendInfoTerminal("Data : Empty block skipped.", INFO_LEVEL_3)
          Else
            bootloader.Command_WriteFlash(IntToHex(Ik, ""), BlockdataAscii)
            AppendInfoTerminal("Write Program Memory Block :" + IntToHex(Ik, ""), INFO_LEVEL_3)
            AppendInfoTerminal("Data :" + BlockdataAscii, INFO_LEVEL_3)
          End If
          GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1

        Next


        AppendInfoTerminal("Program Memory has been written.", INFO_LEVEL_1)
      Else
        AppendInfoTerminal("Program Memory programming has been skipped.", INFO_LEVEL_2)
      End If


      If GUI.CheckBox_Enable_EEPROM_Programming.Checked Then
        ActualAddress.Value = Import_Device.active_device.EEPROMMemoryStartAddress
        FinalAddress.Value = Import_Device.active_device.EEPROMMemorySize
        FinalAddress = FinalAddress + ActualAddress

        AppendInfoTerminal("Writing EEPROM Memory.", INFO_LEVEL_1)
        GUI.ProgressBar1.Maximum = (FinalAddress.ToInt() - ActualAddress.ToInt()) / HexToUInt32(blocksize)
        If GUI.ProgressBar1.Maximum = 0 Then
          GUI.ProgressBar1.Maximum = 1
        End If
        GUI.ProgressBar1.Value = 0

        EraseDataBlock = ""
        For Ik = 0 To HexToUInt32(blocksize) - 1
          EraseDataBlock = EraseDataBlock + "FF"
        Next

        For Ik = ActualAddress.ToInt() To FinalAddress.ToInt() - 1 Step HexToUInt32(blocksize)
          BlockdataAscii = ""
          For Ij = 0 To HexToUInt32(blocksize) - 1
            ' EEPROM rows count from the region start, unlike program memory, so subtracting the
            ' start address gives the row offset.
            Il = (Ik - ActualAddress.ToInt()) \ 16 + (Ij) \ 16
            Im = (Ij) - ((Ij) \ 16) * 16
            BlockdataAscii = BlockdataAscii + GUI.ListView_EEPROM_Memory.Items.Item(Il).SubItems.Item(Im + 1).Text
          Next
          If BlockdataAscii = EraseDataBlock Then
            AppendInfoTerminal("Write EEPROM Memory Block :" + IntToHex(Ik, ""), INFO_LEVEL_3)
            AppendInfoTerminal("Data : Empty block skipped.", INFO_LEVEL_3)
          Else
            ' The device counts EEPROM addresses from 0, as the reads and the check below do.
            bootloader.Command_WriteEEPROM(IntToHex(Ik - ActualAddress.ToInt(), ""), BlockdataAscii)
            AppendInfoTerminal("Write EEPROM Memory Block :" + IntToHex(Ik, ""), INFO_LEVEL_3)
            AppendInfoTerminal("Data :" + BlockdataAscii, INFO_LEVEL_3)
          End If
          GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1
        Next
        AppendInfoTerminal("EEPROM Memory has been written.", INFO_LEVEL_1)
      Else
        AppendInfoTerminal("EEPROM Memory programming has been skipped.", INFO_LEVEL_2)
      End If


      If GUI.CheckBox_Enable_ID_Programming.Checked Then

        ' An ID region smaller than a write block is written as one shorter block. Example: block
        ' 0x40 and ID size 8 shrink the block to 8 bytes, so one write covers the region. The
        ' smaller size stays in effect for the rest of this call.
        If HexToUInt32(blocksize) > HexToUInt32(Import_Device.active_device.IDMemorySize) Then
          blocksize = IntToHex(HexToUInt32((Import_Device.active_device.IDMemorySize)), "")
        End If

        ActualAddress.Value = Import_Device.active_device.IDMemoryStartAddress
        FinalAddress.Value = Import_Device.active_device.IDMemorySize
        FinalAddress = FinalAddress + ActualAddress

        AppendInfoTerminal("Writing ID Memory.", INFO_LEVEL_1)
        GUI.ProgressBar1.Maximum = (FinalAddress.ToInt() - ActualAddress.ToInt()) / HexToUInt32(blocksize)
        If GUI.ProgressBar1.Maximum = 0 Then
          GUI.ProgressBar1.Maximum = 1
        End If
        GUI.ProgressBar1.Value = 0

        ' Rebuilt because blocksize may have just shrunk, and the FF reference must be as long as
        ' the block text.
        EraseDataBlock = ""
        For Ik = 0 To HexToUInt32(blocksize) - 1
          EraseDataBlock = EraseDataBlock + "FF"
        Next

        For Ik = ActualAddress.ToInt() To FinalAddress.ToInt() - 1 Step HexToUInt32(blocksize)
          BlockdataAscii = ""
          For Ij = 0 To HexToUInt32(blocksize) - 1
            Il = (Ik - ActualAddress.ToInt()) \ 16 + (Ij) \ 16
            Im = (Ij) - ((Ij) \ 16) * 16
            BlockdataAscii = BlockdataAscii + GUI.ListView_ID_Memory.Items(Il).SubItems(Im + 1).Text
          Next
          If BlockdataAscii = EraseDataBlock Then
            AppendInfoTerminal("Write ID Memory Block :" + IntToHex(Ik, ""), INFO_LEVEL_3)
            AppendInfoTerminal("Data : Empty block skipped.", INFO_LEVEL_3)
          Else
            ' ID bytes go through the flash write command at their absolute address, unlike
            ' EEPROM.
            bootloader.Command_WriteFlash(IntToHex(Ik, ""), BlockdataAscii)
            AppendInfoTerminal("Write ID Memory Block :" + IntToHex(Ik, ""), INFO_LEVEL_3)
            AppendInfoTerminal("Data :" + BlockdataAscii, INFO_LEVEL_3)
          End If
          GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1
        Next
        AppendInfoTerminal("ID Memory has been written.", INFO_LEVEL_1)
      Else
        AppendInfoTerminal("ID Memory programming has been skipped.", INFO_LEVEL_2)
      End If

      If Not GUI.CheckBox_Enable_Configuration_Programming.Checked Then
        AppendInfoTerminal("Configuration Memory programming has been skipped.", INFO_LEVEL_2)
      End If

      AppendInfoTerminal("Device Programming completed.", INFO_LEVEL_1)
      AppendInfoTerminal("Programmed device counter : " + Str(ProgrammedDevicesCounter), INFO_LEVEL_1)

      If GUI.CheckBox_Check_Memory_After_Programming.Checked Then
        ' False skips the password step and identity check, which already ran at the start of this
        ' call.
        Send_Command_DeviceFWcheck(False)
      End If

      ProgrammedDevicesCounter = ProgrammedDevicesCounter + 1
    Catch ex As Exception
      TimeOutError()
    End Try
  End Sub

  ''' <summary>
  ''' Erases from the end of the bootloader reserve up to start + size in erase-block steps, sending
  ''' one DeleteFlash per block start. It has no password step or identity check of its own;
  ''' Send_Command_WriteMemory calls it after both.
  ''' </summary>
  Public Sub Send_Command_EraseProgramMemory()

    Dim blocksize As String = IntToHex(HexToUInt32(Import_Device.active_device.ProgramMemoryEraseBlock), "")
    Dim Ik As UInt32
    Dim ActualAddress As New dmath.HEX64
    Dim FinalAddress As New dmath.HEX64
    Dim BootloaderSize As New dmath.HEX64

    Try
      ActualAddress.Value = Import_Device.active_device.ProgramMemoryStartAddress
      BootloaderSize.Value = Import_Bootloader_Info.active_bootloader.Size
      FinalAddress.Value = Import_Device.active_device.ProgramMemorySize
      FinalAddress = FinalAddress + ActualAddress

      AppendInfoTerminal("Erasing Program Memory.", INFO_LEVEL_1)
      GUI.ProgressBar1.Maximum = ((FinalAddress - BootloaderSize).ToInt() - 2) / HexToUInt32(blocksize)
      If GUI.ProgressBar1.Maximum = 0 Then
        GUI.ProgressBar1.Maximum = 1
      End If
      GUI.ProgressBar1.Value = 0

      For Ik = ActualAddress.ToInt() + HexToUInt32(Import_Bootloader_Info.active_bootloader.Size) To FinalAddress.ToInt() - 1 Step HexToUInt32(blocksize)
        bootloader.Command_DeleteFlash(IntToHex(Ik, ""))
        AppendInfoTerminal("Erase Program Memory Block :" + IntToHex(Ik, ""), INFO_LEVEL_3)
        GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1
      Next
      AppendInfoTerminal("Program Memory has been erased.", INFO_LEVEL_1)

    Catch ex As Exception
      TimeOutError()
    End Try
  End Sub

  ''' <summary>
  ''' A single command covers the whole EEPROM, so no addresses or progress updates are involved.
  ''' </summary>
  Public Sub Send_Command_EraseEEPROMMemory()

    Try

      AppendInfoTerminal("Erasing EEPROM Memory.", INFO_LEVEL_1)
      bootloader.Command_DeleteEEPROM()
      AppendInfoTerminal("EEPROM Memory has been erased.", INFO_LEVEL_1)

    Catch ex As Exception
      TimeOutError()
    End Try
  End Sub

  ''' <summary>
  ''' Shows a message only; no command reaches the device.
  ''' </summary>
  Public Sub Send_Command_EraseConfigurationMemory()
    MsgBox("I'm not erasing the configuration, even if you would like to do so!")
  End Sub

  ''' <summary>
  ''' Steps through the ID region by the program memory erase block, sending one erase at each
  ''' step's start. Example: erase block 0x40 and ID size 8 give one erase at the ID start. 8 / 0x40
  ''' rounds to a progress maximum of 0, which is raised to 1.
  ''' </summary>
  Public Sub Send_Command_EraseIDMemory()

    Dim blocksize As String = IntToHex(HexToUInt32(Import_Device.active_device.ProgramMemoryEraseBlock), "")
    Dim Ik As UInt32
    Dim ActualAddress As New dmath.HEX64
    Dim FinalAddress As New dmath.HEX64

    Try
      ActualAddress.Value = Import_Device.active_device.IDMemoryStartAddress
      FinalAddress.Value = Import_Device.active_device.IDMemorySize
      FinalAddress = ActualAddress + FinalAddress

      AppendInfoTerminal("Erasing ID Memory.", INFO_LEVEL_1)
      GUI.ProgressBar1.Maximum = HexToUInt32(Import_Device.active_device.IDMemorySize) / HexToUInt32(blocksize)
      If GUI.ProgressBar1.Maximum = 0 Then
        GUI.ProgressBar1.Maximum = 1
      End If
      GUI.ProgressBar1.Value = 0

      For Ik = ActualAddress.ToInt() To FinalAddress.ToInt() - 1 Step HexToUInt32(blocksize)
        bootloader.Command_DeleteFlash(IntToHex(Ik, ""))
        AppendInfoTerminal("Erase ID Memory Block :" + IntToHex(Ik, ""), INFO_LEVEL_3)
        GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1
      Next
      AppendInfoTerminal("ID Memory has been erased.", INFO_LEVEL_1)

    Catch ex As Exception
      TimeOutError()
    End Try
  End Sub

  ''' <summary>
  ''' Raised by the parser with the rejected command's name. This handler only logs it.
  ''' </summary>
  Public Sub EventCommandLocked_Handler(Command As String) Handles Analyzer.EventCommandLocked
    AppendInfoTerminal("The command cannot be executed since the bootloader is locked. " + _
                       "Command: " + Command, INFO_LEVEL_1)
  End Sub

  ''' <summary>
  ''' Every catch block in this module calls this, so any exception, not only a timeout, produces
  ''' these messages.
  ''' </summary>
  Public Sub TimeOutError()
    AppendInfoTerminal("Communication Timeout error.", INFO_LEVEL_1)
    AppendInfoTerminal("Error - Make sure that the system is in Bootloader mode.", INFO_LEVEL_2)
  End Sub

  ''' <summary>
  ''' Reads the device back and compares each byte with the GUI tables. Program memory after the
  ''' bootloader reserve and EEPROM are read in write-block chunks, ID memory byte by byte, and
  ''' configuration memory is not compared. Mismatches are logged and flagged but the comparison
  ''' continues, so one run lists every differing address. CheckDevice chooses whether the password
  ''' step and identity check run first.
  ''' </summary>
  Public Sub Send_Command_DeviceFWcheck(ByVal CheckDevice As Boolean)

    Dim BlocksData As List(Of String)
    Dim ActualAddress As New dmath.HEX64
    Dim FinalAddress As New dmath.HEX64
    Dim blocksize As String = IntToHex(HexToUInt32(Import_Device.active_device.ProgramMemoryWriteBlock), "")
    Dim Ik As UInt32
    Dim Ij As UInt32
    Dim ReadbackError As Boolean = False


    Try
      AppendInfoTerminal(INFO_NEW_COMMAND_DELIMITER, INFO_LEVEL_1)
      GUI.ProgressBar1.Value = 0

      If CheckDevice Then
        If Import_Bootloader_Info.active_bootloader.Password = BOOT_ENABLED Then
          AppendInfoTerminal("The Bootloader requires a password.", INFO_LEVEL_1)
          Bootloader_Password.ShowDialog()
        End If

        If Send_Command_CheckDevice() Then
          AppendInfoTerminal("Device Check: PASSED", INFO_LEVEL_1)
        Else
          AppendInfoTerminal("Device Check: FAILED", INFO_LEVEL_1)
          AppendInfoTerminal("The deivice is not matching. Device FW Check process aborted.", INFO_LEVEL_2)
          Exit Sub
        End If
      End If

      ActualAddress.Value = Import_Device.active_device.ProgramMemoryStartAddress
      ' Skips the bootloader reserve, matching the range that Send_Command_WriteMemory writes.
      ActualAddress += HexToUInt64(Import_Bootloader_Info.active_bootloader.Size)
      FinalAddress.Value = Import_Device.active_device.ProgramMemorySize
      ' Inclusive last block start. The progress maximum below still counts the whole region,
      ' including the reserve.
      FinalAddress = FinalAddress - HexToUInt32(blocksize)


      AppendInfoTerminal("Checking data within the Program Memory...", INFO_LEVEL_1)
      GUI.ProgressBar1.Maximum = HexToUInt32(Import_Device.active_device.ProgramMemorySize) / HexToUInt32(blocksize)
      GUI.ProgressBar1.Value = 0
      For Ik = ActualAddress.ToInt() To FinalAddress.ToInt() Step HexToUInt32(blocksize)
        BlocksData = bootloader.Command_ReadFLASH(IntToHex(Ik, ""), blocksize)
        GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1

        For Ij = 0 To HexToUInt32(blocksize) - 1
          If GetDataFromProgramMemoryListView(IntToHex(Ik + Ij, "")) <> BlocksData(Ij) Then
            AppendInfoTerminal("Memory Error - Address : " + IntToHex(Ik + Ij, "") + "  Readback: " + BlocksData(Ij) _
                               + " instead of " + GetDataFromProgramMemoryListView(IntToHex(Ik + Ij, "")), INFO_LEVEL_3)
            ReadbackError = True
          End If
        Next

      Next


      ' Same addressing as the read: device EEPROM from 0, table addresses offset by
      ' EEPROMMemoryStartAddress. The error line prints the device-side address.
      ActualAddress.Value = 0
      FinalAddress.Value = Import_Device.active_device.EEPROMMemorySize
      FinalAddress = FinalAddress - HexToUInt32(blocksize)

      AppendInfoTerminal("Checking data within the EEPROM Memory...", INFO_LEVEL_1)
      GUI.ProgressBar1.Maximum = HexToUInt32(Import_Device.active_device.EEPROMMemorySize) / HexToUInt32(blocksize)
      GUI.ProgressBar1.Value = 0
      For Ik = ActualAddress.ToInt() To FinalAddress.ToInt() Step HexToUInt32(blocksize)
        BlocksData = bootloader.Command_ReadEEPROM(IntToHex(Ik, ""), blocksize)
        GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1

        For Ij = 0 To HexToUInt32(blocksize) - 1
          If GetDataFromEEPROMMemoryListView(IntToHex(Ik + Ij + HexToUInt32(Import_Device.active_device.EEPROMMemoryStartAddress), "")) <> BlocksData(Ij) Then
            AppendInfoTerminal("Memory Error - Address : " + IntToHex(Ik + Ij, "") + "  Readback: " + BlocksData(Ij) _
                               + " instead of " + GetDataFromEEPROMMemoryListView(IntToHex(Ik + Ij + HexToUInt32(Import_Device.active_device.EEPROMMemoryStartAddress), "")), INFO_LEVEL_3)
            ReadbackError = True
          End If
        Next
      Next

      ActualAddress.Value = Import_Device.active_device.IDMemoryStartAddress
      FinalAddress.Value = Import_Device.active_device.IDMemorySize
      ' Inclusive end, start + size - 1, with one byte per command as in the read.
      FinalAddress = ActualAddress + FinalAddress - 1

      AppendInfoTerminal("Checking data within the ID Memory.", INFO_LEVEL_1)
      GUI.ProgressBar1.Maximum = HexToUInt32(Import_Device.active_device.IDMemorySize)
      GUI.ProgressBar1.Value = 0
      For Ik = ActualAddress.ToInt() To FinalAddress.ToInt()
        BlocksData = bootloader.Command_ReadFLASH(IntToHex(Ik, ""), "01")
        GUI.ProgressBar1.Value = GUI.ProgressBar1.Value + 1

        If GetDataFromIDMemoryListView(IntToHex(Ik, "")) <> BlocksData(0) Then
          AppendInfoTerminal("Memory Error - Address : " + IntToHex(Ik, "") + "  Readback: " + BlocksData(0) _
                             + " instead of " + GetDataFromIDMemoryListView(IntToHex(Ik, "")), INFO_LEVEL_3)
          ReadbackError = True
        End If
      Next

      ' A message box appears in either case, including after the automatic verify at the end of a
      ' write run.
      If ReadbackError Then
        AppendInfoTerminal("Error - The Device memory does not match the reference data.", INFO_LEVEL_1)
        MsgBox("Error - The Device memory does not match the reference data.", vbExclamation)
      Else
        AppendInfoTerminal("The Device memory matches the reference data.", INFO_LEVEL_1)
        MsgBox("The Device memory matches the reference data.", vbInformation)
      End If

    Catch ex As Exception
      TimeOutError()
    End Try
  End Sub


#End Region

End Module
