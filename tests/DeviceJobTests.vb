Imports LTboot_GUI

''' <summary>
''' Jobs 14 to 22: the device jobs, run against the stand-in of stubs/ on its virtual port.
''' </summary>
<Collection("GUI")>
Public Class DeviceJobTests
    Private Const Port As String = "/dev/ttyUSB9"

    ''' <summary>
    ''' Connects the main window to the port, runs Action and disconnects again.
    ''' </summary>
    Private Shared Sub Connected(ByVal PortName As String, ByVal Action As Action)
        ' Clearing the terminal first lets the assertions in Action see only the lines written
        ' during this run.
        Run(Sub()
                Main.ListBox_Terminal.Items.Clear()
                Main.ComboBox_PortList.Text = PortName
                Main.OpenCommunicationPort()
                ' Finally closes the port even when an assertion in Action fails, so the next test
                ' can open a port again.
                Try
                    Action()
                Finally
                    Main.CloseCommunicationPort()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub RefreshListsThePortAndConnectAndDisconnectSetTheCommands()
        Using Device As New StandIn(Port)
            Run(Sub()
                    Main.ToolStrip_RefreshPortList.PerformClick()
                    Assert.Contains(Port, Main.ComboBox_PortList.Items.Cast(Of String)())
                    Main.ComboBox_PortList.Text = Port
                    Main.ToolStrip_ConnectDevice.PerformClick()
                    Assert.EndsWith("Communication Port Opened.", Terminal())
                    ' While connected, the device commands are enabled and the connection controls
                    ' are disabled; Disconnect swaps both back.
                    Assert.True(Main.ToolStrip_ReadDevice.Enabled And Main.MenuItem_LockBootloader.Enabled)
                    Assert.False(Main.ToolStrip_ConnectDevice.Enabled Or Main.ComboBox_BootloaderTypes.Enabled)

                    Main.ToolStrip_DisconnectDevice.PerformClick()
                    Assert.EndsWith("Communication Port Closed.", Terminal())
                    Assert.True(Main.ToolStrip_ConnectDevice.Enabled And Main.ComboBox_BootloaderTypes.Enabled)
                    Assert.False(Main.ToolStrip_ReadDevice.Enabled)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceInformationShowsWhatTheDeviceReports()
        Using Device As New StandIn(Port)
            Dim Shown As String() = Nothing
            Connected(Port, Sub()
                                Answer(Of Device_Information)(Sub(Dialog)
                                                                  Shown = {Dialog.Label_BootloaderTypeID.Text, Dialog.Label_BootloaderVersion.Text,
                                                                           Dialog.Label_DeviceID.Text, Dialog.Label_DeviceVersion.Text}
                                                                  Dialog.Button1.PerformClick()
                                                              End Sub)
                                Main.MenuItem_DeviceInformation.PerformClick()
                            End Sub)
            Assert.Equal({"0x0001", "0x0100", "0x1A20", "0x01"}, Shown)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceCheckPassesOnlyForAnEmptyResetVectorAndTheChosenDevice()
        Using Device As New StandIn(Port)
            Connected(Port, Sub()
                                Main.ToolStrip_DeviceCheck.PerformClick()
                                Assert.Contains("Reset Vector Empty: PASSED", Terminal())
                                Assert.Contains("Device Check: PASSED", Terminal())

                                ' Writing two bytes at 800 means that address is no longer FF, so
                                ' the second reset vector check fails.
                                Assert.True(BootloaderCommands.bootloader.Command_WriteFlash("800", "1234"))
                                Main.ListBox_Terminal.Items.Clear()
                                Main.ToolStrip_DeviceCheck.PerformClick()
                                Assert.Contains("Reset Vector Empty: FAILED", Terminal())
                            End Sub)
        End Using
        Using Other As New StandIn("/dev/ttyUSB8", "--device-id", "1A40")
            Connected("/dev/ttyUSB8", Sub()
                                          Main.ToolStrip_DeviceCheck.PerformClick()
                                          Assert.Contains("Device Check: FAILED", Terminal())
                                      End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ReadDeviceFillsTheFourViews()
        Using Device As New StandIn(Port)
            Connected(Port, Sub()
                                BootloaderCommands.bootloader.Command_WriteFlash("810", "A1A2")
                                Assert.True(BootloaderCommands.bootloader.Command_WriteEEPROM("5", "E5"))
                                BootloaderCommands.bootloader.Command_WriteFlash("300002", "C2")
                                BootloaderCommands.bootloader.Command_WriteFlash("200007", "D7")
                                Main.ToolStrip_ReadDevice.PerformClick()
                                ' Writing A1A2 at 810 puts A2 at 811; 812 was never written, so it
                                ' reads back as erased FF.
                                Assert.Equal("A2", GetDataFromProgramMemoryListView("811"))
                                Assert.Equal("FF", GetDataFromProgramMemoryListView("812"))
                                Assert.Equal("E5", GetDataFromEEPROMMemoryListView("F00005"))
                                Assert.Equal("C2", GetDataFromConfigurationMemoryListView("300002"))
                                Assert.Equal("D7", GetDataFromIDMemoryListView("200007"))

                                ' Without an answer the device is not verified and nothing is read.
                                Device.Dispose()
                                Main.ListBox_Terminal.Items.Clear()
                                Main.ToolStrip_ReadDevice.PerformClick()
                                Assert.Contains("Device Check: FAILED", Terminal())
                                ' The read stops after the failed check, so not even its first
                                ' step reaches the terminal.
                                Assert.DoesNotContain("Reading Program Memory.", Terminal())
                            End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub WriteDeviceErasesProgramsAndChecksTheDevice()
        Using Device As New StandIn(Port)
            Connected(Port, Sub()
                                ' Reading FF at 1000 afterwards shows that program memory was
                                ' erased before programming.
                                BootloaderCommands.bootloader.Command_WriteFlash("1000", "99")
                                LoadFile(TempFile(HexFile))
                                ' What Write Device runs once a file is loaded.
                                Send_Command_WriteMemory()
                                Assert.Contains("Reset Vector Empty: PASSED", Terminal())
                                Assert.Contains("The Device memory matches the reference data.", Terminal())
                                ' The expected bytes are those the loaded HexFile puts in program
                                ' memory at 800, in EEPROM at 0 and in ID memory at 200000.
                                Assert.Equal({"41", "42"}, BootloaderCommands.bootloader.Command_ReadFLASH("800", "02"))
                                Assert.Equal({"FF"}, BootloaderCommands.bootloader.Command_ReadFLASH("1000", "01"))
                                Assert.Equal({"11", "22"}, BootloaderCommands.bootloader.Command_ReadEEPROM("0", "02"))
                                Assert.Equal({"4C"}, BootloaderCommands.bootloader.Command_ReadFLASH("200000", "01"))
                            End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceFWCheckListsEachDifference()
        Using Device As New StandIn(Port)
            Connected(Port, Sub()
                                LoadFile(TempFile(HexFile))
                                Send_Command_WriteMemory()
                                ' Changing the reference at 805 to 00, while the device still
                                ' holds 46 there, makes that address differ.
                                sendDataToProgramMemoryListView("805", "00")
                                Main.ListBox_Terminal.Items.Clear()
                                ' The per-address Memory Error line is checked at debug level 3;
                                ' Finally restores level 1 for the other tests.
                                Main.Debug_Level_3.PerformClick()
                                Try
                                    Main.ToolStrip_Device_FW_Check.PerformClick()
                                Finally
                                    Main.Debug_Level_1.PerformClick()
                                End Try
                                Assert.Contains("Memory Error - Address : 0805  Readback: 46 instead of 00", Terminal())
                                Assert.Contains("Error - The Device memory does not match the reference data.", Terminal())
                            End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub EraseDialogErasesTheChosenMemories()
        Using Device As New StandIn(Port)
            Connected(Port, Sub()
                                BootloaderCommands.bootloader.Command_WriteFlash("800", "01")
                                BootloaderCommands.bootloader.Command_WriteEEPROM("0", "02")
                                BootloaderCommands.bootloader.Command_WriteFlash("200000", "03")
                                Assert.True(BootloaderCommands.bootloader.Command_DeleteFlash("1000"))
                                ' Dialogs is emptied so the count below includes only the dialogs
                                ' that this erase opens.
                                Dialogs.Clear()
                                Answer(Of EraseSelectionWindow)(Sub(Dialog)
                                                                    Dialog.CheckBox_EraseProgramMemory.Checked = True
                                                                    Dialog.CheckBox_EraseEEPROMMemory.Checked = True
                                                                    Dialog.CheckBox_EraseConfigurationMemory.Checked = True
                                                                    Dialog.CheckBox_EraseIDMemory.Checked = True
                                                                    Dialog.Button1.PerformClick()
                                                                End Sub)
                                Main.ToolStrip_EraseDevice.PerformClick()
                                Assert.Equal({"FF"}, BootloaderCommands.bootloader.Command_ReadFLASH("800", "01"))
                                Assert.Equal({"FF"}, BootloaderCommands.bootloader.Command_ReadEEPROM("0", "01"))
                                Assert.Equal({"FF"}, BootloaderCommands.bootloader.Command_ReadFLASH("200000", "01"))
                                ' The configuration choice only shows its warning, then its message.
                                Assert.Equal(2, Dialogs.Count)

                                ' Program memory that starts above 0 is erased up to its own end.
                                BootloaderCommands.bootloader.Command_WriteFlash("2080", "04")
                                ' With the start moved to 100, the erase must still reach 2080
                                ' above it; Finally restores the start of 0 for later tests.
                                Import_Device.active_device.ProgramMemoryStartAddress = "100"
                                Try
                                    Send_Command_EraseProgramMemory()
                                Finally
                                    Import_Device.active_device.ProgramMemoryStartAddress = "0"
                                End Try
                                Assert.Equal({"FF"}, BootloaderCommands.bootloader.Command_ReadFLASH("2080", "01"))
                            End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ResetIsAnsweredAndWithoutTheDeviceACommandTimesOut()
        Dim Device As New StandIn(Port)
        Try
            Connected(Port, Sub()
                                Main.ToolStrip_SystemReset.PerformClick()
                                Assert.DoesNotContain("Communication Timeout error.", Terminal())
                                Device.Dispose()
                                Main.ToolStrip_SystemReset.PerformClick()
                                Assert.Contains("Communication Timeout error.", Terminal())
                            End Sub)
        Finally
            Device.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LockedCommandsAreRefusedUntilTheRightPasswordUnlocks()
        Using Device As New StandIn("/dev/ttyUSB7", "--type-id", "0002", "--password", "A5A5")
            Run(Sub() Main.ComboBox_BootloaderTypes.SelectedIndex = 1)
            Try
                Connected("/dev/ttyUSB7", Sub()
                                              Dim Refused As String = "The command cannot be executed since the bootloader is locked. Command: 10"
                                              ' This bootloader type asks for the password before each command.
                                              Answer(Of Bootloader_Password)(Sub(Dialog)
                                                                                 Dialog.MaskedTextBox_Password.Text = "A5A5"
                                                                                 Dialog.Button1.PerformClick()
                                                                             End Sub)
                                              Main.ToolStrip_DeviceCheck.PerformClick()
                                              Assert.Contains("Device Check: PASSED", Terminal())

                                              Main.MenuItem_LockBootloader.PerformClick()
                                              Assert.EndsWith("The Bootloader is locked.", Terminal())
                                              ' A refused read returns an empty list instead of
                                              ' data.
                                              Assert.Empty(BootloaderCommands.bootloader.Command_ReadFLASH("800", "01"))
                                              Assert.EndsWith(Refused, Terminal())

                                              Answer(Of Bootloader_Password)(Sub(Dialog)
                                                                                 Dialog.MaskedTextBox_Password.Text = "1111"
                                                                                 Dialog.Button1.PerformClick()
                                                                             End Sub)
                                              Main.MenuItem_UnlockBootloader.PerformClick()
                                              Assert.Empty(BootloaderCommands.bootloader.Command_ReadFLASH("800", "01"))

                                              Answer(Of Bootloader_Password)(Sub(Dialog)
                                                                                 Dialog.MaskedTextBox_Password.Text = "A5A5"
                                                                                 Dialog.Button1.PerformClick()
                                                                             End Sub)
                                              Main.MenuItem_UnlockBootloader.PerformClick()
                                              ' After the right password the read succeeds and
                                              ' shows 800 as erased FF.
                                              Assert.Equal({"FF"}, BootloaderCommands.bootloader.Command_ReadFLASH("800", "01"))
                                          End Sub)
            Finally
                ' Restores the first bootloader type and the memory check after programming, the
                ' settings the other tests expect.
                Run(Sub()
                        Main.ComboBox_BootloaderTypes.SelectedIndex = 0
                        Main.CheckBox_Check_Memory_After_Programming.Checked = True
                    End Sub)
            End Try
        End Using
    End Sub
End Class
