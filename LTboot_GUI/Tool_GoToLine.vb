' Dialog that scrolls the main form's program memory list to the row holding a typed hex address.
' Pressing Enter in the text box and clicking the button both call GotoLine. GotoLine checks the
' address against the active device's ProgramMemorySize, selects and shows the row, then closes
' the dialog.
Imports ltboot
Imports dmath
Imports intelhex

Public Class Tool_GoToLine

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GotoLine()
    End Sub


    Private Sub TextBox_HEX_address_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_HEX_address.TextChanged

        ' The address may have no more characters than the device's memory size string, so extra
        ' characters are cut off.
        If (TextBox_HEX_address.Text.Length > active_device.ProgramMemorySize.Length) Then
            MsgBox("The address lenght is beyond the one supported by the device.", MsgBoxStyle.Information)
            TextBox_HEX_address.Text = Strings.Left(TextBox_HEX_address.Text, active_device.ProgramMemorySize.Length)
        End If

    End Sub

    Private Sub TextBox_HEX_address_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_HEX_address.KeyPress

        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        ' The typed character is replaced by whatever check_HEX_format returns for its character
        ' code.
        e.KeyChar = Chr(Memory_Editor.check_HEX_format(KeyAscii))

        ' This test uses the code saved before the replacement, so Enter starts the jump whatever
        ' check_HEX_format returns.
        If (KeyAscii = 13) Then
            GotoLine()
        End If

    End Sub

    Private Sub GotoLine()

        Dim cell_index As Integer = 50

        ' The last accepted address is size minus 1; a size of 8000 accepts up to 7FFF.
        If (HexToUInt32(TextBox_HEX_address.Text) > (HexToUInt32(active_device.ProgramMemorySize) - 1)) Then
            MsgBox("The address you have selected is over the range supported by the active device.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End If

        GUI.ListView_Program_Memory.Focus()
        ' Each row covers 16 addresses, and integer division gives the row. For example, address
        ' 35 (decimal 53) goes to row 3.
        cell_index = HexToUInt32(TextBox_HEX_address.Text) \ 16
        GUI.ListView_Program_Memory.Items(cell_index).Selected = True
        GUI.ListView_Program_Memory.EnsureVisible(cell_index)
        Me.Close()

    End Sub

    Private Sub Tool_GoToLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox_HEX_address.Text = ""
        TextBox_HEX_address.Focus()
        ' Opening the dialog also selects the main form's second tab (index 1).
        GUI.TabControl.SelectTab(1)

    End Sub

End Class
