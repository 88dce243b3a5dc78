<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_EditKOT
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_EditKOT))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelNdistGST = New System.Windows.Forms.Label()
        Me.ButtonEditPartPayment = New System.Windows.Forms.Button()
        Me.TBPartPayment = New JalroDex.TBNUmber()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TBPackingChgs = New JalroDex.TBNUmber()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LabelPackingChgs = New System.Windows.Forms.Label()
        Me.LabelPkgChgsName = New System.Windows.Forms.Label()
        Me.LabelCESS2 = New System.Windows.Forms.Label()
        Me.LabelCessName2 = New System.Windows.Forms.Label()
        Me.ServiceCharges = New JalroDex.TBNUmber()
        Me.Discount = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TBDiscount = New JalroDex.TBNUmber()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LabelCoupon = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LabelCESS = New System.Windows.Forms.Label()
        Me.Labelcessname1 = New System.Windows.Forms.Label()
        Me.LabelST = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelDiscount = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LabelFinal = New System.Windows.Forms.Label()
        Me.LabelRoundOff = New System.Windows.Forms.Label()
        Me.LabelTotal2 = New System.Windows.Forms.Label()
        Me.LabelSaleTax = New System.Windows.Forms.Label()
        Me.LabelServiceCharges = New System.Windows.Forms.Label()
        Me.LabelTotal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelTaxName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonNext = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonFinish = New System.Windows.Forms.Button()
        Me.TextBoxRate = New System.Windows.Forms.TextBox()
        Me.TextBoxQty = New System.Windows.Forms.TextBox()
        Me.TextBoxAmt = New System.Windows.Forms.TextBox()
        Me.TextBoxKOT = New System.Windows.Forms.TextBox()
        Me.LabelRateType = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.strate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.orate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.st1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cess1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.disc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cess2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.taxorgst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOTAX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboBoxItems = New System.Windows.Forms.ComboBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TbnUmber1 = New JalroDex.TBNUmber()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.KitPayment1 = New JalroDex.KITPayment()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Labelhelp = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelNdistGST)
        Me.GroupBox1.Controls.Add(Me.ButtonEditPartPayment)
        Me.GroupBox1.Controls.Add(Me.TBPartPayment)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TBPackingChgs)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.LabelPackingChgs)
        Me.GroupBox1.Controls.Add(Me.LabelPkgChgsName)
        Me.GroupBox1.Controls.Add(Me.LabelCESS2)
        Me.GroupBox1.Controls.Add(Me.LabelCessName2)
        Me.GroupBox1.Controls.Add(Me.ServiceCharges)
        Me.GroupBox1.Controls.Add(Me.Discount)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.TBDiscount)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.LabelCoupon)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.LabelCESS)
        Me.GroupBox1.Controls.Add(Me.Labelcessname1)
        Me.GroupBox1.Controls.Add(Me.LabelST)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.LabelDiscount)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.LabelFinal)
        Me.GroupBox1.Controls.Add(Me.LabelRoundOff)
        Me.GroupBox1.Controls.Add(Me.LabelTotal2)
        Me.GroupBox1.Controls.Add(Me.LabelSaleTax)
        Me.GroupBox1.Controls.Add(Me.LabelServiceCharges)
        Me.GroupBox1.Controls.Add(Me.LabelTotal)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.LabelTaxName)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(530, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(262, 406)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Final Amount"
        Me.GroupBox1.Visible = False
        '
        'LabelNdistGST
        '
        Me.LabelNdistGST.BackColor = System.Drawing.Color.LightYellow
        Me.LabelNdistGST.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelNdistGST.Location = New System.Drawing.Point(6, 309)
        Me.LabelNdistGST.Name = "LabelNdistGST"
        Me.LabelNdistGST.Size = New System.Drawing.Size(49, 17)
        Me.LabelNdistGST.TabIndex = 44
        Me.LabelNdistGST.Text = "0.00"
        Me.LabelNdistGST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.LabelNdistGST, "Less GST on Nett Discount")
        '
        'ButtonEditPartPayment
        '
        Me.ButtonEditPartPayment.BackColor = System.Drawing.Color.Yellow
        Me.ButtonEditPartPayment.FlatAppearance.BorderSize = 0
        Me.ButtonEditPartPayment.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButtonEditPartPayment.ForeColor = System.Drawing.Color.ForestGreen
        Me.ButtonEditPartPayment.Location = New System.Drawing.Point(9, 328)
        Me.ButtonEditPartPayment.Name = "ButtonEditPartPayment"
        Me.ButtonEditPartPayment.Size = New System.Drawing.Size(142, 22)
        Me.ButtonEditPartPayment.TabIndex = 43
        Me.ButtonEditPartPayment.Text = "Edit Part Payment"
        Me.ButtonEditPartPayment.UseVisualStyleBackColor = False
        '
        'TBPartPayment
        '
        Me.TBPartPayment.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBPartPayment.DecLen = CType(2, Short)
        Me.TBPartPayment.Location = New System.Drawing.Point(159, 352)
        Me.TBPartPayment.Name = "TBPartPayment"
        Me.TBPartPayment.NumOnly = JalroDex.TBNUmber.Numonly1.IncludeMinus
        Me.TBPartPayment.Onchanged = False
        Me.TBPartPayment.ReadOnly = True
        Me.TBPartPayment.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPartPayment.Size = New System.Drawing.Size(94, 21)
        Me.TBPartPayment.TabIndex = 42
        Me.TBPartPayment.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label16.Location = New System.Drawing.Point(22, 351)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(123, 20)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "Part Payment (if any)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBPackingChgs
        '
        Me.TBPackingChgs.DecLen = CType(2, Short)
        Me.TBPackingChgs.Location = New System.Drawing.Point(165, 61)
        Me.TBPackingChgs.MaxLength = 5
        Me.TBPackingChgs.Name = "TBPackingChgs"
        Me.TBPackingChgs.NumOnly = JalroDex.TBNUmber.Numonly1.IncludeMinus
        Me.TBPackingChgs.Onchanged = False
        Me.TBPackingChgs.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPackingChgs.Size = New System.Drawing.Size(54, 21)
        Me.TBPackingChgs.TabIndex = 40
        Me.TBPackingChgs.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(153, 20)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Packing Charges"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPackingChgs
        '
        Me.LabelPackingChgs.Location = New System.Drawing.Point(162, 214)
        Me.LabelPackingChgs.Name = "LabelPackingChgs"
        Me.LabelPackingChgs.Size = New System.Drawing.Size(90, 17)
        Me.LabelPackingChgs.TabIndex = 38
        Me.LabelPackingChgs.Text = "0.00"
        Me.LabelPackingChgs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelPkgChgsName
        '
        Me.LabelPkgChgsName.Location = New System.Drawing.Point(19, 214)
        Me.LabelPkgChgsName.Name = "LabelPkgChgsName"
        Me.LabelPkgChgsName.Size = New System.Drawing.Size(140, 17)
        Me.LabelPkgChgsName.TabIndex = 37
        Me.LabelPkgChgsName.Text = "Packing Charges"
        Me.LabelPkgChgsName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCESS2
        '
        Me.LabelCESS2.Location = New System.Drawing.Point(162, 197)
        Me.LabelCESS2.Name = "LabelCESS2"
        Me.LabelCESS2.Size = New System.Drawing.Size(90, 17)
        Me.LabelCESS2.TabIndex = 36
        Me.LabelCESS2.Text = "0.00"
        Me.LabelCESS2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCessName2
        '
        Me.LabelCessName2.Location = New System.Drawing.Point(19, 197)
        Me.LabelCessName2.Name = "LabelCessName2"
        Me.LabelCessName2.Size = New System.Drawing.Size(140, 17)
        Me.LabelCessName2.TabIndex = 35
        Me.LabelCessName2.Text = "CESS2"
        Me.LabelCessName2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ServiceCharges
        '
        Me.ServiceCharges.DecLen = CType(2, Short)
        Me.ServiceCharges.Location = New System.Drawing.Point(165, 37)
        Me.ServiceCharges.MaxLength = 5
        Me.ServiceCharges.Name = "ServiceCharges"
        Me.ServiceCharges.NumOnly = JalroDex.TBNUmber.Numonly1.IncludeMinus
        Me.ServiceCharges.Onchanged = False
        Me.ServiceCharges.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.ServiceCharges.Size = New System.Drawing.Size(54, 21)
        Me.ServiceCharges.TabIndex = 34
        Me.ServiceCharges.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Discount
        '
        Me.Discount.DecLen = CType(2, Short)
        Me.Discount.Location = New System.Drawing.Point(165, 13)
        Me.Discount.MaxLength = 5
        Me.Discount.Name = "Discount"
        Me.Discount.NumOnly = JalroDex.TBNUmber.Numonly1.IncludeMinus
        Me.Discount.Onchanged = False
        Me.Discount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.Discount.Size = New System.Drawing.Size(54, 21)
        Me.Discount.TabIndex = 33
        Me.Discount.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(9, 285)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(142, 22)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "Allow Nett Discount"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TBDiscount
        '
        Me.TBDiscount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscount.DecLen = CType(2, Short)
        Me.TBDiscount.Location = New System.Drawing.Point(159, 306)
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.NumOnly = JalroDex.TBNUmber.Numonly1.IncludeMinus
        Me.TBDiscount.Onchanged = False
        Me.TBDiscount.ReadOnly = True
        Me.TBDiscount.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDiscount.Size = New System.Drawing.Size(94, 21)
        Me.TBDiscount.TabIndex = 31
        Me.TBDiscount.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label12.Location = New System.Drawing.Point(50, 305)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 20)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Nett Discount"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCoupon
        '
        Me.LabelCoupon.BackColor = System.Drawing.Color.LightYellow
        Me.LabelCoupon.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelCoupon.Location = New System.Drawing.Point(162, 268)
        Me.LabelCoupon.Name = "LabelCoupon"
        Me.LabelCoupon.Size = New System.Drawing.Size(90, 17)
        Me.LabelCoupon.TabIndex = 23
        Me.LabelCoupon.Text = "0.00"
        Me.LabelCoupon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightYellow
        Me.Label14.Location = New System.Drawing.Point(19, 268)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(140, 17)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Coupon (If any)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCESS
        '
        Me.LabelCESS.Location = New System.Drawing.Point(162, 180)
        Me.LabelCESS.Name = "LabelCESS"
        Me.LabelCESS.Size = New System.Drawing.Size(90, 17)
        Me.LabelCESS.TabIndex = 21
        Me.LabelCESS.Text = "0.00"
        Me.LabelCESS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelcessname1
        '
        Me.Labelcessname1.Location = New System.Drawing.Point(19, 180)
        Me.Labelcessname1.Name = "Labelcessname1"
        Me.Labelcessname1.Size = New System.Drawing.Size(140, 17)
        Me.Labelcessname1.TabIndex = 20
        Me.Labelcessname1.Text = "CESS1"
        Me.Labelcessname1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelST
        '
        Me.LabelST.Location = New System.Drawing.Point(162, 163)
        Me.LabelST.Name = "LabelST"
        Me.LabelST.Size = New System.Drawing.Size(90, 17)
        Me.LabelST.TabIndex = 19
        Me.LabelST.Text = "0.00"
        Me.LabelST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(19, 163)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(140, 17)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Service Tax"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDiscount
        '
        Me.LabelDiscount.Location = New System.Drawing.Point(162, 112)
        Me.LabelDiscount.Name = "LabelDiscount"
        Me.LabelDiscount.Size = New System.Drawing.Size(90, 17)
        Me.LabelDiscount.TabIndex = 17
        Me.LabelDiscount.Text = "0.00"
        Me.LabelDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(19, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Discount"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelFinal
        '
        Me.LabelFinal.BackColor = System.Drawing.Color.PeachPuff
        Me.LabelFinal.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFinal.Location = New System.Drawing.Point(162, 377)
        Me.LabelFinal.Name = "LabelFinal"
        Me.LabelFinal.Size = New System.Drawing.Size(90, 17)
        Me.LabelFinal.TabIndex = 15
        Me.LabelFinal.Text = "0.00"
        Me.LabelFinal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRoundOff
        '
        Me.LabelRoundOff.Location = New System.Drawing.Point(162, 251)
        Me.LabelRoundOff.Name = "LabelRoundOff"
        Me.LabelRoundOff.Size = New System.Drawing.Size(90, 17)
        Me.LabelRoundOff.TabIndex = 14
        Me.LabelRoundOff.Text = "0.00"
        Me.LabelRoundOff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelTotal2
        '
        Me.LabelTotal2.Location = New System.Drawing.Point(162, 235)
        Me.LabelTotal2.Name = "LabelTotal2"
        Me.LabelTotal2.Size = New System.Drawing.Size(90, 17)
        Me.LabelTotal2.TabIndex = 13
        Me.LabelTotal2.Text = "0.00"
        Me.LabelTotal2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSaleTax
        '
        Me.LabelSaleTax.Location = New System.Drawing.Point(162, 146)
        Me.LabelSaleTax.Name = "LabelSaleTax"
        Me.LabelSaleTax.Size = New System.Drawing.Size(90, 17)
        Me.LabelSaleTax.TabIndex = 12
        Me.LabelSaleTax.Text = "0.00"
        Me.LabelSaleTax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelServiceCharges
        '
        Me.LabelServiceCharges.Location = New System.Drawing.Point(162, 129)
        Me.LabelServiceCharges.Name = "LabelServiceCharges"
        Me.LabelServiceCharges.Size = New System.Drawing.Size(90, 17)
        Me.LabelServiceCharges.TabIndex = 11
        Me.LabelServiceCharges.Text = "0.00"
        Me.LabelServiceCharges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelTotal
        '
        Me.LabelTotal.Location = New System.Drawing.Point(162, 95)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.Size = New System.Drawing.Size(90, 17)
        Me.LabelTotal.TabIndex = 10
        Me.LabelTotal.Text = "0.00"
        Me.LabelTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.PeachPuff
        Me.Label8.Location = New System.Drawing.Point(19, 377)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 17)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Final Amount"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(19, 251)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Round Off Discount"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(19, 235)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Total"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelTaxName
        '
        Me.LabelTaxName.Location = New System.Drawing.Point(19, 146)
        Me.LabelTaxName.Name = "LabelTaxName"
        Me.LabelTaxName.Size = New System.Drawing.Size(140, 17)
        Me.LabelTaxName.TabIndex = 4
        Me.LabelTaxName.Text = "Sale Tax (VAT)"
        Me.LabelTaxName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(19, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Service Charges"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(19, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Total"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Service Charges Rate"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Discount Rate"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(22, 382)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(57, 23)
        Me.ButtonEdit.TabIndex = 2
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(79, 382)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(67, 23)
        Me.ButtonUpdate.TabIndex = 3
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(146, 382)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(57, 23)
        Me.ButtonNew.TabIndex = 4
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(203, 382)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(57, 23)
        Me.ButtonSave.TabIndex = 5
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(260, 382)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(63, 23)
        Me.ButtonCancel.TabIndex = 6
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(323, 382)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(57, 23)
        Me.ButtonDelete.TabIndex = 7
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(380, 382)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(68, 23)
        Me.ButtonRefresh.TabIndex = 8
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonNext
        '
        Me.ButtonNext.Location = New System.Drawing.Point(447, 382)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(57, 23)
        Me.ButtonNext.TabIndex = 9
        Me.ButtonNext.Text = "&Next"
        Me.ButtonNext.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(735, 424)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(57, 23)
        Me.ButtonClose.TabIndex = 10
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonFinish
        '
        Me.ButtonFinish.Enabled = False
        Me.ButtonFinish.Location = New System.Drawing.Point(672, 424)
        Me.ButtonFinish.Name = "ButtonFinish"
        Me.ButtonFinish.Size = New System.Drawing.Size(57, 23)
        Me.ButtonFinish.TabIndex = 11
        Me.ButtonFinish.Text = "&Finish"
        Me.ButtonFinish.UseVisualStyleBackColor = True
        '
        'TextBoxRate
        '
        Me.TextBoxRate.Enabled = False
        Me.TextBoxRate.Location = New System.Drawing.Point(240, 46)
        Me.TextBoxRate.Name = "TextBoxRate"
        Me.TextBoxRate.Size = New System.Drawing.Size(69, 21)
        Me.TextBoxRate.TabIndex = 16
        '
        'TextBoxQty
        '
        Me.TextBoxQty.Enabled = False
        Me.TextBoxQty.Location = New System.Drawing.Point(309, 46)
        Me.TextBoxQty.Name = "TextBoxQty"
        Me.TextBoxQty.Size = New System.Drawing.Size(69, 21)
        Me.TextBoxQty.TabIndex = 17
        '
        'TextBoxAmt
        '
        Me.TextBoxAmt.Enabled = False
        Me.TextBoxAmt.Location = New System.Drawing.Point(378, 46)
        Me.TextBoxAmt.Name = "TextBoxAmt"
        Me.TextBoxAmt.Size = New System.Drawing.Size(69, 21)
        Me.TextBoxAmt.TabIndex = 18
        '
        'TextBoxKOT
        '
        Me.TextBoxKOT.Enabled = False
        Me.TextBoxKOT.Location = New System.Drawing.Point(447, 46)
        Me.TextBoxKOT.Name = "TextBoxKOT"
        Me.TextBoxKOT.Size = New System.Drawing.Size(69, 21)
        Me.TextBoxKOT.TabIndex = 19
        '
        'LabelRateType
        '
        Me.LabelRateType.AutoSize = True
        Me.LabelRateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelRateType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelRateType.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRateType.Location = New System.Drawing.Point(5, 4)
        Me.LabelRateType.Name = "LabelRateType"
        Me.LabelRateType.Size = New System.Drawing.Size(56, 18)
        Me.LabelRateType.TabIndex = 20
        Me.LabelRateType.Text = "Label9"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 18)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Label9"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.iname, Me.rate, Me.qty, Me.amount, Me.strate, Me.orate, Me.tax, Me.code, Me.kot, Me.st1, Me.cess1, Me.sc1, Me.disc1, Me.cess2, Me.taxorgst, Me.NOTAX})
        Me.Grid1.Location = New System.Drawing.Point(7, 75)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.Size = New System.Drawing.Size(506, 299)
        Me.Grid1.TabIndex = 23
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'iname
        '
        Me.iname.HeaderText = "iname"
        Me.iname.Name = "iname"
        Me.iname.ReadOnly = True
        '
        'rate
        '
        Me.rate.HeaderText = "rate"
        Me.rate.Name = "rate"
        Me.rate.ReadOnly = True
        '
        'qty
        '
        Me.qty.HeaderText = "qty"
        Me.qty.Name = "qty"
        Me.qty.ReadOnly = True
        '
        'amount
        '
        Me.amount.HeaderText = "amount"
        Me.amount.Name = "amount"
        Me.amount.ReadOnly = True
        '
        'strate
        '
        Me.strate.HeaderText = "strate"
        Me.strate.Name = "strate"
        Me.strate.ReadOnly = True
        '
        'orate
        '
        Me.orate.HeaderText = "orate"
        Me.orate.Name = "orate"
        Me.orate.ReadOnly = True
        Me.orate.Visible = False
        '
        'tax
        '
        Me.tax.HeaderText = "tax"
        Me.tax.Name = "tax"
        Me.tax.ReadOnly = True
        Me.tax.Visible = False
        '
        'code
        '
        Me.code.HeaderText = "code"
        Me.code.Name = "code"
        Me.code.ReadOnly = True
        Me.code.Visible = False
        '
        'kot
        '
        Me.kot.HeaderText = "kot"
        Me.kot.Name = "kot"
        Me.kot.ReadOnly = True
        Me.kot.Visible = False
        '
        'st1
        '
        Me.st1.HeaderText = "st1"
        Me.st1.Name = "st1"
        Me.st1.ReadOnly = True
        Me.st1.Visible = False
        '
        'cess1
        '
        Me.cess1.HeaderText = "cess1"
        Me.cess1.Name = "cess1"
        Me.cess1.ReadOnly = True
        Me.cess1.Visible = False
        '
        'sc1
        '
        Me.sc1.HeaderText = "sc1"
        Me.sc1.Name = "sc1"
        Me.sc1.ReadOnly = True
        Me.sc1.Visible = False
        '
        'disc1
        '
        Me.disc1.HeaderText = "disc1"
        Me.disc1.Name = "disc1"
        Me.disc1.ReadOnly = True
        '
        'cess2
        '
        Me.cess2.HeaderText = "cess2"
        Me.cess2.Name = "cess2"
        Me.cess2.ReadOnly = True
        Me.cess2.Visible = False
        '
        'taxorgst
        '
        Me.taxorgst.HeaderText = "taxorgst"
        Me.taxorgst.Name = "taxorgst"
        Me.taxorgst.ReadOnly = True
        Me.taxorgst.Visible = False
        '
        'NOTAX
        '
        Me.NOTAX.HeaderText = "NOTAX"
        Me.NOTAX.Name = "NOTAX"
        Me.NOTAX.ReadOnly = True
        Me.NOTAX.Visible = False
        '
        'ComboBoxItems
        '
        Me.ComboBoxItems.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxItems.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxItems.Enabled = False
        Me.ComboBoxItems.FormattingEnabled = True
        Me.ComboBoxItems.Location = New System.Drawing.Point(7, 47)
        Me.ComboBoxItems.Name = "ComboBoxItems"
        Me.ComboBoxItems.Size = New System.Drawing.Size(230, 23)
        Me.ComboBoxItems.TabIndex = 24
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "iname"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "orate"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "qty"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "amount"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "strate"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "column6"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "code"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "kot"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Column9"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "rate"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "st"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "cess"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "sc"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "disc1"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.TbnUmber1)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.KitPayment1)
        Me.GroupBox2.Location = New System.Drawing.Point(260, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(268, 18)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Part Payment Details"
        Me.GroupBox2.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 15)
        Me.Label5.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(385, 211)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(67, 58)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "&Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TbnUmber1
        '
        Me.TbnUmber1.DecLen = CType(2, Short)
        Me.TbnUmber1.Location = New System.Drawing.Point(354, 30)
        Me.TbnUmber1.Name = "TbnUmber1"
        Me.TbnUmber1.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TbnUmber1.Onchanged = False
        Me.TbnUmber1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbnUmber1.Size = New System.Drawing.Size(99, 21)
        Me.TbnUmber1.TabIndex = 2
        Me.TbnUmber1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(192, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(156, 15)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Enter Part Payment Amount"
        '
        'KitPayment1
        '
        Me.KitPayment1.BTN = Nothing
        Me.KitPayment1.CNSTRKP = Nothing
        Me.KitPayment1.CRName = Nothing
        Me.KitPayment1.CRNum = Nothing
        Me.KitPayment1.CRType = Nothing
        Me.KitPayment1.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KitPayment1.GLACTNO = 0
        Me.KitPayment1.GLForm = Nothing
        Me.KitPayment1.Location = New System.Drawing.Point(7, 62)
        Me.KitPayment1.mAMT = New Decimal(New Integer() {0, 0, 0, 0})
        Me.KitPayment1.Margin = New System.Windows.Forms.Padding(4)
        Me.KitPayment1.mFY = 0
        Me.KitPayment1.mGNO = 0
        Me.KitPayment1.MOP = 0
        Me.KitPayment1.mRNo = 0
        Me.KitPayment1.Name = "KitPayment1"
        Me.KitPayment1.OBJ = Nothing
        Me.KitPayment1.Size = New System.Drawing.Size(343, 208)
        Me.KitPayment1.TabIndex = 0
        '
        'TBGSTIN
        '
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(539, 425)
        Me.TBGSTIN.MaxLength = 15
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.Numeric
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(130, 21)
        Me.TBGSTIN.TabIndex = 42
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(448, 425)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 20)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "Buyers GSTIN"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelhelp
        '
        Me.Labelhelp.BackColor = System.Drawing.Color.Yellow
        Me.Labelhelp.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelhelp.Location = New System.Drawing.Point(192, 206)
        Me.Labelhelp.Name = "Labelhelp"
        Me.Labelhelp.Size = New System.Drawing.Size(224, 247)
        Me.Labelhelp.TabIndex = 98
        Me.Labelhelp.Text = resources.GetString("Labelhelp.Text")
        Me.Labelhelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Labelhelp.Visible = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Red
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label30.Location = New System.Drawing.Point(422, 415)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(20, 38)
        Me.Label30.TabIndex = 97
        Me.Label30.Text = "?"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_EditKOT
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(799, 459)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Labelhelp)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TBGSTIN)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ComboBoxItems)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LabelRateType)
        Me.Controls.Add(Me.TextBoxKOT)
        Me.Controls.Add(Me.TextBoxAmt)
        Me.Controls.Add(Me.TextBoxQty)
        Me.Controls.Add(Me.TextBoxRate)
        Me.Controls.Add(Me.ButtonFinish)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonNext)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_EditKOT"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editing Service A Bills"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonFinish As System.Windows.Forms.Button
    Friend WithEvents LabelFinal As System.Windows.Forms.Label
    Friend WithEvents LabelRoundOff As System.Windows.Forms.Label
    Friend WithEvents LabelTotal2 As System.Windows.Forms.Label
    Friend WithEvents LabelSaleTax As System.Windows.Forms.Label
    Friend WithEvents LabelServiceCharges As System.Windows.Forms.Label
    Friend WithEvents LabelTotal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelTaxName As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRate As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxQty As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAmt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKOT As System.Windows.Forms.TextBox
    Friend WithEvents LabelRateType As System.Windows.Forms.Label
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LabelCESS As System.Windows.Forms.Label
    Friend WithEvents Labelcessname1 As System.Windows.Forms.Label
    Friend WithEvents LabelST As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelCoupon As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TBDiscount As JalroDex.TBNUmber
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBoxItems As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ServiceCharges As JalroDex.TBNUmber
    Friend WithEvents Discount As JalroDex.TBNUmber
    Friend WithEvents LabelCESS2 As System.Windows.Forms.Label
    Friend WithEvents LabelCessName2 As System.Windows.Forms.Label
    Friend WithEvents TBPackingChgs As JalroDex.TBNUmber
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelPackingChgs As System.Windows.Forms.Label
    Friend WithEvents LabelPkgChgsName As System.Windows.Forms.Label
    Friend WithEvents ButtonEditPartPayment As System.Windows.Forms.Button
    Friend WithEvents TBPartPayment As JalroDex.TBNUmber
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TbnUmber1 As JalroDex.TBNUmber
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents KitPayment1 As JalroDex.KITPayment
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TBGSTIN As JalroDex.TBNUmber
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Labelhelp As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents LabelNdistGST As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents strate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents st1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cess1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents disc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cess2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents taxorgst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOTAX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
