' Declares, as part of the GUI form class, the fields for its menu items, separators, two tool
' strips, a timer, a save-file dialog and a checkbox. The fields only hold references: none is
' created, sized or added to a container here, so each stays Nothing until an instance is
' assigned, and any handler or code that touches one relies on that assignment happening first.
' Being Friend, they are reachable from any code in the same assembly, not only from the form.
' Because the class is Partial, every other declaration of GUI merges with this one and must not
' name a different base class.
Partial Public Class GUI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers with a Handles clause bind to it by
    ''' field name. Renaming a field means renaming it in every Handles clause.
    ''' </summary>
    Friend WithEvents ClearMessageListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer_Auto_HEX_Reload As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip

    Friend WithEvents ClearAllViewsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GoToAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox_Erase_ID_Memory_before_Programming As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
End Class
