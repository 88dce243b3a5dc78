<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ReservationFromXML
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
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TbnUmber1 = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LabelError = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(896, 522)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(86, 45)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = """XML Files|*.XML|ALL Files|*.*"
        '
        'TbnUmber1
        '
        Me.TbnUmber1.DecLen = CType(0, Short)
        Me.TbnUmber1.Location = New System.Drawing.Point(415, 247)
        Me.TbnUmber1.Name = "TbnUmber1"
        Me.TbnUmber1.NumOnly = JalroDex.TBNUmber.Numonly1.Alphanumspace
        Me.TbnUmber1.Onchanged = False
        Me.TbnUmber1.Size = New System.Drawing.Size(247, 20)
        Me.TbnUmber1.TabIndex = 1
        Me.TbnUmber1.TextCase = JalroDex.TBNUmber.TextCase1.Anycase
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(680, 245)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(138, 21)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Select XML File"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(682, 289)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(135, 28)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Start Processing"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LabelError
        '
        Me.LabelError.AutoSize = True
        Me.LabelError.ForeColor = System.Drawing.Color.Red
        Me.LabelError.Location = New System.Drawing.Point(412, 371)
        Me.LabelError.Name = "LabelError"
        Me.LabelError.Size = New System.Drawing.Size(96, 13)
        Me.LabelError.TabIndex = 4
        Me.LabelError.Text = "Error Message Box"
        '
        'Frm_ReservationFromXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 675)
        Me.Controls.Add(Me.LabelError)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TbnUmber1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_ReservationFromXML"
        Me.Text = "Frm_ReservationFromXML"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonClose As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents TbnUmber1 As JalroDex.TBNUmber
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents LabelError As Label
End Class
