Imports System.Reflection
Imports LTboot_GUI
Imports LTboot_GUI.My

''' <summary>
''' Jobs 1 to 13: what the main window does without the device.
''' </summary>
<Collection("GUI")>
Public Class ProgramJobTests

    ''' <summary>
    ''' The window starts from the defaults of the copied .inf files. Its 0x200 rows of 16 bytes
    ''' make the 0x2000-byte program memory of DEMO8K. Main is visible and License hidden because
    ''' Run clicked "I Agree".
    ''' </summary>
    <Fact>
    Public Sub StartLoadsTheInfFilesAndDisagreeingEndsTheProgram()
        Run(Sub()
                Assert.True(Main.Visible)
                Assert.False(MyProject.Forms.License.Visible)
                Assert.Equal("DEMO8K", Main.Parameter_Label_Device.Text)
                Assert.Equal("SERIAL", Main.ComboBox_BootloaderTypes.Text)
                Assert.Equal("0x0001", Main.Parameter_Label_Boot_Type_ID.Text)
                Assert.Equal(&H200, Main.ListView_Program_Memory.Items.Count)
                Assert.Equal("FF", Main.ListView_ID_Memory.Items(0).SubItems(1).Text)

                ' This is a separate License instance from the default one that Run shows, so
                ' clicking "not agree" disposes only this one.
                Dim Licence As New License()
                Licence.Show()
                Licence.Button_License_Not_Agree.PerformClick()
                Assert.True(Licence.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAnotherDeviceReloadsLabelsViewsAndStatusBar()
        Run(Sub()
                Try
                    ' Every test of the collection shares this window, so the device is put back
                    ' in Finally. DEMO16K's 0x4000 bytes fill 0x400 rows.
                    Main.ComboBox_Device.SelectedIndex = 1
                    Assert.Equal("DEMO16K", Main.Parameter_Label_Device.Text)
                    Assert.Equal("4000", Main.Parameter_Label_ProgramMemorySize.Text)
                    Assert.Equal(&H400, Main.ListView_Program_Memory.Items.Count)
                    Assert.Equal("DEMO16K", Main.Label_Device.Text)
                    Assert.EndsWith("New device: DEMO16K", Terminal())
                Finally
                    Main.ComboBox_Device.SelectedIndex = 0
                End Try
                Assert.Equal("DEMO8K", Main.Parameter_Label_Device.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAnotherBootloaderTypeReloadsLabelsAddressesAndCheckBox()
        Run(Sub()
                Try
                    ' The second bootloader type turns on the password and the device address, and
                    ' turns off and unchecks the memory check after programming.
                    Main.ComboBox_BootloaderTypes.SelectedIndex = 1
                    Assert.Equal("0x0002", Main.Parameter_Label_Boot_Type_ID.Text)
                    Assert.Equal("ENABLED", Main.Parameter_Label_Password.Text)
                    Assert.True(Main.TextBox_Device_Address.Enabled)
                    Assert.Equal("01", Main.TextBox_Device_Address.Text)
                    Assert.False(Main.CheckBox_Check_Memory_After_Programming.Enabled)
                    Assert.False(Main.CheckBox_Check_Memory_After_Programming.Checked)
                Finally
                    ' The box is checked again here, the state the other tests start from.
                    Main.ComboBox_BootloaderTypes.SelectedIndex = 0
                    Main.CheckBox_Check_Memory_After_Programming.Checked = True
                End Try
                ' Back on the first type, the address field is disabled and shows "-".
                Assert.Equal("-", Main.TextBox_Device_Address.Text)
                Assert.False(Main.TextBox_Device_Address.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub ImportPlacesEachByteInTheViewOfItsRangeAndReportsChecksumErrors()
        Run(Sub()
                LoadFile(TempFile(HexFile))
                ' Row 0x80 holds address 0x800, since 0x800 / 16 = 0x80. Column 17 shows the row's
                ' bytes 41 to 50 as the text A to P.
                Assert.Equal("41", GetDataFromProgramMemoryListView("800"))
                Assert.Equal("ABCDEFGHIJKLMNOP", Main.ListView_Program_Memory.Items(&H80).SubItems(17).Text)
                ' Each byte goes to the view of its range. F00003 is the fourth EEPROM byte, 44;
                ' 300001 is the second configuration byte, 1F; 200000 is the first ID byte, 4C.
                ' 810 is past the 16 program bytes and stays FF.
                Assert.Equal("44", GetDataFromEEPROMMemoryListView("F00003"))
                Assert.Equal("1F", GetDataFromConfigurationMemoryListView("300001"))
                Assert.Equal("4C", GetDataFromIDMemoryListView("200000"))
                Assert.Equal("FF", GetDataFromProgramMemoryListView("810"))

                Dialogs.Clear()
                ' The checksum is wrong: 10+08+00+00 + 16 × 55 = 0x568, so the correct byte is
                ' 0x100 - 0x68 = 0x98, not 0x99. The Ui timer closes the error box and keeps its
                ' title, and the data is still placed, as 55 at 800 shows.
                LoadFile(TempFile(":100800005555555555555555555555555555555599", ":00000001FF"))
                Assert.Equal({"Error"}, Dialogs)
                Assert.Equal("55", GetDataFromProgramMemoryListView("800"))

                ' Through the file dialog: a file that cannot be read leaves nothing to write.
                AcceptFileDialog(Main.OpenFileDialog1, TempFile(HexFile))
                SelectFile()
                Assert.True(Main.ToolStrip_WriteDevice.Enabled)
                ' A record cut off after its address turns off both the write button and the
                ' firmware check.
                AcceptFileDialog(Main.OpenFileDialog1, TempFile(":10080000"))
                SelectFile()
                Assert.False(Main.ToolStrip_WriteDevice.Enabled Or Main.MenuItem_DeviceFWCheck.Enabled)
                ' The file name is cleared so later tests do not act on this file.
                setFileName("")
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportWritesTheFourViewsAsIntelHex()
        Run(Sub()
                LoadFile(TempFile(HexFile))
                Dim Exported As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".hex")
                ' Each view is written as whole 16-byte rows with unfilled bytes FF. Every range
                ' after the program memory is preceded by a type 04 record of its upper address:
                ' 00F0 for EEPROM, 0030 for configuration, 0020 for ID.
                Dim Lines As String() = {":100800004142434445464748494A4B4C4D4E4F5060",
                              ":0200000400F00A", ":1000000011223344FFFFFFFFFFFFFFFFFFFFFFFF52",
                              ":020000040030CA", ":100000000E1FFFFFFFFFFFFFFFFFFFFFFFFFFFFFD1",
                              ":020000040020DA", ":100000004C54424F4F543031FFFFFFFFFFFFFFFFC3",
                              ":00000001FF"}
                AcceptFileDialog(Main.SaveFileDialog1, Exported)
                ExportHEXFile()
                Assert.Equal(Lines, File.ReadAllLines(Exported))

                ' A cancelled dialog writes nothing, not even to the file chosen before.
                Main.ClearAllViewsToolStripMenuItem.PerformClick()
                ' The first export used up the answer set at 296, so the timer closes this dialog
                ' unanswered. The views were cleared just before, so any write would have changed
                ' the file to FF rows.
                ExportHEXFile()
                Assert.Equal(Lines, File.ReadAllLines(Exported))
            End Sub)
    End Sub

    <Fact>
    Public Sub EnabledReloadLoadsTheFileAgainWhenItChanges()
        Run(Sub()
                Dim HexName As String = TempFile(HexFile)
                setFileName(HexName)
                ' The stored time is read from the file before it is rewritten below.
                setFileDateAndTime(getFileCreationDateAndTime(HexName))
                LoadFile(HexName)
                Main.EnablehexReloadToolStripMenuItem.PerformClick()
                Try
                    ' This record's checksum is right: the sum 0x568 leaves 0x98.
                    File.WriteAllLines(HexName, {":100800005555555555555555555555555555555598", ":00000001FF"})
                    ' The write time is moved a minute ahead so that it differs from the time
                    ' stored above.
                    File.SetLastWriteTime(HexName, Now.AddMinutes(1))
                    ' WaitFor keeps the message loop running for up to 6 seconds, so the reload
                    ' can run on this GUI thread while the test waits.
                    WaitFor(Function() GetDataFromProgramMemoryListView("800") = "55", 6)
                    Assert.Equal("55", GetDataFromProgramMemoryListView("800"))
                    Assert.Contains("The .hex file has been changed, thus it has been reloaded.", Terminal())
                Finally
                    ' The menu item toggles, so a second click turns reload off again.
                    Main.EnablehexReloadToolStripMenuItem.PerformClick()
                    setFileName("")
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportLogWritesTheTerminalLines()
        Run(Sub()
                AppendInfoTerminal("A line for the log", 1)
                Dim Log As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".log")
                AcceptFileDialog(Main.SaveFileDialog1, Log)
                Main.ExportLogFileToolStripMenuItem.PerformClick()
                ' The log holds the terminal's last line as well as the line the test added.
                Assert.Contains(Main.ListBox_Terminal.Items(Main.ListBox_Terminal.Items.Count - 1).ToString(), File.ReadAllText(Log))
                Assert.Contains("A line for the log", File.ReadAllText(Log))

                ' A cancelled dialog leaves the file chosen before; an empty terminal exports too.
                Main.ClearMessageListToolStripMenuItem.PerformClick()
                ' The answer at 333 is used up, so this dialog is closed unanswered and the log
                ' keeps its text although the terminal is now empty.
                Main.ExportLogFileToolStripMenuItem.PerformClick()
                Assert.Contains("A line for the log", File.ReadAllText(Log))
                ' A fresh name ensures the file checked next comes only from this export, which,
                ' with the terminal empty, holds at most whitespace.
                Dim Empty As String = Log & ".log"
                AcceptFileDialog(Main.SaveFileDialog1, Empty)
                Main.ExportLogFileToolStripMenuItem.PerformClick()
                Assert.Equal("", File.ReadAllText(Empty).Trim())
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheTerminalAndRefillsEveryViewWithFF()
        Run(Sub()
                LoadFile(TempFile(HexFile))
                Main.ClearMessageListToolStripMenuItem.PerformClick()
                Assert.Equal(0, Main.ListBox_Terminal.Items.Count)

                ' Clearing sets every byte of all four views back to FF and leaves nothing to
                ' write.
                Main.ClearAllViewsToolStripMenuItem.PerformClick()
                Assert.Equal("FF", GetDataFromProgramMemoryListView("800"))
                Assert.Equal("FF", GetDataFromEEPROMMemoryListView("F00000"))
                Assert.Equal("FF", GetDataFromConfigurationMemoryListView("300000"))
                Assert.Equal("FF", GetDataFromIDMemoryListView("200000"))
                Assert.False(Main.ToolStrip_WriteDevice.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub GoToAddressSelectsTheRowAndRefusesAddressesOutOfRange()
        Run(Sub()
                ' check_HEX_format filters key codes. It passes a hex digit such as "a" and the
                ' backspace code 8 through unchanged, and gives 0 for a key such as "G".
                Assert.Equal(Asc("a"), MyProject.Forms.Memory_Editor.check_HEX_format(Asc("a")))
                Assert.Equal(8, MyProject.Forms.Memory_Editor.check_HEX_format(8))
                Assert.Equal(0, MyProject.Forms.Memory_Editor.check_HEX_format(Asc("G")))

                ' Each row holds 16 bytes, so 0x1A3 lies in row 0x1A, with 0x1A3 / 16 = 0x1A
                ' remainder 3.
                Answer(Of Tool_GoToLine)(Sub(Dialog)
                                              Dialog.TextBox_HEX_address.Text = "1A3"
                                              Dialog.Button1.PerformClick()
                                          End Sub)
                Main.GoToAddressToolStripMenuItem.PerformClick()
                Assert.True(Main.ListView_Program_Memory.Items(&H1A).Selected)

                Dialogs.Clear()
                Dim StillOpen As Boolean
                Answer(Of Tool_GoToLine)(Sub(Dialog)
                                              ' 0x2000 is one past DEMO8K's last address, 0x1FFF.
                                              ' An Error box is shown and the dialog stays open,
                                              ' so the answer records that and closes it itself.
                                              Dialog.TextBox_HEX_address.Text = "2000"
                                              Dialog.Button1.PerformClick()
                                              StillOpen = Dialog.Visible
                                              Dialog.Close()
                                          End Sub)
                Main.GoToAddressToolStripMenuItem.PerformClick()
                Assert.True(StillOpen)
                Assert.Equal({"Error"}, Dialogs)
            End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickEditsOneRowAndCancelLeavesIt()
        Run(Sub()
                ' Clearing leaves the ID row all FF. Advanced settings add TabPage4, which is
                ' selected before the ID view is double-clicked.
                Main.ClearAllViewsToolStripMenuItem.PerformClick()
                Main.ToolStripMenuItem_AdvancedSettings.PerformClick()
                Main.TabControl.SelectedTab = Main.TabPage4
                ' OnMouseDoubleClick is not public, so reflection raises the double-click as a
                ' user's would.
                Dim DoubleClick As MethodInfo = GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
                ' Row 0 covers 200000 to 20000F, so TextBox_Data_3 and TextBox_Data_4 below edit
                ' 200003 and 200004.
                Main.ListView_ID_Memory.FocusedItem = Main.ListView_ID_Memory.Items(0)

                Answer(Of Memory_Editor)(Sub(Dialog)
                                             Dialog.TextBox_Data_3.Text = "41"
                                             Dialog.Button_OK.PerformClick()
                                         End Sub)
                DoubleClick.Invoke(Main.ListView_ID_Memory, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
                Assert.Equal("41", GetDataFromIDMemoryListView("200003"))
                ' The text column shows each FF byte as ChrW(255) and 41 as "A", so only the
                ' fourth character changed.
                Assert.Equal(New String(ChrW(255), 3) & "A" & New String(ChrW(255), 12), Main.ListView_ID_Memory.Items(0).SubItems(17).Text)

                Answer(Of Memory_Editor)(Sub(Dialog)
                                             Dialog.TextBox_Data_4.Text = "42"
                                             Dialog.Button_Cancel.PerformClick()
                                         End Sub)
                ' Cancel discards the 42 typed for 200004.
                DoubleClick.Invoke(Main.ListView_ID_Memory, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
                Assert.Equal("FF", GetDataFromIDMemoryListView("200004"))
                ' A second click hides the advanced tabs again.
                Main.ToolStripMenuItem_AdvancedSettings.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsShowTheAdvancedTabsAndSetTheDetailLevel()
        Run(Sub()
                ' The advanced settings item adds TabPage2 and TabPage4 to the tab control and
                ' removes them on the next click.
                Main.ToolStripMenuItem_AdvancedSettings.PerformClick()
                Assert.Contains(Main.TabPage2, Main.TabControl.TabPages.Cast(Of TabPage)())
                Assert.Contains(Main.TabPage4, Main.TabControl.TabPages.Cast(Of TabPage)())
                Main.ToolStripMenuItem_AdvancedSettings.PerformClick()
                Assert.DoesNotContain(Main.TabPage2, Main.TabControl.TabPages.Cast(Of TabPage)())

                ' A level 3 message appears while level 3 is chosen and is dropped under level 1.
                ' The two level items are checked one at a time.
                Main.Debug_Level_3.PerformClick()
                AppendInfoTerminal("detail shown", 3)
                Main.Debug_Level_1.PerformClick()
                AppendInfoTerminal("detail hidden", 3)
                Assert.Contains("detail shown", Terminal())
                Assert.DoesNotContain("detail hidden", Terminal())
                Assert.True(Main.Debug_Level_1.Checked And Not Main.Debug_Level_3.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsHistoryAndAbout()
        Run(Sub()
                Dim HistoryText As String = "", Version As String = ""
                ' Each answer copies its dialog's text and closes it with Button1, and the texts
                ' are checked once the menu clicks return.
                Answer(Of History)(Sub(Dialog)
                                       HistoryText = Dialog.History_RichText.Text
                                       Dialog.Button1.PerformClick()
                                   End Sub)
                Main.HistoryToolStripMenuItem.PerformClick()
                Answer(Of About)(Sub(Dialog)
                                     Version = Dialog.Label_Version.Text
                                     Dialog.Button1.PerformClick()
                                 End Sub)
                Main.AboutToolStripMenuItem.PerformClick()
                Assert.Contains("Version 1.0.0", HistoryText)
                Assert.Equal("Version 1.0.0", Version)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitSavesTheChoicesForTheNextStart()
        Run(Sub()
                ' These choices differ from the defaults, so the saved values can only have come
                ' from the window.
                Main.ComboBox_Device.SelectedIndex = 1
                Main.CheckBox_Erase_ID_Memory_before_Programming.Checked = True
                Try
                    ' What closing the main window runs, without ending the tests' program.
                    GetType(Form).GetMethod("OnClosing", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {New ComponentModel.CancelEventArgs()})
                    ' The name is relative to the working folder Ui set, so this reads the tests'
                    ' copy of startup.inf.
                    Dim Saved As New config.CyvoLia.settings("startup.inf")
                    Saved.ReadParameters()
                    Assert.Equal("DEMO16K", Saved.GetParameter("LAST_LOADED_DEVICE").Value)
                    Assert.Equal("SERIAL", Saved.GetParameter("LAST_USED_BOOTLOADER").Value)
                    Assert.Equal("ENABLED", Saved.GetParameter("ERASE_ID_MEMORY_BEFORE_PROGRAMMING").Value)
                    Assert.Equal("DISABLED", Saved.GetParameter("ENABLE_CONFIGURATION_PROGRAMMING").Value)
                Finally
                    ' Later tests share the window and the startup file, so the first device and
                    ' the unchecked box are restored before UpdateParameters runs.
                    Main.ComboBox_Device.SelectedIndex = 0
                    Main.CheckBox_Erase_ID_Memory_before_Programming.Checked = False
                    UpdateParameters()
                End Try
            End Sub)
    End Sub
End Class
