<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm__PBACCSTReport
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
        Me.CV1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ADP1 = New JalroDex.ActiveDPNet()
        Me.SuspendLayout()
        '
        'CV1
        '
        Me.CV1.ActiveViewIndex = -1
        Me.CV1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CV1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CV1.Location = New System.Drawing.Point(0, 0)
        Me.CV1.Name = "CV1"
        Me.CV1.ShowCopyButton = False
        Me.CV1.Size = New System.Drawing.Size(1008, 499)
        Me.CV1.TabIndex = 0
        Me.CV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(890, 527)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 38)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&Exit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(811, 527)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(73, 38)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "&Generate"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ADP1
        '
        Me.ADP1.BackColor = System.Drawing.Color.Transparent
        Me.ADP1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADP1.Location = New System.Drawing.Point(538, 505)
        Me.ADP1.Name = "ADP1"
        Me.ADP1.Size = New System.Drawing.Size(215, 66)
        Me.ADP1.TabIndex = 3
        '
        'Frm__PBACCSTReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 671)
        Me.Controls.Add(Me.ADP1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CV1)
        Me.Name = "Frm__PBACCSTReport"
        Me.Text = "Frm__BACCSTReport"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CV1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ADP1 As JalroDex.ActiveDPNet
End Class
