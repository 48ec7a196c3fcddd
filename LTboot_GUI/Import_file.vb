' Loads an Intel HEX file chosen through the GUI's open dialog and spreads its bytes over four
' ListView tables: program, EEPROM, configuration and ID memory of the active device. SelectFile
' stores the file name and timestamp in module state and then calls LoadFile. LoadFile resets
' every table to FF through the Fill methods, then routes each parsed cell by address range to a
' send method. Each table holds 16 bytes per row plus an ASCII column, and the get methods read
' single bytes back from the same layout. Row counts and address offsets come from the active
' device, so one must be set before loading.
Imports System.IO

Module Import_file

    ''' <summary>
    ''' Stored name of the selected file, trimmed on both set and get; getFileCreationDateAndTime
    ''' reads it rather than its own parameter.
    ''' </summary>
    Private FileName As String
    ''' <summary>
    ''' Mirrors the enabled state of the GUI's auto-reload timer; change it only through
    ''' setAutoReload so that the flag and the timer stay in step.
    ''' </summary>
    Private AutoReload As Boolean
    ''' <summary>
    ''' Timestamp text of the selected file, recorded by SelectFile at the moment the file is
    ''' chosen.
    ''' </summary>
    Private FileDateAndTime As String

    Public Function getFileName() As String
        getFileName = Trim(FileName)
    End Function

    Public Sub setFileName(ByVal value As String)
        FileName = Trim(value)
    End Sub

    Public Function getAutoReload() As Boolean
        getAutoReload = AutoReload
    End Function

    Public Sub setAutoReload(ByVal value As Boolean)
        AutoReload = value

        ' Setting the flag also starts or stops the GUI reload timer, so the flag and the timer
        ' agree.
        GUI.Timer_Auto_HEX_Reload.Enabled = AutoReload
    End Sub


    Public Function getFileDateAndTime() As String
        getFileDateAndTime = Trim(FileDateAndTime)
    End Function

    Public Sub setFileDateAndTime(ByVal value As String)
        FileDateAndTime = Trim(value)
    End Sub


    Public Function getFileCreationDateAndTime(ByVal _FileName As String) As String
        ' Returns the last-write time of the stored file name, formatted by DateTime.ToString in
        ' the current culture.
        getFileCreationDateAndTime = File.GetLastWriteTime(getFileName()).ToString()
    End Function


    ''' <summary>
    ''' setFileName must run before the date lookup, because getFileCreationDateAndTime reads the
    ''' stored name. Any exception, such as a missing or unparsable file, ends in a message box, and
    ''' the write and check commands are disabled, since the views no longer hold a loaded file.
    ''' </summary>
    Public Sub SelectFile()
        Try
            ' Clearing the name first means a cancelled dialog leaves it empty, so the block below
            ' is skipped and the earlier labels and state are kept.
            GUI.OpenFileDialog1.FileName = ""
            GUI.OpenFileDialog1.Filter = "Intel File (*.hex)|*.hex|Text File (*.txt)|*.txt|All Files (*.*)|*.*"
            GUI.OpenFileDialog1.ShowDialog()

            ' Only a chosen file updates the labels, the log, the stored name and timestamp, and
            ' enables the device commands.
            If GUI.OpenFileDialog1.FileName <> "" Then
                GUI.TextBox_Selected_File.Text = GUI.OpenFileDialog1.FileName
                GUI.Label_LoadedFile.Text = GUI.TextBox_Selected_File.Text
                AppendInfoTerminal("Selected File: " & GUI.OpenFileDialog1.FileName, INFO_LEVEL_1)
                setFileName(GUI.OpenFileDialog1.FileName)
                setFileDateAndTime(getFileCreationDateAndTime(getFileName()))
                AppendInfoTerminal("File creation Date and Time : " & getFileDateAndTime(), INFO_LEVEL_2)

                ' The write and check commands are enabled only after LoadFile returns; if it
                ' throws, the Catch below disables them instead.
                LoadFile(GUI.OpenFileDialog1.FileName)
                AppendInfoTerminal("Selected File: Loaded", INFO_LEVEL_1)

                GUI.ToolStrip_WriteDevice.Enabled = True
                GUI.MenuItem_WriteDevice.Enabled = True
                GUI.MenuItem_DeviceFWCheck.Enabled = True
                GUI.ToolStrip_Device_FW_Check.Enabled = True
            End If
        Catch ex As Exception
            GUI.ToolStrip_WriteDevice.Enabled = False
            GUI.MenuItem_WriteDevice.Enabled = False
            GUI.MenuItem_DeviceFWCheck.Enabled = False
            GUI.ToolStrip_Device_FW_Check.Enabled = False
            MsgBox(ex.Message)
        End Try
    End Sub


    Public Sub LoadFile(ByVal file_name As String)

        Dim intel_hex_import_object As New intelhex.Import()

        Dim CurrentCell As intelhex.Memory.cell = Nothing

        ' Reused for each region's bounds; EndAddress is rebuilt as start + size - 1, so the range
        ' check includes both ends.
        Dim StartAddress As dmath.HEX64
        StartAddress = New dmath.HEX64
        Dim EndAddress As dmath.HEX64
        EndAddress = New dmath.HEX64

        'Clear Tables
        ProgramMemoryFill("FF")
        ' Together with the program table reset above, every table is rebuilt from the active
        ' device's sizes and filled with FF, so any address the file does not cover shows FF.
        EEPROMMemoryFill("FF")
        ConfigurationMemoryFill("FF")
        IDMemoryFill("FF")

        'open File 
        intel_hex_import_object.OpenFile(file_name)

        Dim DataRecord_Length As UInt32
        ' Number of cells the importer parsed; the loop reads them by index from 0 to this count
        ' minus 1.
        DataRecord_Length = intel_hex_import_object.GetMemorySize()


        Dim i As UInt32
        For i = 0 To DataRecord_Length - 1 Step 1
            CurrentCell = intel_hex_import_object.GetData(i)
            StartAddress.Value = Import_Device.active_device.ProgramMemoryStartAddress
            EndAddress.Value = Import_Device.active_device.ProgramMemorySize
            ' Inclusive end: a start of 0 and a size of 8000 hex give the range 0 to 7FFF.
            EndAddress = StartAddress + EndAddress - 1

            ' Each region is tested on its own, so a cell whose address falls in more than one
            ' range is written to each matching table, and a cell outside all four is dropped.
            If dmath.Operators.InRangeHEX(StartAddress.Value, EndAddress.Value, CurrentCell.address) = True Then
                ' Program memory addresses are passed unchanged; the other send methods subtract
                ' their region's start themselves.
                sendDataToProgramMemoryListView(CurrentCell.address, CurrentCell.data)
            End If

            StartAddress.Value = Import_Device.active_device.EEPROMMemoryStartAddress
            EndAddress.Value = Import_Device.active_device.EEPROMMemorySize
            EndAddress = StartAddress + EndAddress - 1

            If dmath.Operators.InRangeHEX(StartAddress.Value, EndAddress.Value, CurrentCell.address) = True Then
                sendDataToEEPROMMemoryListView(CurrentCell.address, CurrentCell.data)
            End If

            StartAddress.Value = Import_Device.active_device.ConfigurationMemoryStartAddress
            EndAddress.Value = Import_Device.active_device.ConfigurationMemorySize
            EndAddress = StartAddress + EndAddress - 1

            If dmath.Operators.InRangeHEX(StartAddress.Value, EndAddress.Value, CurrentCell.address) = True Then
                sendDataToConfigurationMemoryListView(CurrentCell.address, CurrentCell.data)
            End If

            StartAddress.Value = Import_Device.active_device.IDMemoryStartAddress
            EndAddress.Value = Import_Device.active_device.IDMemorySize
            EndAddress = StartAddress + EndAddress - 1

            If dmath.Operators.InRangeHEX(StartAddress.Value, EndAddress.Value, CurrentCell.address) = True Then
                sendDataToIDMemoryListView(CurrentCell.address, CurrentCell.data)
            End If

        Next

    End Sub


    ''' <summary>
    ''' Writes one byte into the program table and rebuilds that row's ASCII column. The address is
    ''' used directly as the table offset: row = address / 16 truncated, column = address - row *
    ''' 16. Subitem column + 1 receives the text because subitem 0 holds the address label. For
    ''' address 2A hex this gives row 2, column 10 and subitem 11.
    ''' </summary>
    Public Sub sendDataToProgramMemoryListView(ByVal address As String, ByVal data As String)

        Dim column As Integer = 0
        Dim line As Integer = 0
        line = System.Math.Truncate(dmath.Conversions.HexToUInt32(address) / &H10)
        column = dmath.Conversions.HexToUInt32(address) - line * &H10
        Try
            GUI.ListView_Program_Memory.Items.Item(line).SubItems.Item(column + 1).Text = data
            Dim data_ascii As String = ""
            Dim data_hex As String = ""
            Dim i As Integer = 0
            ' The ASCII text is rebuilt from all 16 data cells of the row, not just the changed
            ' one, so subitem 17 always matches the row's current bytes.
            While i <= 15
                data_hex = GUI.ListView_Program_Memory.Items.Item(line).SubItems.Item(i + 1).Text
                ' Values above 127 show as character 255, values below 32 as a dot, and all others
                ' as their own character, so 41 hex becomes A.
                If dmath.Conversions.HexToUInt32(data_hex) > 127 Then
                    data_ascii &= Convert.ToChar(255)
                ElseIf dmath.Conversions.HexToUInt32(data_hex) < 32 Then
                    data_ascii &= "."
                Else
                    data_ascii &= Convert.ToChar(dmath.Conversions.HexToUInt32(data_hex))
                End If
                i = i + 1
            End While
            GUI.ListView_Program_Memory.Items.Item(line).SubItems.Item(17).Text = data_ascii
        Catch ex As Exception
            ' An address past the table's last row throws inside the Try, so the byte is not shown
            ' and only a warning box appears; LoadFile then goes on with the next cell.
            MsgBox("An error occurred during the read out. The data read out within the Program table may show wrong values.", MsgBoxStyle.Exclamation, "Read Error")
        End Try
    End Sub

    ''' <summary>
    ''' Reads one byte back using the same row and column split as the send method; if the lookup
    ''' fails it shows the warning and returns an empty string.
    ''' </summary>
    Public Function GetDataFromProgramMemoryListView(ByVal address As String) As String
        Dim column As Integer = 0
        Dim line As Integer = 0
        Dim data As String = ""

        line = System.Math.Truncate(dmath.Conversions.HexToUInt32(address) / &H10)
        column = dmath.Conversions.HexToUInt32(address) - line * &H10
        Try
            data = GUI.ListView_Program_Memory.Items.Item(line).SubItems.Item(column + 1).Text
        Catch ex As Exception
            MsgBox("An error occurred during the read out. The data read out within the Program table may show wrong values.", MsgBoxStyle.Exclamation, "Read Error")
        End Try
        Return data
    End Function


    Public Sub sendDataToEEPROMMemoryListView(ByVal address As String, ByVal data As String)

        Dim column As Integer = 0
        Dim line As Integer = 0
        ' Rebasing makes the EEPROM start the table's first cell: with a start of 1000 hex,
        ' address 1013 hex becomes 13, which lands in row 1, subitem 4.
        address = dmath.Conversions.IntToHex(dmath.Conversions.HexToUInt32(address) - dmath.Conversions.HexToUInt32(Import_Device.active_device.EEPROMMemoryStartAddress), "")

        line = System.Math.Truncate(dmath.Conversions.HexToUInt32(address) / &H10)
        column = dmath.Conversions.HexToUInt32(address) - line * &H10
        Try
            GUI.ListView_EEPROM_Memory.Items.Item(line).SubItems.Item(column + 1).Text = data
            Dim data_ascii As String = ""
            Dim data_hex As String = ""
            Dim i As Integer = 0
            While i <= 15
                data_hex = GUI.ListView_EEPROM_Memory.Items.Item(line).SubItems.Item(i + 1).Text
                If dmath.Conversions.HexToUInt32(data_hex) > 127 Then
                    data_ascii &= Convert.ToChar(255)
                ElseIf dmath.Conversions.HexToUInt32(data_hex) < 32 Then
                    data_ascii &= "."
                Else
                    data_ascii &= Convert.ToChar(dmath.Conversions.HexToUInt32(data_hex))
                End If
                i = i + 1
            End While
            GUI.ListView_EEPROM_Memory.Items.Item(line).SubItems.Item(17).Text = data_ascii
        Catch ex As Exception
            MsgBox("An error occurred during the read out. The data read out within the EEPROM table may show wrong values.", MsgBoxStyle.Exclamation, "Read Error")
        End Try

    End Sub


    ''' <summary>
    ''' Reads one EEPROM byte by its device address, rebased by the EEPROM start; a failed lookup
    ''' shows the warning and returns an empty string.
    ''' </summary>
    Public Function GetDataFromEEPROMMemoryListView(ByVal address As String) As String
        Dim column As Integer = 0
        Dim line As Integer = 0
        Dim data As String = ""
        ' Trimming here lets callers pass padded address text; the matching send method does not
        ' trim.
        address = Trim(address)
        address = dmath.Conversions.IntToHex(dmath.Conversions.HexToUInt32(address) - dmath.Conversions.HexToUInt32(Import_Device.active_device.EEPROMMemoryStartAddress), "")

        line = System.Math.Truncate(dmath.Conversions.HexToUInt32(address) / &H10)
        column = dmath.Conversions.HexToUInt32(address) - line * &H10
        Try
            data = GUI.ListView_EEPROM_Memory.Items.Item(line).SubItems.Item(column + 1).Text
        Catch ex As Exception
            MsgBox("An error occurred during the read out. The data read out within the EEPROM table may show wrong values.", MsgBoxStyle.Exclamation, "Read Error")
        End Try
        Return data
    End Function


    Public Sub sendDataToConfigurationMemoryListView(ByVal address As String, ByVal data As String)

        Dim column As Integer = 0
        Dim line As Integer = 0
        ' Configuration addresses are rebased by the configuration start, so row 0 of the table
        ' begins at that start.
        address = dmath.Conversions.IntToHex(dmath.Conversions.HexToUInt32(address) - dmath.Conversions.HexToUInt32(Import_Device.active_device.ConfigurationMemoryStartAddress), "")

        line = System.Math.Truncate(dmath.Conversions.HexToUInt32(address) / &H10)
        column = dmath.Conversions.HexToUInt32(address) - line * &H10
        Try
            GUI.ListView_Configuration_Memory.Items.Item(line).SubItems.Item(column + 1).Text = data
            Dim data_ascii As String = ""
            Dim data_hex As String = ""
            Dim i As Integer = 0
            While i <= 15
                data_hex = GUI.ListView_Configuration_Memory.Items.Item(line).SubItems.Item(i + 1).Text
                If dmath.Conversions.HexToUInt32(data_hex) > 127 Then
                    data_ascii &= Convert.ToChar(255)
                ElseIf dmath.Conversions.HexToUInt32(data_hex) < 32 Then
                    data_ascii &= "."
                Else
                    data_ascii &= Convert.ToChar(dmath.Conversions.HexToUInt32(data_hex))
                End If
                i = i + 1
            End While
            GUI.ListView_Configuration_Memory.Items.Item(line).SubItems.Item(17).Text = data_ascii
        Catch ex As Exception
            MsgBox("An error occurred during the read out. The data read out within the Configuration table may show wrong values.", MsgBoxStyle.Exclamation, "Read Error")
        End Try

    End Sub


    ''' <summary>
    ''' Reads one configuration byte by device address with the same rebasing; a failed lookup
    ''' returns an empty string after the warning.
    ''' </summary>
    Public Function GetDataFromConfigurationMemoryListView(ByVal address As String) As String
        Dim column As Integer = 0
        Dim line As Integer = 0
        Dim data As String = ""
        address = dmath.Conversions.IntToHex(dmath.Conversions.HexToUInt32(address) - dmath.Conversions.HexToUInt32(Import_Device.active_device.ConfigurationMemoryStartAddress), "")

        line = System.Math.Truncate(dmath.Conversions.HexToUInt32(address) / &H10)
        column = dmath.Conversions.HexToUInt32(address) - line * &H10
        Try
            data = GUI.ListView_Configuration_Memory.Items.Item(line).SubItems.Item(column + 1).Text
        Catch ex As Exception
            MsgBox("An error occurred during the read out. The data read out within the Configuration table may show wrong values.", MsgBoxStyle.Exclamation, "Read Error")
        End Try
        Return data
    End Function


    Public Sub sendDataToIDMemoryListView(ByVal address As String, ByVal data As String)

        Dim column As Integer = 0
        Dim line As Integer = 0
        ' ID addresses are rebased by the ID start before the row and column split, as in the
        ' other rebased tables.
        address = dmath.Conversions.IntToHex(dmath.Conversions.HexToUInt32(address) - dmath.Conversions.HexToUInt32(Import_Device.active_device.IDMemoryStartAddress), "")
        line = System.Math.Truncate(dmath.Conversions.HexToUInt32(address) / &H10)
        column = dmath.Conversions.HexToUInt32(address) - line * &H10
        Try
            GUI.ListView_ID_Memory.Items.Item(line).SubItems.Item(column + 1).Text = data
            Dim data_ascii As String = ""
            Dim data_hex As String = ""
            Dim i As Integer = 0
            While i <= 15
                data_hex = GUI.ListView_ID_Memory.Items.Item(line).SubItems.Item(i + 1).Text
                If dmath.Conversions.HexToUInt32(data_hex) > 127 Then
                    data_ascii &= Convert.ToChar(255)
                ElseIf dmath.Conversions.HexToUInt32(data_hex) < 32 Then
                    data_ascii &= "."
                Else
                    data_ascii &= Convert.ToChar(dmath.Conversions.HexToUInt32(data_hex))
                End If
                i = i + 1
            End While
            GUI.ListView_ID_Memory.Items.Item(line).SubItems.Item(17).Text = data_ascii
        Catch ex As Exception
            MsgBox("An error occurred during the read out. The data read out within the ID table may show wrong values.", MsgBoxStyle.Exclamation, "Read Error")
        End Try
    End Sub


    ''' <summary>
    ''' Reads one ID byte by device address with the same rebasing; a failed lookup returns an empty
    ''' string after the warning.
    ''' </summary>
    Public Function GetDataFromIDMemoryListView(ByVal address As String) As String
        Dim column As Integer = 0
        Dim line As Integer = 0
        Dim data As String = ""
        address = dmath.Conversions.IntToHex(dmath.Conversions.HexToUInt32(address) - dmath.Conversions.HexToUInt32(Import_Device.active_device.IDMemoryStartAddress), "")

        line = System.Math.Truncate(dmath.Conversions.HexToUInt32(address) / &H10)
        column = dmath.Conversions.HexToUInt32(address) - line * &H10
        Try
            data = GUI.ListView_ID_Memory.Items.Item(line).SubItems.Item(column + 1).Text
        Catch ex As Exception
            MsgBox("An error occurred during the read out. The data read out within the ID table may show wrong values.", MsgBoxStyle.Exclamation, "Read Error")
        End Try
        Return data
    End Function


    ''' <summary>
    ''' Rebuilds the program table with one row per 16 bytes, sets every data cell to CellValue and
    ''' fills the ASCII column with dots. Clearing the items first means no rows from an earlier
    ''' device remain.
    ''' </summary>
    Public Sub ProgramMemoryFill(ByVal CellValue As String)

        GUI.ListView_Program_Memory.Items.Clear()

        Dim i As UInt32
        Dim i_end As UInt32

        ' The division is floating point and CUInt rounds to the nearest integer. A size of 100
        ' hex gives 255 / 16 = 15.94, which rounds to 16, minus 1 = 15, so rows 0 to 15 cover 00
        ' to FF.
        i_end = CUInt((dmath.Conversions.HexToUInt32(Import_Device.active_device.ProgramMemorySize) - 1) / &H10) - 1
        For i = 0 To i_end Step 1

            ' The array has nineteen slots: the label, 16 data cells, the ASCII text and one last
            ' empty slot, so each item has subitems up to index 18 for the font loop below.
            Dim CellArray(18) As String
            Dim addressField As String

            addressField = Hex(i * &H10)
            Dim addressDigits As UInt16 = conversion_collection.ComputeAddressDigits(Import_Device.active_device.ProgramMemorySize)

            ' The label is zero-padded to the digit count ComputeAddressDigits gives for the whole
            ' memory size, so all row labels have the same width; row 3 with four digits reads
            ' 0030 :.
            If (addressField.Length < addressDigits) Then
                For k As Int16 = 0 To (addressDigits - addressField.Length) - 1
                    addressField = "0" & addressField
                Next
            End If

            CellArray(0) = addressField & " :"

            For d As Integer = 0 To 15
                CellArray(d + 1) = CellValue
            Next

            ' Sixteen dots, one per data cell, the same width the ASCII rebuild in the send
            ' methods produces.
            CellArray(17) = "................"

            GUI.ListView_Program_Memory.Items.Add(New ListViewItem(CellArray))

        Next

        For Each item As ListViewItem In GUI.ListView_Program_Memory.Items
            ' Unless this is turned off, WinForms ignores the per-subitem colour and font set
            ' next.
            item.UseItemStyleForSubItems = False
            item.SubItems(0).ForeColor = Color.Blue
            ' Subitems 1 to 18 get a monospaced font so the hex and ASCII columns line up, while
            ' the address label keeps the default font, shown in blue.
            For z As Integer = 0 To 17
                item.SubItems(z + 1).Font = New System.Drawing.Font("Courier New", 9, System.Drawing.FontStyle.Regular)
            Next
        Next

    End Sub


    ''' <summary>
    ''' Same layout and row-count rule as ProgramMemoryFill, with the count taken from the EEPROM
    ''' size.
    ''' </summary>
    Public Sub EEPROMMemoryFill(ByVal CellValue As String)

        GUI.ListView_EEPROM_Memory.Items.Clear()

        Dim i As UInt32
        Dim i_end As UInt32


        i_end = CUInt((dmath.Conversions.HexToUInt32(Import_Device.active_device.EEPROMMemorySize) - 1) / &H10) - 1
        For i = 0 To i_end Step 1

            Dim CellArray(18) As String
            Dim addressField As String
            addressField = Hex(i * &H10)
            Dim addressDigits As UInt16 = conversion_collection.ComputeAddressDigits(Import_Device.active_device.EEPROMMemorySize)

            If (addressField.Length < addressDigits) Then
                For k As Int16 = 0 To (addressDigits - addressField.Length) - 1
                    addressField = "0" & addressField
                Next
            End If

            CellArray(0) = addressField & " :"

            For d As Integer = 0 To 15
                CellArray(d + 1) = CellValue
            Next

            CellArray(17) = "................"
            GUI.ListView_EEPROM_Memory.Items.Add(New ListViewItem(CellArray))

        Next

        For Each item As ListViewItem In GUI.ListView_EEPROM_Memory.Items
            item.UseItemStyleForSubItems = False
            item.SubItems(0).ForeColor = Color.Blue
            For z As Integer = 0 To 17
                item.SubItems(z + 1).Font = New System.Drawing.Font("Courier New", 9, System.Drawing.FontStyle.Regular)
            Next
        Next

    End Sub

    Public Sub ConfigurationMemoryFill(ByVal CellValue As String)

        GUI.ListView_Configuration_Memory.Items.Clear()

        Dim configBlocks As UInt32
        ' Assigning the floating quotient to UInt32 rounds it: a size of 0E hex gives 13 / 16 =
        ' 0.81, which becomes one row, while a size of 8 gives 0.44, which rounds to 0.
        configBlocks = (dmath.Conversions.HexToUInt32(Import_Device.active_device.ConfigurationMemorySize) - 1) / &H10
        ' A count of zero is raised to two rows, so a small configuration area still gets a table
        ' to show.
        If configBlocks = 0 Then
            configBlocks = 2
        End If

        Dim i As UInt32
        Dim i_end As UInt32
        i_end = configBlocks - 1

        For i = 0 To i_end Step 1

            Dim CellArray(18) As String
            Dim addressField As String
            addressField = Hex(i * &H10)
            Dim addressDigits As UInt16 = conversion_collection.ComputeAddressDigits(Import_Device.active_device.ConfigurationMemorySize)

            If (addressField.Length < addressDigits) Then
                For k As Int16 = 0 To (addressDigits - addressField.Length) - 1
                    addressField = "0" & addressField
                Next
            End If

            CellArray(0) = addressField & " :"

            For d As Integer = 0 To 15
                CellArray(d + 1) = CellValue
            Next

            CellArray(17) = "................"
            GUI.ListView_Configuration_Memory.Items.Add(New ListViewItem(CellArray))

        Next

        For Each item As ListViewItem In GUI.ListView_Configuration_Memory.Items
            item.UseItemStyleForSubItems = False
            item.SubItems(0).ForeColor = Color.Blue
            For z As Integer = 0 To 17
                item.SubItems(z + 1).Font = New System.Drawing.Font("Courier New", 9, System.Drawing.FontStyle.Regular)
            Next
        Next

    End Sub

    Public Sub IDMemoryFill(ByVal CellValue As String)

        GUI.ListView_ID_Memory.Items.Clear()


        Dim i As UInt32
        Dim i_end As UInt32
        Dim idBlocks As UInt32
        ' Rounded in the same way as the configuration count: a size of 8 gives 7 / 16 = 0.44,
        ' which rounds to 0.
        idBlocks = (dmath.Conversions.HexToUInt32(Import_Device.active_device.IDMemorySize) - 1) / &H10
        ' Since the count is unsigned, this only catches zero, which becomes a single row.
        If idBlocks <= 0 Then
            idBlocks = 1
        End If
        i_end = idBlocks - 1


        For i = 0 To i_end Step 1

            Dim CellArray(18) As String
            Dim addressField As String
            addressField = Hex(i * &H10)
            Dim addressDigits As UInt16 = conversion_collection.ComputeAddressDigits(Import_Device.active_device.IDMemorySize)

            If (addressField.Length < addressDigits) Then
                For k As Int16 = 0 To (addressDigits - addressField.Length) - 1
                    addressField = "0" & addressField
                Next
            End If

            CellArray(0) = addressField & " :"

            For d As Integer = 0 To 15
                CellArray(d + 1) = CellValue
            Next

            CellArray(17) = "................"
            GUI.ListView_ID_Memory.Items.Add(New ListViewItem(CellArray))

        Next


        For Each item As ListViewItem In GUI.ListView_ID_Memory.Items
            item.UseItemStyleForSubItems = False
            item.SubItems(0).ForeColor = Color.Blue
            For z As Integer = 0 To 17
                item.SubItems(z + 1).Font = New System.Drawing.Font("Courier New", 9, System.Drawing.FontStyle.Regular)
            Next
        Next

    End Sub

End Module
