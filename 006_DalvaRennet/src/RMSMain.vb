' Declares fields of a designer-generated Windows Forms form: an integer counter, a component
' container, and a toolbar button and menu item bound WithEvents.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class RMSMain
    Inherits System.Windows.Forms.Form

    Private m_ChildFormNumber As Integer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TAXNosUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
