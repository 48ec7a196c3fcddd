Imports dmath.Conversions

''' <summary>
''' Edits one row of a memory view: its address and its 16 bytes. Ok writes the bytes back into
''' that row of the view, Cancel leaves the view as it was.
''' </summary>
Public Class Memory_Editor

    ''' <summary>
    ''' The view being edited: PROGRAM_MEMORY, EEPROM_MEMORY, CONFIGURATION_MEMORY or MEMORY_ID.
    ''' </summary>
    Private Memory As String
    Private Row As Integer

    Private Function MemoryView() As ListView
        Select Case Memory
            Case "EEPROM_MEMORY"
                Return GUI.ListView_EEPROM_Memory
            Case "CONFIGURATION_MEMORY"
                Return GUI.ListView_Configuration_Memory
            Case "MEMORY_ID"
                Return GUI.ListView_ID_Memory
        End Select
        Return GUI.ListView_Program_Memory
    End Function

    Private Function DataBox(ByVal n As Integer) As TextBox
        Return CType(Controls("TextBox_Data_" & n), TextBox)
    End Function

    ''' <summary>
    ''' Loads the address and the 16 bytes of the given row of the named view.
    ''' </summary>
    Public Sub MemoryFill(ByVal memory As String, ByVal row As Integer)
        Me.Memory = memory
        Me.Row = row

        Dim Item As ListViewItem = MemoryView().Items(row)
        Label_Address.Text = Item.SubItems(0).Text
        For n As Integer = 0 To 15
            DataBox(n).Text = Item.SubItems(n + 1).Text
        Next
    End Sub

    ''' <summary>
    ''' Key filter for hex entry: returns the code of a hex digit, Backspace or Enter unchanged,
    ''' and 0 for any other key, so that key is dropped.
    ''' </summary>
    Public Function check_HEX_format(ByVal KeyAscii As Integer) As Integer
        If "0123456789ABCDEFabcdef".IndexOf(ChrW(KeyAscii)) >= 0 Or KeyAscii = 8 Or KeyAscii = 13 Then
            Return KeyAscii
        End If
        Return 0
    End Function

    Private Sub TextBox_Data_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles _
        TextBox_Data_0.KeyPress, TextBox_Data_1.KeyPress, TextBox_Data_2.KeyPress, TextBox_Data_3.KeyPress,
        TextBox_Data_4.KeyPress, TextBox_Data_5.KeyPress, TextBox_Data_6.KeyPress, TextBox_Data_7.KeyPress,
        TextBox_Data_8.KeyPress, TextBox_Data_9.KeyPress, TextBox_Data_10.KeyPress, TextBox_Data_11.KeyPress,
        TextBox_Data_12.KeyPress, TextBox_Data_13.KeyPress, TextBox_Data_14.KeyPress, TextBox_Data_15.KeyPress

        e.KeyChar = Chr(check_HEX_format(Asc(e.KeyChar)))

    End Sub

    ''' <summary>
    ''' The send routines take absolute addresses, so each view's start address is added back to
    ''' the row offset; the program view is indexed from address 0.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_OK.Click
        Dim Address As UInt32
        Dim Data As String

        For n As Integer = 0 To 15
            Address = CUInt(Row * 16 + n)
            Data = IntToHex(HexToUInt32(DataBox(n).Text), "")
            Select Case Memory
                Case "EEPROM_MEMORY"
                    sendDataToEEPROMMemoryListView(IntToHex(Address + HexToUInt32(active_device.EEPROMMemoryStartAddress), ""), Data)
                Case "CONFIGURATION_MEMORY"
                    sendDataToConfigurationMemoryListView(IntToHex(Address + HexToUInt32(active_device.ConfigurationMemoryStartAddress), ""), Data)
                Case "MEMORY_ID"
                    sendDataToIDMemoryListView(IntToHex(Address + HexToUInt32(active_device.IDMemoryStartAddress), ""), Data)
                Case Else
                    sendDataToProgramMemoryListView(IntToHex(Address, ""), Data)
            End Select
        Next

        Me.Close()
    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Cancel.Click
        Me.Close()
    End Sub

End Class
