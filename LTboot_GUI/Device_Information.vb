' Shows the connected device's identifiers and runs a pass/fail check sequence over the bootloader
' link. On load, four bootloader queries fill the labels, and any failure closes the form.
' DeviceCheck prompts for a password when the bootloader needs one. It then checks that the flash
' just past the bootloader is erased and runs the device check command. Every exception in these
' paths is reported through TimeOutError.
Imports LTboot
Imports dmath
Public Class Device_Information
    Inherits Form
    ''' <summary>
    ''' Reads one program-memory write block starting at the first address after the bootloader
    ''' region (StartAddress plus Size). It returns True only if every byte string read back is
    ''' "FF", which is the erased value. For example, a start of 0 and a size of 0x800 read from
    ''' 0x800.
    ''' </summary>
    Public Function IsResetVectorEmpty() As Boolean
        Dim reset_ok As Boolean = True
        Dim temp_list As List(Of String)

        Dim dataCountString As String = Conversions.IntToHex(Conversions.HexToUInt32(Import_Device.active_device.ProgramMemoryWriteBlock), "")
        Dim n As UInteger
        Dim hexObj As New HEX64

        ' HEX64 supports adding an integer, so the end of the bootloader is computed as an address
        ' value and not joined as text.
        hexObj.Value = Import_Bootloader_Info.active_bootloader.StartAddress
        hexObj += Conversions.HexToUInt32(Import_Bootloader_Info.active_bootloader.Size)

        AppendInfoTerminal("Checking Reset Vector...", INFO_LEVEL_3)

        temp_list = BootloaderCommands.bootloader.Command_ReadFLASH(hexObj.Value, dataCountString)

        For n = 0 To CUInt(temp_list.Count - 1)
            If temp_list(CInt(n)) <> "FF" Then
                reset_ok = False
            End If
        Next

        Return reset_ok
    End Function
    Public Sub DeviceCheck()
        Try
            AppendInfoTerminal(INFO_NEW_COMMAND_DELIMITER, INFO_LEVEL_1)

            ' The password dialog is modal, so the prompt finishes before any flash read is sent.
            If Import_Bootloader_Info.active_bootloader.Password = BOOT_ENABLED Then
                AppendInfoTerminal("The Bootloader requires a password.", INFO_LEVEL_1)
                Bootloader_Password.ShowDialog()
            End If
            If IsResetVectorEmpty() Then
                AppendInfoTerminal("Reset Vector Empty: PASSED ", INFO_LEVEL_1)
            Else
                AppendInfoTerminal("Reset Vector Empty: FAILED ", INFO_LEVEL_1)
            End If
            ' The device check runs even when the reset vector check fails, so both results are
            ' always logged.
            If (BootloaderCommands.Send_Command_CheckDevice()) Then

                AppendInfoTerminal("Device Check: PASSED", INFO_LEVEL_1)
            Else
                AppendInfoTerminal("Device Check: FAILED", INFO_LEVEL_1)
            End If

        Catch ex As Exception
            TimeOutError()
        End Try


    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' One HEX64 is reused, so each Formatted value is read straight after its own assignment.
        Dim temp As New HEX64
        Try

            temp.Value = BootloaderCommands.bootloader.Command_GetDeviceID()
            Label_DeviceID.Text = temp.Formatted

            temp.Value = BootloaderCommands.bootloader.Command_GetDeviceVersion()
            Label_DeviceVersion.Text = temp.Formatted

            temp.Value = BootloaderCommands.bootloader.Command_GetBootloaderTypeID()
            Label_BootloaderTypeID.Text = temp.Formatted

            temp.Value = BootloaderCommands.bootloader.Command_GetBootloaderVersion()
            Label_BootloaderVersion.Text = temp.Formatted
        Catch ex As Exception
            TimeOutError()
            Me.Close()
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

End Class
