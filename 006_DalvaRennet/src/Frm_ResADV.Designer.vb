<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ResADV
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBAmount = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxMOP = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBNarration = New JalroDex.TBNUmber()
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Amount"
        '
        'TBAmount
        '
        Me.TBAmount.DecLen = CType(2, Short)
        Me.TBAmount.Location = New System.Drawing.Point(120, 42)
        Me.TBAmount.Name = "TBAmount"
        Me.TBAmount.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TBAmount.Onchanged = False
        Me.TBAmount.MaxLength = 12
        Me.TBAmount.Size = New System.Drawing.Size(110, 20)
        Me.TBAmount.TabIndex = 2
        Me.TBAmount.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Mode of Payment"
        '
        'ComboBoxMOP
        '
        Me.ComboBoxMOP.Location = New System.Drawing.Point(120, 72)
        Me.ComboBoxMOP.Name = "ComboBoxMOP"
        Me.ComboBoxMOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMOP.Items.AddRange(New Object() {"Cash", "Credit Card", "Cheque", "Bank Transfer"})
        Me.ComboBoxMOP.Size = New System.Drawing.Size(150, 20)
        Me.ComboBoxMOP.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Narration"
        '
        'TBNarration
        '
        Me.TBNarration.DecLen = CType(0, Short)
        Me.TBNarration.Location = New System.Drawing.Point(120, 102)
        Me.TBNarration.Name = "TBNarration"
        Me.TBNarration.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBNarration.Onchanged = False
        Me.TBNarration.MaxLength = 200
        Me.TBNarration.Size = New System.Drawing.Size(330, 20)
        Me.TBNarration.TabIndex = 6
        Me.TBNarration.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(284, 140)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUpdate.Size = New System.Drawing.Size(80, 25)
        Me.ButtonUpdate.TabIndex = 7
        Me.ButtonUpdate.Text = "&Receive"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(370, 140)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 8
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_ResADV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 175)
        Me.Controls.Add(Me.LabelGuest)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBAmount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxMOP)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBNarration)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_ResADV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receive Advance"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelGuest As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBAmount As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMOP As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBNarration As JalroDex.TBNUmber
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
