<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TATourBilling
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
        Me.LabelTour = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TBAmount = New JalroDex.TBNUmber
        Me.Label2 = New System.Windows.Forms.Label
        Me.TBDiscount = New JalroDex.TBNUmber
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelAdvance = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelBalance = New System.Windows.Forms.Label
        Me.ButtonBill = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelTour
        '
        Me.LabelTour.Location = New System.Drawing.Point(12, 12)
        Me.LabelTour.Name = "LabelTour"
        Me.LabelTour.Size = New System.Drawing.Size(430, 13)
        Me.LabelTour.Text = ""
        Me.LabelTour.AutoSize = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.Text = "Tour Cost"
        Me.Label1.AutoSize = True
        '
        'TBAmount
        '
        Me.TBAmount.DecLen = CType(2, Short)
        Me.TBAmount.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TBAmount.MaxLength = 12
        Me.TBAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBAmount.Location = New System.Drawing.Point(140, 37)
        Me.TBAmount.Name = "TBAmount"
        Me.TBAmount.Size = New System.Drawing.Size(110, 20)
        Me.TBAmount.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.Text = "Discount"
        Me.Label2.AutoSize = True
        '
        'TBDiscount
        '
        Me.TBDiscount.DecLen = CType(2, Short)
        Me.TBDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TBDiscount.MaxLength = 12
        Me.TBDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBDiscount.Location = New System.Drawing.Point(140, 63)
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.Size = New System.Drawing.Size(110, 20)
        Me.TBDiscount.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.Text = "Advance Received"
        Me.Label3.AutoSize = True
        '
        'LabelAdvance
        '
        Me.LabelAdvance.Location = New System.Drawing.Point(140, 92)
        Me.LabelAdvance.Name = "LabelAdvance"
        Me.LabelAdvance.Size = New System.Drawing.Size(110, 13)
        Me.LabelAdvance.Text = ""
        Me.LabelAdvance.AutoSize = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.Text = "Balance"
        Me.Label4.AutoSize = True
        '
        'LabelBalance
        '
        Me.LabelBalance.Location = New System.Drawing.Point(140, 118)
        Me.LabelBalance.Name = "LabelBalance"
        Me.LabelBalance.Size = New System.Drawing.Size(110, 13)
        Me.LabelBalance.Text = ""
        Me.LabelBalance.AutoSize = True
        '
        'ButtonBill
        '
        Me.ButtonBill.Location = New System.Drawing.Point(286, 205)
        Me.ButtonBill.Name = "ButtonBill"
        Me.ButtonBill.Size = New System.Drawing.Size(79, 33)
        Me.ButtonBill.TabIndex = 2
        Me.ButtonBill.Text = "&Make Bill"
        Me.ButtonBill.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(371, 205)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 33)
        Me.ButtonExit.TabIndex = 3
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Frm_TATourBilling
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(460, 250)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonBill)
        Me.Controls.Add(Me.LabelBalance)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LabelAdvance)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBDiscount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBAmount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelTour)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TATourBilling"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tour Billing"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelTour As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBAmount As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBDiscount As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelAdvance As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelBalance As System.Windows.Forms.Label
    Friend WithEvents ButtonBill As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
