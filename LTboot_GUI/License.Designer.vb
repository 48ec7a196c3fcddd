<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class License
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(License))
        Me.Button_License_Agree = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button_License_Not_Agree = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button_License_Agree
        '
        Me.Button_License_Agree.Location = New System.Drawing.Point(426, 280)
        Me.Button_License_Agree.Name = "Button_License_Agree"
        Me.Button_License_Agree.Size = New System.Drawing.Size(75, 23)
        Me.Button_License_Agree.TabIndex = 2
        Me.Button_License_Agree.Text = "&I Agree"
        Me.Button_License_Agree.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(7, 13)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(494, 261)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'Button_License_Not_Agree
        '
        Me.Button_License_Not_Agree.Location = New System.Drawing.Point(345, 280)
        Me.Button_License_Not_Agree.Name = "Button_License_Not_Agree"
        Me.Button_License_Not_Agree.Size = New System.Drawing.Size(75, 23)
        Me.Button_License_Not_Agree.TabIndex = 0
        Me.Button_License_Not_Agree.Text = "I &don't Agree"
        Me.Button_License_Not_Agree.UseVisualStyleBackColor = True
        '
        'License
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 308)
        Me.Controls.Add(Me.Button_License_Not_Agree)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button_License_Agree)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "License"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_License_Agree As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_License_Not_Agree As System.Windows.Forms.Button
End Class
