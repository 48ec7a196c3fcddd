''' <summary>
''' Fills History_RichText with a fixed block of release notes when the window loads, and closes the
''' window when Button1 is clicked. The load handler empties the box before appending each line, so
''' loading the window again never duplicates the text. The TextChanged handler does nothing.
''' </summary>
Public Class History

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles History_RichText.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        History_RichText.Text = ""
        History_RichText.Text &= vbCr & vbCr
        History_RichText.Text &= "--------------------------------------------------------------------------------------------" & vbCr
        History_RichText.Text &= "                     Version 1.0.0   23 September 2018" & vbCr
        History_RichText.Text &= "--------------------------------------------------------------------------------------------" & vbCr & vbCr
        History_RichText.Text &= " 1) Original Version" & vbCr & vbCr
    End Sub
End Class
