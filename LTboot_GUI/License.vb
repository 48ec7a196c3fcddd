Imports System.Windows
Public Class License
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button_License_Agree.Click
        ' Agreeing shows the GUI form and only hides this form, so it stays open.
        GUI.Show()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button_License_Not_Agree.Click
        ' Declining closes this form without ever showing the GUI form.
        Me.Close()
    End Sub
End Class
