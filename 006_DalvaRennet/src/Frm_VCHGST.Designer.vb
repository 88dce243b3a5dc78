<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_VCHGST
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
        Me.CheckBoxCash = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxSeller = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBSellerName = New JalroDex.TBNUmber()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBBillNo = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DTPBillDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBTotAmt = New JalroDex.TBNUmber()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBPercent = New JalroDex.TBNUmber()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CheckBoxCash
        '
        Me.CheckBoxCash.AutoSize = True
        Me.CheckBoxCash.Location = New System.Drawing.Point(12, 12)
        Me.CheckBoxCash.Name = "CheckBoxCash"
        Me.CheckBoxCash.TabIndex = 0
        Me.CheckBoxCash.Text = "Cash purchase (seller not in books)"
        Me.CheckBoxCash.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Seller"
        '
        'ComboBoxSeller
        '
        Me.ComboBoxSeller.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxSeller.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxSeller.FormattingEnabled = True
        Me.ComboBoxSeller.Location = New System.Drawing.Point(110, 40)
        Me.ComboBoxSeller.Name = "ComboBoxSeller"
        Me.ComboBoxSeller.Size = New System.Drawing.Size(305, 21)
        Me.ComboBoxSeller.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Seller Name"
        '
        'TBSellerName
        '
        Me.TBSellerName.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBSellerName.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBSellerName.Location = New System.Drawing.Point(110, 68)
        Me.TBSellerName.Name = "TBSellerName"
        Me.TBSellerName.Size = New System.Drawing.Size(305, 20)
        Me.TBSellerName.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "GSTIN"
        '
        'TBGSTIN
        '
        Me.TBGSTIN.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBGSTIN.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBGSTIN.Location = New System.Drawing.Point(110, 94)
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.Size = New System.Drawing.Size(305, 20)
        Me.TBGSTIN.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Bill No."
        '
        'TBBillNo
        '
        Me.TBBillNo.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBBillNo.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBBillNo.Location = New System.Drawing.Point(110, 120)
        Me.TBBillNo.Name = "TBBillNo"
        Me.TBBillNo.Size = New System.Drawing.Size(305, 20)
        Me.TBBillNo.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Bill Date"
        '
        'DTPBillDate
        '
        Me.DTPBillDate.CustomFormat = "dd MMM yyyy"
        Me.DTPBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPBillDate.Location = New System.Drawing.Point(110, 146)
        Me.DTPBillDate.Name = "DTPBillDate"
        Me.DTPBillDate.Size = New System.Drawing.Size(150, 20)
        Me.DTPBillDate.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Taxable Value"
        '
        'TBTotAmt
        '
        Me.TBTotAmt.NumOnly = CType(1, JalroDex.TBNUmber.Numonly1)
        Me.TBTotAmt.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBTotAmt.Location = New System.Drawing.Point(110, 172)
        Me.TBTotAmt.Name = "TBTotAmt"
        Me.TBTotAmt.Size = New System.Drawing.Size(150, 20)
        Me.TBTotAmt.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 201)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "GST %"
        '
        'TBPercent
        '
        Me.TBPercent.NumOnly = CType(1, JalroDex.TBNUmber.Numonly1)
        Me.TBPercent.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBPercent.Location = New System.Drawing.Point(110, 198)
        Me.TBPercent.Name = "TBPercent"
        Me.TBPercent.Size = New System.Drawing.Size(150, 20)
        Me.TBPercent.TabIndex = 14
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(215, 245)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(95, 30)
        Me.ButtonOK.TabIndex = 15
        Me.ButtonOK.Text = "&OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(315, 245)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(95, 30)
        Me.ButtonCancel.TabIndex = 16
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'Frm_VCHGST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 290)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.TBPercent)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TBTotAmt)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DTPBillDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBBillNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBGSTIN)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBSellerName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxSeller)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckBoxCash)
        Me.KeyPreview = True
        Me.Name = "Frm_VCHGST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GST Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBoxCash As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSeller As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBSellerName As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBGSTIN As JalroDex.TBNUmber
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBBillNo As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTPBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBTotAmt As JalroDex.TBNUmber
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBPercent As JalroDex.TBNUmber
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
