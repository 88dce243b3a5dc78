<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_StoreIssue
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
        Me.ComboBoxType = New System.Windows.Forms.ComboBox
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBoxItem = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TBQty = New JalroDex.TBNUmber
        Me.ButtonAdd = New System.Windows.Forms.Button
        Me.LabelStock = New System.Windows.Forms.Label
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ComboBoxStore.Size = New System.Drawing.Size(250, 21)
        Me.ComboBoxStore.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(380, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.Text = "Date"
        Me.Label2.AutoSize = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(440, 12)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePicker1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.Text = "Issue To"
        Me.Label3.AutoSize = True
        '
        'ComboBoxType
        '
        Me.ComboBoxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxType.FormattingEnabled = True
        Me.ComboBoxType.Location = New System.Drawing.Point(110, 42)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(120, 21)
        Me.ComboBoxType.TabIndex = 2
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(240, 42)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(320, 21)
        Me.ComboBoxOutlet.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.Text = "Item"
        Me.Label4.AutoSize = True
        '
        'ComboBoxItem
        '
        Me.ComboBoxItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxItem.FormattingEnabled = True
        Me.ComboBoxItem.Location = New System.Drawing.Point(110, 72)
        Me.ComboBoxItem.Name = "ComboBoxItem"
        Me.ComboBoxItem.Size = New System.Drawing.Size(320, 21)
        Me.ComboBoxItem.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(440, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.Text = "Qty"
        Me.Label5.AutoSize = True
        '
        'TBQty
        '
        Me.TBQty.DecLen = CType(3, Short)
        Me.TBQty.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TBQty.MaxLength = 12
        Me.TBQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBQty.Location = New System.Drawing.Point(480, 72)
        Me.TBQty.Name = "TBQty"
        Me.TBQty.Size = New System.Drawing.Size(80, 20)
        Me.TBQty.TabIndex = 5
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(570, 68)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(79, 28)
        Me.ButtonAdd.TabIndex = 6
        Me.ButtonAdd.Text = "&Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'LabelStock
        '
        Me.LabelStock.Location = New System.Drawing.Point(110, 100)
        Me.LabelStock.Name = "LabelStock"
        Me.LabelStock.Size = New System.Drawing.Size(400, 13)
        Me.LabelStock.Text = ""
        Me.LabelStock.AutoSize = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(12, 122)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(736, 380)
        Me.DGV1.TabIndex = 7
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(584, 515)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(79, 33)
        Me.ButtonSave.TabIndex = 8
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        Me.ButtonSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(669, 515)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 33)
        Me.ButtonExit.TabIndex = 9
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        Me.ButtonExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'Frm_StoreIssue
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.LabelStock)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.TBQty)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBoxItem)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.ComboBoxType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxStore)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_StoreIssue"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Store Items Issue"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxStore As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxType As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBQty As JalroDex.TBNUmber
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents LabelStock As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
