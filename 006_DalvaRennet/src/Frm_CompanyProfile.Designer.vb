<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CompanyProfile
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
        Me.LabelName = New System.Windows.Forms.Label()
        Me.LabelAddress = New System.Windows.Forms.Label()
        Me.LabelContact = New System.Windows.Forms.Label()
        Me.LabelGSTIN = New System.Windows.Forms.Label()
        Me.RTB1 = New System.Windows.Forms.RichTextBox()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Location = New System.Drawing.Point(12, 12)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.AutoSize = False
        Me.LabelName.Size = New System.Drawing.Size(460, 20)
        Me.LabelName.TabIndex = 0
        Me.LabelName.Text = ""
        '
        'LabelAddress
        '
        Me.LabelAddress.AutoSize = True
        Me.LabelAddress.Location = New System.Drawing.Point(12, 36)
        Me.LabelAddress.Name = "LabelAddress"
        Me.LabelAddress.AutoSize = False
        Me.LabelAddress.Size = New System.Drawing.Size(460, 20)
        Me.LabelAddress.TabIndex = 1
        Me.LabelAddress.Text = ""
        '
        'LabelContact
        '
        Me.LabelContact.AutoSize = True
        Me.LabelContact.Location = New System.Drawing.Point(12, 58)
        Me.LabelContact.Name = "LabelContact"
        Me.LabelContact.AutoSize = False
        Me.LabelContact.Size = New System.Drawing.Size(460, 20)
        Me.LabelContact.TabIndex = 2
        Me.LabelContact.Text = ""
        '
        'LabelGSTIN
        '
        Me.LabelGSTIN.AutoSize = True
        Me.LabelGSTIN.Location = New System.Drawing.Point(12, 80)
        Me.LabelGSTIN.Name = "LabelGSTIN"
        Me.LabelGSTIN.AutoSize = False
        Me.LabelGSTIN.Size = New System.Drawing.Size(460, 20)
        Me.LabelGSTIN.TabIndex = 3
        Me.LabelGSTIN.Text = ""
        '
        'RTB1
        '
        Me.RTB1.Location = New System.Drawing.Point(12, 105)
        Me.RTB1.Name = "RTB1"
        Me.RTB1.Size = New System.Drawing.Size(460, 200)
        Me.RTB1.TabIndex = 4
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(306, 313)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUpdate.Size = New System.Drawing.Size(80, 25)
        Me.ButtonUpdate.TabIndex = 5
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(392, 313)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 6
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_CompanyProfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(485, 348)
        Me.Controls.Add(Me.LabelName)
        Me.Controls.Add(Me.LabelAddress)
        Me.Controls.Add(Me.LabelContact)
        Me.Controls.Add(Me.LabelGSTIN)
        Me.Controls.Add(Me.RTB1)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_CompanyProfile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Profile"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents LabelAddress As System.Windows.Forms.Label
    Friend WithEvents LabelContact As System.Windows.Forms.Label
    Friend WithEvents LabelGSTIN As System.Windows.Forms.Label
    Friend WithEvents RTB1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
