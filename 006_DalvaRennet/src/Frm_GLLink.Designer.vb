<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GLLink
    Inherits Frm_Linker

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Frm_GLLink
        '
        Me.Name = "Frm_GLLink"
        Me.Text = "GL - Link"
        Me.ResumeLayout(False)

    End Sub
End Class
