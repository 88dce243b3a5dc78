<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_StoreAdjust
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBoxStore = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBoxItem = New System.Windows.Forms.ComboBox
        Me.LabelStock = New System.Windows.Forms.Label
        Me.RBIncrease = New System.Windows.Forms.RadioButton
        Me.RBDecrease = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.TBQty = New JalroDex.TBNUmber
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.Text = "Store"
        Me.Label1.AutoSize = True
        '
        'ComboBoxStore
        '
        Me.ComboBoxStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStore.FormattingEnabled = True
        Me.ComboBoxStore.Location = New System.Drawing.Point(110, 12)
        Me.ComboBoxStore.Name = "ComboBoxStore"
        Me.ComboBoxStore.Size = New System.Drawing.Size(300, 21)
        Me.ComboBoxStore.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.Text = "Date"
        Me.Label2.AutoSize = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(110, 42)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePicker1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.Text = "Item"
        Me.Label3.AutoSize = True
        '
        'ComboBoxItem
        '
        Me.ComboBoxItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxItem.FormattingEnabled = True
        Me.ComboBoxItem.Location = New System.Drawing.Point(110, 72)
        Me.ComboBoxItem.Name = "ComboBoxItem"
        Me.ComboBoxItem.Size = New System.Drawing.Size(300, 21)
        Me.ComboBoxItem.TabIndex = 2
        '
        'LabelStock
        '
        Me.LabelStock.Location = New System.Drawing.Point(110, 98)
        Me.LabelStock.Name = "LabelStock"
        Me.LabelStock.Size = New System.Drawing.Size(300, 13)
        Me.LabelStock.Text = ""
        Me.LabelStock.AutoSize = True
        '
        'RBIncrease
        '
        Me.RBIncrease.AutoSize = True
        Me.RBIncrease.Location = New System.Drawing.Point(110, 120)
        Me.RBIncrease.Name = "RBIncrease"
        Me.RBIncrease.Size = New System.Drawing.Size(80, 17)
        Me.RBIncrease.TabIndex = 3
        Me.RBIncrease.Text = "Increase"
        '
        'RBDecrease
        '
        Me.RBDecrease.AutoSize = True
        Me.RBDecrease.Location = New System.Drawing.Point(200, 120)
        Me.RBDecrease.Name = "RBDecrease"
        Me.RBDecrease.Size = New System.Drawing.Size(80, 17)
        Me.RBDecrease.TabIndex = 4
        Me.RBDecrease.Text = "Decrease"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.Text = "Quantity"
        Me.Label4.AutoSize = True
        '
        'TBQty
        '
        Me.TBQty.DecLen = CType(3, Short)
        Me.TBQty.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TBQty.MaxLength = 12
        Me.TBQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBQty.Location = New System.Drawing.Point(110, 145)
        Me.TBQty.Name = "TBQty"
        Me.TBQty.Size = New System.Drawing.Size(100, 20)
        Me.TBQty.TabIndex = 5
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(346, 215)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(79, 33)
        Me.ButtonSave.TabIndex = 6
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(431, 215)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 33)
        Me.ButtonExit.TabIndex = 7
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Frm_StoreAdjust
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(520, 260)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.TBQty)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.RBDecrease)
        Me.Controls.Add(Me.RBIncrease)
        Me.Controls.Add(Me.LabelStock)
        Me.Controls.Add(Me.ComboBoxItem)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxStore)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_StoreAdjust"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Direct Adjustment of Stock"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxStore As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxItem As System.Windows.Forms.ComboBox
    Friend WithEvents LabelStock As System.Windows.Forms.Label
    Friend WithEvents RBIncrease As System.Windows.Forms.RadioButton
    Friend WithEvents RBDecrease As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBQty As JalroDex.TBNUmber
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
