<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_BatchPosting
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
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.CheckBoxDaily = New System.Windows.Forms.CheckBox()
        Me.ButtonShow = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.Location = New System.Drawing.Point(12, 12)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.TabIndex = 0
        '
        'CheckBoxDaily
        '
        Me.CheckBoxDaily.Location = New System.Drawing.Point(12, 80)
        Me.CheckBoxDaily.Name = "CheckBoxDaily"
        Me.CheckBoxDaily.Size = New System.Drawing.Size(200, 17)
        Me.CheckBoxDaily.TabIndex = 1
        Me.CheckBoxDaily.Text = "Daily Numbering"
        '
        'ButtonShow
        '
        Me.ButtonShow.Location = New System.Drawing.Point(280, 120)
        Me.ButtonShow.Name = "ButtonShow"
        Me.ButtonShow.Size = New System.Drawing.Size(80, 28)
        Me.ButtonShow.TabIndex = 2
        Me.ButtonShow.Text = "&Show"
        Me.ButtonShow.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(368, 120)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(80, 28)
        Me.ButtonClose.TabIndex = 3
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_BatchPosting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 160)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonShow)
        Me.Controls.Add(Me.CheckBoxDaily)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Name = "Frm_BatchPosting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Batch Posting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents CheckBoxDaily As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonShow As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
