<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Res_Details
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
        Me.LabelAddress = New System.Windows.Forms.Label()
        Me.LabelDates = New System.Windows.Forms.Label()
        Me.LabelAdvance = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ButtonClose = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelGuest
        '
        Me.LabelGuest.AutoSize = True
        Me.LabelGuest.Location = New System.Drawing.Point(12, 12)
        Me.LabelGuest.Name = "LabelGuest"
        Me.LabelGuest.AutoSize = False
        Me.LabelGuest.Size = New System.Drawing.Size(600, 20)
        Me.LabelGuest.TabIndex = 0
        Me.LabelGuest.Text = ""
        '
        'LabelAddress
        '
        Me.LabelAddress.AutoSize = True
        Me.LabelAddress.Location = New System.Drawing.Point(12, 34)
        Me.LabelAddress.Name = "LabelAddress"
        Me.LabelAddress.AutoSize = False
        Me.LabelAddress.Size = New System.Drawing.Size(600, 20)
        Me.LabelAddress.TabIndex = 1
        Me.LabelAddress.Text = ""
        '
        'LabelDates
        '
        Me.LabelDates.AutoSize = True
        Me.LabelDates.Location = New System.Drawing.Point(12, 56)
        Me.LabelDates.Name = "LabelDates"
        Me.LabelDates.AutoSize = False
        Me.LabelDates.Size = New System.Drawing.Size(600, 20)
        Me.LabelDates.TabIndex = 2
        Me.LabelDates.Text = ""
        '
        'LabelAdvance
        '
        Me.LabelAdvance.AutoSize = True
        Me.LabelAdvance.Location = New System.Drawing.Point(12, 78)
        Me.LabelAdvance.Name = "LabelAdvance"
        Me.LabelAdvance.AutoSize = False
        Me.LabelAdvance.Size = New System.Drawing.Size(600, 20)
        Me.LabelAdvance.TabIndex = 3
        Me.LabelAdvance.Text = ""
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(12, 104)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(600, 180)
        Me.DGV1.TabIndex = 4
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(532, 292)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 5
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_Res_Details
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 327)
        Me.Controls.Add(Me.LabelGuest)
        Me.Controls.Add(Me.LabelAddress)
        Me.Controls.Add(Me.LabelDates)
        Me.Controls.Add(Me.LabelAdvance)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_Res_Details"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reservation Details"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelGuest As System.Windows.Forms.Label
    Friend WithEvents LabelAddress As System.Windows.Forms.Label
    Friend WithEvents LabelDates As System.Windows.Forms.Label
    Friend WithEvents LabelAdvance As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
