''' <summary>
''' Shows the version text from GetSoftwareVersion, the same call GUI uses for its title, and closes
''' on Button1.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Label_Version.Text = "Version " & GetSoftwareVersion()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
