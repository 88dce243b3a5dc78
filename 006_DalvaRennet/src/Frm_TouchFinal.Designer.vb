<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TouchFinal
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LVBill = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Grid3 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelTotalAmount = New System.Windows.Forms.Label()
        Me.LabelTAX = New System.Windows.Forms.Label()
        Me.LabelSC = New System.Windows.Forms.Label()
        Me.LabelST = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LabelFinal2 = New System.Windows.Forms.Label()
        Me.LabelDiscount = New System.Windows.Forms.Label()
        Me.LabelFinal = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBPax = New JalroDex.TBNUmber()
        Me.ButtonGenerate = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelCouponAmt = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumericDGVColumn1 = New JalroDex.NumericDGVColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.outletname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Discount = New JalroDex.NumericDGVColumn()
        Me.addcoupon = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Couponamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(603, 318)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(81, 38)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Back"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LVBill
        '
        Me.LVBill.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.LVBill.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVBill.FullRowSelect = True
        Me.LVBill.Location = New System.Drawing.Point(0, 3)
        Me.LVBill.MultiSelect = False
        Me.LVBill.Name = "LVBill"
        Me.LVBill.Size = New System.Drawing.Size(327, 227)
        Me.LVBill.TabIndex = 26
        Me.LVBill.UseCompatibleStateImageBehavior = False
        Me.LVBill.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "S.No"
        Me.ColumnHeader1.Width = 20
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Item Name"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Qty"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 40
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Icode"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Amount"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Grid3
        '
        Me.Grid3.AllowUserToAddRows = False
        Me.Grid3.BackgroundColor = System.Drawing.Color.Tan
        Me.Grid3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid3.CausesValidation = False
        Me.Grid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.outletname, Me.Discount, Me.addcoupon, Me.Couponamt, Me.CODE})
        Me.Grid3.Location = New System.Drawing.Point(0, 232)
        Me.Grid3.MultiSelect = False
        Me.Grid3.Name = "Grid3"
        Me.Grid3.RowHeadersVisible = False
        Me.Grid3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid3.Size = New System.Drawing.Size(419, 124)
        Me.Grid3.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(350, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(234, 19)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Total Amount"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTotalAmount
        '
        Me.LabelTotalAmount.Location = New System.Drawing.Point(578, 9)
        Me.LabelTotalAmount.Name = "LabelTotalAmount"
        Me.LabelTotalAmount.Size = New System.Drawing.Size(106, 19)
        Me.LabelTotalAmount.TabIndex = 29
        Me.LabelTotalAmount.Text = "Total Amount"
        Me.LabelTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelTAX
        '
        Me.LabelTAX.Location = New System.Drawing.Point(578, 28)
        Me.LabelTAX.Name = "LabelTAX"
        Me.LabelTAX.Size = New System.Drawing.Size(106, 19)
        Me.LabelTAX.TabIndex = 30
        Me.LabelTAX.Text = "Total Amount"
        Me.LabelTAX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSC
        '
        Me.LabelSC.Location = New System.Drawing.Point(578, 47)
        Me.LabelSC.Name = "LabelSC"
        Me.LabelSC.Size = New System.Drawing.Size(106, 19)
        Me.LabelSC.TabIndex = 31
        Me.LabelSC.Text = "Total Amount"
        Me.LabelSC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelST
        '
        Me.LabelST.Location = New System.Drawing.Point(578, 66)
        Me.LabelST.Name = "LabelST"
        Me.LabelST.Size = New System.Drawing.Size(106, 19)
        Me.LabelST.TabIndex = 32
        Me.LabelST.Text = "Total Amount"
        Me.LabelST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(350, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(234, 19)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Tax"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(350, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(234, 19)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Service Charges"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(350, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(234, 19)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Service Tax && CESS"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelFinal2
        '
        Me.LabelFinal2.Location = New System.Drawing.Point(578, 99)
        Me.LabelFinal2.Name = "LabelFinal2"
        Me.LabelFinal2.Size = New System.Drawing.Size(106, 19)
        Me.LabelFinal2.TabIndex = 36
        Me.LabelFinal2.Text = "Total Amount"
        Me.LabelFinal2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDiscount
        '
        Me.LabelDiscount.Location = New System.Drawing.Point(578, 118)
        Me.LabelDiscount.Name = "LabelDiscount"
        Me.LabelDiscount.Size = New System.Drawing.Size(106, 19)
        Me.LabelDiscount.TabIndex = 37
        Me.LabelDiscount.Text = "Total Amount"
        Me.LabelDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelFinal
        '
        Me.LabelFinal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFinal.Location = New System.Drawing.Point(578, 177)
        Me.LabelFinal.Name = "LabelFinal"
        Me.LabelFinal.Size = New System.Drawing.Size(106, 19)
        Me.LabelFinal.TabIndex = 38
        Me.LabelFinal.Text = "Total Amount"
        Me.LabelFinal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(350, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(234, 19)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Final Total Before Discount && Round Off"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(350, 154)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(234, 19)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Coupon Amount"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(350, 177)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(234, 19)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "Final Bill Amount"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(350, 211)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(234, 19)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "No. of Persons (PAX)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBPax
        '
        Me.TBPax.DecLen = CType(0, Short)
        Me.TBPax.Location = New System.Drawing.Point(590, 211)
        Me.TBPax.Name = "TBPax"
        Me.TBPax.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBPax.Onchanged = False
        Me.TBPax.Size = New System.Drawing.Size(91, 21)
        Me.TBPax.TabIndex = 45
        Me.TBPax.TextCase = JalroDex.TBNUmber.TextCase1.Propercase
        '
        'ButtonGenerate
        '
        Me.ButtonGenerate.Location = New System.Drawing.Point(516, 318)
        Me.ButtonGenerate.Name = "ButtonGenerate"
        Me.ButtonGenerate.Size = New System.Drawing.Size(81, 38)
        Me.ButtonGenerate.TabIndex = 47
        Me.ButtonGenerate.Text = "&Generate Bill"
        Me.ButtonGenerate.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(350, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(234, 19)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Discount && Round Off Amount"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCouponAmt
        '
        Me.LabelCouponAmt.Location = New System.Drawing.Point(575, 154)
        Me.LabelCouponAmt.Name = "LabelCouponAmt"
        Me.LabelCouponAmt.Size = New System.Drawing.Size(106, 19)
        Me.LabelCouponAmt.TabIndex = 48
        Me.LabelCouponAmt.Text = "Total Amount"
        Me.LabelCouponAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Outlet Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'NumericDGVColumn1
        '
        Me.NumericDGVColumn1.HeaderText = "Discount"
        Me.NumericDGVColumn1.Name = "NumericDGVColumn1"
        Me.NumericDGVColumn1.Width = 107
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Coupon Amt"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "OCODE"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'outletname
        '
        Me.outletname.Frozen = True
        Me.outletname.HeaderText = "Outlet Name"
        Me.outletname.Name = "outletname"
        Me.outletname.ReadOnly = True
        Me.outletname.Width = 150
        '
        'Discount
        '
        Me.Discount.HeaderText = "Discount"
        Me.Discount.Name = "Discount"
        Me.Discount.Width = 107
        '
        'addcoupon
        '
        Me.addcoupon.HeaderText = "ADD Coupon"
        Me.addcoupon.Name = "addcoupon"
        Me.addcoupon.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.addcoupon.Text = "Add Coupon"
        Me.addcoupon.UseColumnTextForButtonValue = True
        '
        'Couponamt
        '
        Me.Couponamt.HeaderText = "Coupon Amt"
        Me.Couponamt.Name = "Couponamt"
        Me.Couponamt.ReadOnly = True
        Me.Couponamt.Width = 60
        '
        'CODE
        '
        Me.CODE.HeaderText = "OCODE"
        Me.CODE.Name = "CODE"
        Me.CODE.ReadOnly = True
        Me.CODE.Visible = False
        '
        'Frm_TouchFinal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Tan
        Me.ClientSize = New System.Drawing.Size(694, 363)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelCouponAmt)
        Me.Controls.Add(Me.ButtonGenerate)
        Me.Controls.Add(Me.TBPax)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.LabelFinal)
        Me.Controls.Add(Me.LabelDiscount)
        Me.Controls.Add(Me.LabelFinal2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LabelST)
        Me.Controls.Add(Me.LabelSC)
        Me.Controls.Add(Me.LabelTAX)
        Me.Controls.Add(Me.LabelTotalAmount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Grid3)
        Me.Controls.Add(Me.LVBill)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TouchFinal"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Finalise Bill"
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LVBill As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Grid3 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelTotalAmount As System.Windows.Forms.Label
    Friend WithEvents LabelTAX As System.Windows.Forms.Label
    Friend WithEvents LabelSC As System.Windows.Forms.Label
    Friend WithEvents LabelST As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelFinal2 As System.Windows.Forms.Label
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Friend WithEvents LabelFinal As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBPax As JalroDex.TBNUmber
    Friend WithEvents ButtonGenerate As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelCouponAmt As System.Windows.Forms.Label
    Friend WithEvents outletname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Discount As JalroDex.NumericDGVColumn
    Friend WithEvents addcoupon As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Couponamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumericDGVColumn1 As JalroDex.NumericDGVColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
