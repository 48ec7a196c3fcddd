' Rebuilds a memory image from the four memory grids on the main form (program, EEPROM,
' configuration and ID) and saves it through the intelhex Export class. Each grid row holds 16
' bytes in SubItems 1 to 16. A cell's address is row times 16 plus column minus one, plus the
' start address of that region. All cells are collected before the save dialog opens, and one
' ExportData call writes the whole list.
Imports LTboot
Imports intelhex
Imports dmath
Module Export_HEX_File
    Public Sub ExportHEXFile()

        Dim IntelhexExportObj As New Export

        Dim memLocation As New List(Of Memory.cell)
        Dim memValue As New Memory.cell


        Dim index, n As Integer
        Dim hexobj As New HEX64
        ' Program memory has no offset, so its addresses start at 0.
        For index = 0 To GUI.ListView_Program_Memory.Items.Count - 1
            For n = 1 To 16
                ' For example, row 2, column 5 gives 2*16+4 = 36 (0x24). If EEPROM started at
                ' 0x100, the same cell in that grid would map to 0x124.
                hexobj.Value = Conversions.IntToHex(CULng((index * 16) + (n - 1)), "")

                memValue.address = hexobj.Value
                memValue.data = GUI.ListView_Program_Memory.Items(index).SubItems(n).Text

                memLocation.Add(memValue)

            Next
        Next
        For index = 0 To GUI.ListView_EEPROM_Memory.Items.Count - 1

            For n = 1 To 16
                hexobj.Value = Conversions.IntToHex(CULng((index * 16) + (n - 1)), "")
                hexobj += Conversions.HexToUInt32(Import_Device.active_device.EEPROMMemoryStartAddress)

                memValue.address = hexobj.Value
                memValue.data = GUI.ListView_EEPROM_Memory.Items(index).SubItems(n).Text

                memLocation.Add(memValue)

            Next
        Next
        For index = 0 To GUI.ListView_Configuration_Memory.Items.Count - 1
            For n = 1 To 16
                hexobj.Value = Conversions.IntToHex(CULng((index * 16) + (n - 1)), "")
                hexobj += Conversions.HexToUInt32(Import_Device.active_device.ConfigurationMemoryStartAddress)

                memValue.address = hexobj.Value
                memValue.data = GUI.ListView_Configuration_Memory.Items(index).SubItems(n).Text

                memLocation.Add(memValue)

            Next
        Next


        For index = 0 To GUI.ListView_ID_Memory.Items.Count - 1
            For n = 1 To 16
                hexobj.Value = Conversions.IntToHex(CULng((index * 16) + (n - 1)), "")
                hexobj += Conversions.HexToUInt32(Import_Device.active_device.IDMemoryStartAddress)

                memValue.address = hexobj.Value
                memValue.data = GUI.ListView_ID_Memory.Items(index).SubItems(n).Text

                memLocation.Add(memValue)

            Next
        Next


        With GUI
            .SaveFileDialog1.Filter = "Hex File (*.hex)|*.hex |Text File (*.txt)|*.txt"
            ' Cancelling discards the list that has already been built, and nothing is written.
            If .SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            If .SaveFileDialog1.FileName <> "" Then
                ' Both filter choices call the same ExportData, so choosing .txt still writes the
                ' same export format.
                If .SaveFileDialog1.FilterIndex = 1 Then

                    IntelhexExportObj.ExportData(.SaveFileDialog1.FileName, memLocation)

                End If
                If .SaveFileDialog1.FilterIndex = 2 Then
                    IntelhexExportObj.ExportData(.SaveFileDialog1.FileName, memLocation)

                End If

                FileClose(1)

                AppendInfoTerminal("Exported File: " & .SaveFileDialog1.FileName, INFO_LEVEL_1)
            End If
        End With


    End Sub
End Module
