<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ResRefund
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
        Me.LabelOS = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBAmount = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBReason = New JalroDex.TBNUmber()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelGuest
        '
        Me.LabelGuest.AutoSize = True
        Me.LabelGuest.Location = New System.Drawing.Point(12, 12)
        Me.LabelGuest.Name = "LabelGuest"
        Me.LabelGuest.AutoSize = False
        Me.LabelGuest.Size = New System.Drawing.Size(440, 20)
        Me.LabelGuest.TabIndex = 0
        Me.LabelGuest.Text = ""
        '
        'LabelOS
        '
        Me.LabelOS.AutoSize = True
        Me.LabelOS.Location = New System.Drawing.Point(12, 40)
        Me.LabelOS.Name = "LabelOS"
        Me.LabelOS.AutoSize = False
        Me.LabelOS.Size = New System.Drawing.Size(440, 20)
        Me.LabelOS.TabIndex = 1
        Me.LabelOS.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Refund Amount"
        '
        'TBAmount
        '
        Me.TBAmount.DecLen = CType(2, Short)
        Me.TBAmount.Location = New System.Drawing.Point(120, 67)
        Me.TBAmount.Name = "TBAmount"
        Me.TBAmount.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TBAmount.Onchanged = False
        Me.TBAmount.MaxLength = 12
        Me.TBAmount.Size = New System.Drawing.Size(110, 20)
        Me.TBAmount.TabIndex = 3
        Me.TBAmount.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Reason"
        '
        'TBReason
        '
        Me.TBReason.DecLen = CType(0, Short)
        Me.TBReason.Location = New System.Drawing.Point(120, 97)
        Me.TBReason.Name = "TBReason"
        Me.TBReason.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBReason.Onchanged = False
        Me.TBReason.MaxLength = 200
        Me.TBReason.Size = New System.Drawing.Size(330, 20)
        Me.TBReason.TabIndex = 5
        Me.TBReason.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(284, 135)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUpdate.Size = New System.Drawing.Size(80, 25)
        Me.ButtonUpdate.TabIndex = 6
        Me.ButtonUpdate.Text = "&Refund"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(370, 135)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 7
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_ResRefund
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 170)
        Me.Controls.Add(Me.LabelGuest)
        Me.Controls.Add(Me.LabelOS)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBAmount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBReason)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_ResRefund"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Refund of Advance"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelGuest As System.Windows.Forms.Label
    Friend WithEvents LabelOS As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBAmount As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBReason As JalroDex.TBNUmber
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
