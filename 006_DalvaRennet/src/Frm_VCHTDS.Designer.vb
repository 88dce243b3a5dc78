<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_VCHTDS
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxSeller = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBPan = New JalroDex.TBNUmber()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBBillNo = New JalroDex.TBNUmber()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DTPBillDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBTotAmt = New JalroDex.TBNUmber()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBPercent = New JalroDex.TBNUmber()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Deductee"
        '
        'ComboBoxSeller
        '
        Me.ComboBoxSeller.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxSeller.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxSeller.FormattingEnabled = True
        Me.ComboBoxSeller.Location = New System.Drawing.Point(110, 12)
        Me.ComboBoxSeller.Name = "ComboBoxSeller"
        Me.ComboBoxSeller.Size = New System.Drawing.Size(305, 21)
        Me.ComboBoxSeller.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "PAN"
        '
        'TBPan
        '
        Me.TBPan.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBPan.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBPan.Location = New System.Drawing.Point(110, 40)
        Me.TBPan.Name = "TBPan"
        Me.TBPan.Size = New System.Drawing.Size(305, 20)
        Me.TBPan.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Bill No."
        '
        'TBBillNo
        '
        Me.TBBillNo.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBBillNo.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBBillNo.Location = New System.Drawing.Point(110, 66)
        Me.TBBillNo.Name = "TBBillNo"
        Me.TBBillNo.Size = New System.Drawing.Size(305, 20)
        Me.TBBillNo.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Bill Date"
        '
        'DTPBillDate
        '
        Me.DTPBillDate.CustomFormat = "dd MMM yyyy"
        Me.DTPBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPBillDate.Location = New System.Drawing.Point(110, 92)
        Me.DTPBillDate.Name = "DTPBillDate"
        Me.DTPBillDate.Size = New System.Drawing.Size(150, 20)
        Me.DTPBillDate.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Amount Paid"
        '
        'TBTotAmt
        '
        Me.TBTotAmt.NumOnly = CType(1, JalroDex.TBNUmber.Numonly1)
        Me.TBTotAmt.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBTotAmt.Location = New System.Drawing.Point(110, 118)
        Me.TBTotAmt.Name = "TBTotAmt"
        Me.TBTotAmt.Size = New System.Drawing.Size(150, 20)
        Me.TBTotAmt.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "TDS %"
        '
        'TBPercent
        '
        Me.TBPercent.NumOnly = CType(1, JalroDex.TBNUmber.Numonly1)
        Me.TBPercent.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBPercent.Location = New System.Drawing.Point(110, 144)
        Me.TBPercent.Name = "TBPercent"
        Me.TBPercent.Size = New System.Drawing.Size(150, 20)
        Me.TBPercent.TabIndex = 11
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(215, 195)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(95, 30)
        Me.ButtonOK.TabIndex = 12
        Me.ButtonOK.Text = "&OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(315, 195)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(95, 30)
        Me.ButtonCancel.TabIndex = 13
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'Frm_VCHTDS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 240)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.TBPercent)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TBTotAmt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DTPBillDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBBillNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBPan)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxSeller)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "Frm_VCHTDS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TDS Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSeller As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBPan As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBBillNo As JalroDex.TBNUmber
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBTotAmt As JalroDex.TBNUmber
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBPercent As JalroDex.TBNUmber
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
