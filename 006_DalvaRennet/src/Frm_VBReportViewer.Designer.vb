<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_VBReportViewer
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
    Me.PPC1 = New System.Windows.Forms.PrintPreviewControl()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.ButtonSendEmail = New System.Windows.Forms.Button()
    Me.TBEMail = New JalroDex.TBNUmber()
    Me.Button3 = New System.Windows.Forms.Button()
    Me.PDG1 = New System.Windows.Forms.PrintDialog()
    Me.Panel1.SuspendLayout()
    Me.Panel2.SuspendLayout()
    CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'PPC1
    '
    Me.PPC1.AutoZoom = False
    Me.PPC1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PPC1.Location = New System.Drawing.Point(0, 0)
    Me.PPC1.Name = "PPC1"
    Me.PPC1.Size = New System.Drawing.Size(962, 652)
    Me.PPC1.TabIndex = 0
    Me.PPC1.Zoom = 1.0R
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Controls.Add(Me.Panel2)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel1.Location = New System.Drawing.Point(0, 652)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(962, 44)
    Me.Panel1.TabIndex = 3
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.DarkGreen
    Me.Label1.Location = New System.Drawing.Point(0, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(133, 24)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "Use Shift Key"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.NumericUpDown1)
    Me.Panel2.Controls.Add(Me.Label3)
    Me.Panel2.Controls.Add(Me.ButtonSendEmail)
    Me.Panel2.Controls.Add(Me.TBEMail)
    Me.Panel2.Controls.Add(Me.Button3)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
    Me.Panel2.Location = New System.Drawing.Point(249, 0)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(713, 44)
    Me.Panel2.TabIndex = 4
    '
    'NumericUpDown1
    '
    Me.NumericUpDown1.Location = New System.Drawing.Point(631, 12)
    Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.NumericUpDown1.Name = "NumericUpDown1"
    Me.NumericUpDown1.Size = New System.Drawing.Size(70, 20)
    Me.NumericUpDown1.TabIndex = 7
    Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Green
    Me.Label3.Location = New System.Drawing.Point(9, 29)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(95, 13)
    Me.Label3.TabIndex = 6
    Me.Label3.Text = "......................"
    '
    'ButtonSendEmail
    '
    Me.ButtonSendEmail.Location = New System.Drawing.Point(363, 14)
    Me.ButtonSendEmail.Name = "ButtonSendEmail"
    Me.ButtonSendEmail.Size = New System.Drawing.Size(93, 21)
    Me.ButtonSendEmail.TabIndex = 5
    Me.ButtonSendEmail.Text = "Send Email"
    Me.ButtonSendEmail.UseVisualStyleBackColor = True
    '
    'TBEMail
    '
    Me.TBEMail.DecLen = CType(0, Short)
    Me.TBEMail.Location = New System.Drawing.Point(3, 4)
    Me.TBEMail.Name = "TBEMail"
    Me.TBEMail.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeric
    Me.TBEMail.Onchanged = False
    Me.TBEMail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
    Me.TBEMail.Size = New System.Drawing.Size(336, 20)
    Me.TBEMail.TabIndex = 4
    Me.TBEMail.TextCase = JalroDex.TBNUmber.TextCase1.Lower
    '
    'Button3
    '
    Me.Button3.Location = New System.Drawing.Point(543, 6)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(70, 30)
    Me.Button3.TabIndex = 3
    Me.Button3.Text = "Print"
    Me.Button3.UseVisualStyleBackColor = True
    '
    'PDG1
    '
    Me.PDG1.UseEXDialog = True
    '
    'Frm_VBReportViewer
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(962, 696)
    Me.Controls.Add(Me.PPC1)
    Me.Controls.Add(Me.Panel1)
    Me.Name = "Frm_VBReportViewer"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Frm_VBReportViewer"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.Panel2.ResumeLayout(False)
    Me.Panel2.PerformLayout()
    CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents PPC1 As System.Windows.Forms.PrintPreviewControl
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents Button3 As System.Windows.Forms.Button
  Friend WithEvents PDG1 As System.Windows.Forms.PrintDialog
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents ButtonSendEmail As System.Windows.Forms.Button
  Friend WithEvents TBEMail As JalroDex.TBNUmber
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
End Class
