<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_LTI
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
        Me.LabelGuest = New System.Windows.Forms.Label()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.LabelQuality = New System.Windows.Forms.Label()
        Me.ButtonCapture = New System.Windows.Forms.Button()
        Me.ButtonVerify = New System.Windows.Forms.Button()
        Me.ButtonSkip = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelGuest
        '
        Me.LabelGuest.AutoSize = True
        Me.LabelGuest.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuest.Location = New System.Drawing.Point(12, 15)
        Me.LabelGuest.Name = "LabelGuest"
        Me.LabelGuest.TabIndex = 0
        Me.LabelGuest.Text = "Guest No."
        '
        'LabelStatus
        '
        Me.LabelStatus.Location = New System.Drawing.Point(12, 45)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(360, 20)
        Me.LabelStatus.TabIndex = 1
        Me.LabelStatus.Text = " "
        '
        'LabelQuality
        '
        Me.LabelQuality.Location = New System.Drawing.Point(12, 70)
        Me.LabelQuality.Name = "LabelQuality"
        Me.LabelQuality.Size = New System.Drawing.Size(360, 20)
        Me.LabelQuality.TabIndex = 2
        Me.LabelQuality.Text = " "
        '
        'ButtonCapture
        '
        Me.ButtonCapture.Location = New System.Drawing.Point(12, 105)
        Me.ButtonCapture.Name = "ButtonCapture"
        Me.ButtonCapture.Size = New System.Drawing.Size(110, 30)
        Me.ButtonCapture.TabIndex = 3
        Me.ButtonCapture.Text = "&Capture"
        Me.ButtonCapture.UseVisualStyleBackColor = True
        '
        'ButtonVerify
        '
        Me.ButtonVerify.Location = New System.Drawing.Point(137, 105)
        Me.ButtonVerify.Name = "ButtonVerify"
        Me.ButtonVerify.Size = New System.Drawing.Size(110, 30)
        Me.ButtonVerify.TabIndex = 4
        Me.ButtonVerify.Text = "&Verify"
        Me.ButtonVerify.UseVisualStyleBackColor = True
        '
        'ButtonSkip
        '
        Me.ButtonSkip.Location = New System.Drawing.Point(262, 105)
        Me.ButtonSkip.Name = "ButtonSkip"
        Me.ButtonSkip.Size = New System.Drawing.Size(110, 30)
        Me.ButtonSkip.TabIndex = 5
        Me.ButtonSkip.Text = "&Skip"
        Me.ButtonSkip.UseVisualStyleBackColor = True
        '
        'Frm_LTI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(386, 150)
        Me.Controls.Add(Me.LabelGuest)
        Me.Controls.Add(Me.LabelStatus)
        Me.Controls.Add(Me.LabelQuality)
        Me.Controls.Add(Me.ButtonCapture)
        Me.Controls.Add(Me.ButtonVerify)
        Me.Controls.Add(Me.ButtonSkip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_LTI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Guests Finger Print Verification"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelGuest As System.Windows.Forms.Label
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents LabelQuality As System.Windows.Forms.Label
    Friend WithEvents ButtonCapture As System.Windows.Forms.Button
    Friend WithEvents ButtonVerify As System.Windows.Forms.Button
    Friend WithEvents ButtonSkip As System.Windows.Forms.Button
End Class
