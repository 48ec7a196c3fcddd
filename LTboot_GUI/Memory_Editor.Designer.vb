<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Memory_Editor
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Address = New System.Windows.Forms.Label()
        Me.TextBox_Data_0 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_3 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_4 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_5 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_6 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_7 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_8 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_9 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_10 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_11 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_12 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_13 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_14 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data_15 = New System.Windows.Forms.TextBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Address :"
        '
        'Label_Address
        '
        Me.Label_Address.AutoSize = True
        Me.Label_Address.Location = New System.Drawing.Point(69, 15)
        Me.Label_Address.Name = "Label_Address"
        Me.Label_Address.Size = New System.Drawing.Size(0, 13)
        Me.Label_Address.TabIndex = 1
        '
        'TextBox_Data_0
        '
        Me.TextBox_Data_0.Location = New System.Drawing.Point(12, 40)
        Me.TextBox_Data_0.MaxLength = 2
        Me.TextBox_Data_0.Name = "TextBox_Data_0"
        Me.TextBox_Data_0.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_0.TabIndex = 2
        '
        'TextBox_Data_1
        '
        Me.TextBox_Data_1.Location = New System.Drawing.Point(40, 40)
        Me.TextBox_Data_1.MaxLength = 2
        Me.TextBox_Data_1.Name = "TextBox_Data_1"
        Me.TextBox_Data_1.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_1.TabIndex = 3
        '
        'TextBox_Data_2
        '
        Me.TextBox_Data_2.Location = New System.Drawing.Point(68, 40)
        Me.TextBox_Data_2.MaxLength = 2
        Me.TextBox_Data_2.Name = "TextBox_Data_2"
        Me.TextBox_Data_2.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_2.TabIndex = 4
        '
        'TextBox_Data_3
        '
        Me.TextBox_Data_3.Location = New System.Drawing.Point(96, 40)
        Me.TextBox_Data_3.MaxLength = 2
        Me.TextBox_Data_3.Name = "TextBox_Data_3"
        Me.TextBox_Data_3.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_3.TabIndex = 5
        '
        'TextBox_Data_4
        '
        Me.TextBox_Data_4.Location = New System.Drawing.Point(124, 40)
        Me.TextBox_Data_4.MaxLength = 2
        Me.TextBox_Data_4.Name = "TextBox_Data_4"
        Me.TextBox_Data_4.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_4.TabIndex = 6
        '
        'TextBox_Data_5
        '
        Me.TextBox_Data_5.Location = New System.Drawing.Point(152, 40)
        Me.TextBox_Data_5.MaxLength = 2
        Me.TextBox_Data_5.Name = "TextBox_Data_5"
        Me.TextBox_Data_5.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_5.TabIndex = 7
        '
        'TextBox_Data_6
        '
        Me.TextBox_Data_6.Location = New System.Drawing.Point(180, 40)
        Me.TextBox_Data_6.MaxLength = 2
        Me.TextBox_Data_6.Name = "TextBox_Data_6"
        Me.TextBox_Data_6.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_6.TabIndex = 8
        '
        'TextBox_Data_7
        '
        Me.TextBox_Data_7.Location = New System.Drawing.Point(208, 40)
        Me.TextBox_Data_7.MaxLength = 2
        Me.TextBox_Data_7.Name = "TextBox_Data_7"
        Me.TextBox_Data_7.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_7.TabIndex = 9
        '
        'TextBox_Data_8
        '
        Me.TextBox_Data_8.Location = New System.Drawing.Point(236, 40)
        Me.TextBox_Data_8.MaxLength = 2
        Me.TextBox_Data_8.Name = "TextBox_Data_8"
        Me.TextBox_Data_8.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_8.TabIndex = 10
        '
        'TextBox_Data_9
        '
        Me.TextBox_Data_9.Location = New System.Drawing.Point(264, 40)
        Me.TextBox_Data_9.MaxLength = 2
        Me.TextBox_Data_9.Name = "TextBox_Data_9"
        Me.TextBox_Data_9.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_9.TabIndex = 11
        '
        'TextBox_Data_10
        '
        Me.TextBox_Data_10.Location = New System.Drawing.Point(292, 40)
        Me.TextBox_Data_10.MaxLength = 2
        Me.TextBox_Data_10.Name = "TextBox_Data_10"
        Me.TextBox_Data_10.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_10.TabIndex = 12
        '
        'TextBox_Data_11
        '
        Me.TextBox_Data_11.Location = New System.Drawing.Point(320, 40)
        Me.TextBox_Data_11.MaxLength = 2
        Me.TextBox_Data_11.Name = "TextBox_Data_11"
        Me.TextBox_Data_11.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_11.TabIndex = 13
        '
        'TextBox_Data_12
        '
        Me.TextBox_Data_12.Location = New System.Drawing.Point(348, 40)
        Me.TextBox_Data_12.MaxLength = 2
        Me.TextBox_Data_12.Name = "TextBox_Data_12"
        Me.TextBox_Data_12.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_12.TabIndex = 14
        '
        'TextBox_Data_13
        '
        Me.TextBox_Data_13.Location = New System.Drawing.Point(376, 40)
        Me.TextBox_Data_13.MaxLength = 2
        Me.TextBox_Data_13.Name = "TextBox_Data_13"
        Me.TextBox_Data_13.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_13.TabIndex = 15
        '
        'TextBox_Data_14
        '
        Me.TextBox_Data_14.Location = New System.Drawing.Point(404, 40)
        Me.TextBox_Data_14.MaxLength = 2
        Me.TextBox_Data_14.Name = "TextBox_Data_14"
        Me.TextBox_Data_14.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_14.TabIndex = 16
        '
        'TextBox_Data_15
        '
        Me.TextBox_Data_15.Location = New System.Drawing.Point(432, 40)
        Me.TextBox_Data_15.MaxLength = 2
        Me.TextBox_Data_15.Name = "TextBox_Data_15"
        Me.TextBox_Data_15.Size = New System.Drawing.Size(24, 20)
        Me.TextBox_Data_15.TabIndex = 17
        '
        'Button_OK
        '
        Me.Button_OK.Location = New System.Drawing.Point(375, 72)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(75, 23)
        Me.Button_OK.TabIndex = 18
        Me.Button_OK.Text = "&Ok"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Location = New System.Drawing.Point(294, 72)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Button_Cancel.TabIndex = 19
        Me.Button_Cancel.Text = "&Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Memory_Editor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 104)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.TextBox_Data_15)
        Me.Controls.Add(Me.TextBox_Data_14)
        Me.Controls.Add(Me.TextBox_Data_13)
        Me.Controls.Add(Me.TextBox_Data_12)
        Me.Controls.Add(Me.TextBox_Data_11)
        Me.Controls.Add(Me.TextBox_Data_10)
        Me.Controls.Add(Me.TextBox_Data_9)
        Me.Controls.Add(Me.TextBox_Data_8)
        Me.Controls.Add(Me.TextBox_Data_7)
        Me.Controls.Add(Me.TextBox_Data_6)
        Me.Controls.Add(Me.TextBox_Data_5)
        Me.Controls.Add(Me.TextBox_Data_4)
        Me.Controls.Add(Me.TextBox_Data_3)
        Me.Controls.Add(Me.TextBox_Data_2)
        Me.Controls.Add(Me.TextBox_Data_1)
        Me.Controls.Add(Me.TextBox_Data_0)
        Me.Controls.Add(Me.Label_Address)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Memory_Editor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Memory Editor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Address As System.Windows.Forms.Label
    Friend WithEvents TextBox_Data_0 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_15 As System.Windows.Forms.TextBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
End Class
