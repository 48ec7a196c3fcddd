<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EraseSelectionWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CheckBox_EraseProgramMemory = New System.Windows.Forms.CheckBox()
        Me.CheckBox_EraseEEPROMMemory = New System.Windows.Forms.CheckBox()
        Me.CheckBox_EraseConfigurationMemory = New System.Windows.Forms.CheckBox()
        Me.CheckBox_EraseIDMemory = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CheckBox_EraseProgramMemory
        '
        Me.CheckBox_EraseProgramMemory.AutoSize = True
        Me.CheckBox_EraseProgramMemory.Location = New System.Drawing.Point(13, 13)
        Me.CheckBox_EraseProgramMemory.Name = "CheckBox_EraseProgramMemory"
        Me.CheckBox_EraseProgramMemory.Size = New System.Drawing.Size(165, 17)
        Me.CheckBox_EraseProgramMemory.TabIndex = 0
        Me.CheckBox_EraseProgramMemory.Text = "Erase Program Memory range"
        Me.CheckBox_EraseProgramMemory.UseVisualStyleBackColor = True
        '
        'CheckBox_EraseEEPROMMemory
        '
        Me.CheckBox_EraseEEPROMMemory.AutoSize = True
        Me.CheckBox_EraseEEPROMMemory.Location = New System.Drawing.Point(13, 36)
        Me.CheckBox_EraseEEPROMMemory.Name = "CheckBox_EraseEEPROMMemory"
        Me.CheckBox_EraseEEPROMMemory.Size = New System.Drawing.Size(172, 17)
        Me.CheckBox_EraseEEPROMMemory.TabIndex = 1
        Me.CheckBox_EraseEEPROMMemory.Text = "Erase EEPROM Memory range"
        Me.CheckBox_EraseEEPROMMemory.UseVisualStyleBackColor = True
        '
        'CheckBox_EraseConfigurationMemory
        '
        Me.CheckBox_EraseConfigurationMemory.AutoSize = True
        Me.CheckBox_EraseConfigurationMemory.Location = New System.Drawing.Point(13, 59)
        Me.CheckBox_EraseConfigurationMemory.Name = "CheckBox_EraseConfigurationMemory"
        Me.CheckBox_EraseConfigurationMemory.Size = New System.Drawing.Size(188, 17)
        Me.CheckBox_EraseConfigurationMemory.TabIndex = 2
        Me.CheckBox_EraseConfigurationMemory.Text = "Erase Configuration Memory range"
        Me.CheckBox_EraseConfigurationMemory.UseVisualStyleBackColor = True
        '
        'CheckBox_EraseIDMemory
        '
        Me.CheckBox_EraseIDMemory.AutoSize = True
        Me.CheckBox_EraseIDMemory.Location = New System.Drawing.Point(13, 82)
        Me.CheckBox_EraseIDMemory.Name = "CheckBox_EraseIDMemory"
        Me.CheckBox_EraseIDMemory.Size = New System.Drawing.Size(137, 17)
        Me.CheckBox_EraseIDMemory.TabIndex = 3
        Me.CheckBox_EraseIDMemory.Text = "Erase ID Memory range"
        Me.CheckBox_EraseIDMemory.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(230, 114)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "&Erase"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(149, 114)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "&Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'EraseSelectionWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(317, 149)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox_EraseIDMemory)
        Me.Controls.Add(Me.CheckBox_EraseConfigurationMemory)
        Me.Controls.Add(Me.CheckBox_EraseEEPROMMemory)
        Me.Controls.Add(Me.CheckBox_EraseProgramMemory)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "EraseSelectionWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Erase - Memory Selection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox_EraseProgramMemory As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_EraseEEPROMMemory As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_EraseConfigurationMemory As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_EraseIDMemory As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
