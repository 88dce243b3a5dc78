<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TA_Advance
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
        Me.ComboBoxMOP = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TBCrNum = New JalroDex.TBNUmber
        Me.Label4 = New System.Windows.Forms.Label
        Me.TBCrName = New JalroDex.TBNUmber
        Me.Label5 = New System.Windows.Forms.Label
        Me.TBCrBank = New JalroDex.TBNUmber
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelTour
        '
        Me.LabelTour.Location = New System.Drawing.Point(12, 12)
        Me.LabelTour.Name = "LabelTour"
        Me.LabelTour.Size = New System.Drawing.Size(390, 13)
        Me.LabelTour.Text = ""
        Me.LabelTour.AutoSize = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.Text = "Amount"
        Me.Label1.AutoSize = True
        '
        'TBAmount
        '
        Me.TBAmount.DecLen = CType(2, Short)
        Me.TBAmount.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TBAmount.MaxLength = 12
        Me.TBAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBAmount.Location = New System.Drawing.Point(110, 37)
        Me.TBAmount.Name = "TBAmount"
        Me.TBAmount.Size = New System.Drawing.Size(110, 20)
        Me.TBAmount.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.Text = "Mode"
        Me.Label2.AutoSize = True
        '
        'ComboBoxMOP
        '
        Me.ComboBoxMOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMOP.FormattingEnabled = True
        Me.ComboBoxMOP.Location = New System.Drawing.Point(110, 63)
        Me.ComboBoxMOP.Name = "ComboBoxMOP"
        Me.ComboBoxMOP.Size = New System.Drawing.Size(150, 21)
        Me.ComboBoxMOP.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.Text = "Card No."
        Me.Label3.AutoSize = True
        '
        'TBCrNum
        '
        Me.TBCrNum.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBCrNum.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBCrNum.MaxLength = 30
        Me.TBCrNum.Location = New System.Drawing.Point(110, 90)
        Me.TBCrNum.Name = "TBCrNum"
        Me.TBCrNum.Size = New System.Drawing.Size(200, 20)
        Me.TBCrNum.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.Text = "Card Name"
        Me.Label4.AutoSize = True
        '
        'TBCrName
        '
        Me.TBCrName.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBCrName.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBCrName.MaxLength = 50
        Me.TBCrName.Location = New System.Drawing.Point(110, 116)
        Me.TBCrName.Name = "TBCrName"
        Me.TBCrName.Size = New System.Drawing.Size(200, 20)
        Me.TBCrName.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.Text = "Bank"
        Me.Label5.AutoSize = True
        '
        'TBCrBank
        '
        Me.TBCrBank.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBCrBank.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBCrBank.MaxLength = 50
        Me.TBCrBank.Location = New System.Drawing.Point(110, 142)
        Me.TBCrBank.Name = "TBCrBank"
        Me.TBCrBank.Size = New System.Drawing.Size(200, 20)
        Me.TBCrBank.TabIndex = 4
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(246, 215)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(79, 33)
        Me.ButtonSave.TabIndex = 5
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(331, 215)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 33)
        Me.ButtonExit.TabIndex = 6
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Frm_TA_Advance
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(420, 260)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.TBCrBank)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBCrName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBCrNum)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxMOP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBAmount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelTour)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TA_Advance"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tour Advance"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelTour As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBAmount As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMOP As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBCrNum As JalroDex.TBNUmber
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBCrName As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBCrBank As JalroDex.TBNUmber
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
