<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_StoreItemsMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_StoreItemsMaster))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxStores = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TBLStock = New JalroDex.TBNUmber()
        Me.TBLUperHU = New JalroDex.TBNUmber()
        Me.TBSTRate = New JalroDex.TBNUmber()
        Me.TBHUName = New JalroDex.TBNUmber()
        Me.TBLUName = New JalroDex.TBNUmber()
        Me.TBName = New JalroDex.TBNUmber()
        Me.TBLocation = New JalroDex.TBNUmber()
        Me.TBHSN = New JalroDex.TBNUmber()
        Me.HSN = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PBCBITC = New JalroDex.PBCombobox(Me.components)
        Me.ComboBoxDept = New JalroDex.PBCombobox(Me.components)
        Me.ComboboxGLAC = New JalroDex.PBCombobox(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(928, 564)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(76, 40)
        Me.ButtonExit.TabIndex = 14
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label2.Location = New System.Drawing.Point(9, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Select Store"
        '
        'ComboBoxStores
        '
        Me.ComboBoxStores.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxStores.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxStores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStores.FormattingEnabled = True
        Me.ComboBoxStores.Location = New System.Drawing.Point(12, 31)
        Me.ComboBoxStores.Name = "ComboBoxStores"
        Me.ComboBoxStores.Size = New System.Drawing.Size(248, 21)
        Me.ComboBoxStores.TabIndex = 15
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(12, 87)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(992, 460)
        Me.DGV1.TabIndex = 0
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Image = CType(resources.GetObject("ButtonEdit.Image"), System.Drawing.Image)
        Me.ButtonEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonEdit.Location = New System.Drawing.Point(12, 553)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(76, 40)
        Me.ButtonEdit.TabIndex = 9
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(94, 553)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(76, 40)
        Me.ButtonUpdate.TabIndex = 10
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Image = CType(resources.GetObject("ButtonNew.Image"), System.Drawing.Image)
        Me.ButtonNew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonNew.Location = New System.Drawing.Point(176, 553)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(76, 40)
        Me.ButtonNew.TabIndex = 11
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Image = CType(resources.GetObject("ButtonSave.Image"), System.Drawing.Image)
        Me.ButtonSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonSave.Location = New System.Drawing.Point(258, 553)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(76, 40)
        Me.ButtonSave.TabIndex = 12
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.Image = CType(resources.GetObject("ButtonCancel.Image"), System.Drawing.Image)
        Me.ButtonCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonCancel.Location = New System.Drawing.Point(340, 553)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(76, 40)
        Me.ButtonCancel.TabIndex = 13
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        '
        'TBLStock
        '
        Me.TBLStock.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBLStock.DecLen = CType(0, Short)
        Me.TBLStock.Location = New System.Drawing.Point(555, 60)
        Me.TBLStock.Name = "TBLStock"
        Me.TBLStock.NumOnly = JalroDex.TBNUmber.Numonly1.NumericIncludingNegative
        Me.TBLStock.Onchanged = False
        Me.TBLStock.ReadOnly = True
        Me.TBLStock.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLStock.Size = New System.Drawing.Size(74, 20)
        Me.TBLStock.TabIndex = 6
        Me.TBLStock.TextCase = JalroDex.TBNUmber.TextCase1.Normalcase
        Me.ToolTip1.SetToolTip(Me.TBLStock, "Enter the quantity in Lower Unit at which the Order Intent to be Generated for th" & _
                "is Item" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'TBLUperHU
        '
        Me.TBLUperHU.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBLUperHU.DecLen = CType(0, Short)
        Me.TBLUperHU.Location = New System.Drawing.Point(407, 60)
        Me.TBLUperHU.Name = "TBLUperHU"
        Me.TBLUperHU.NumOnly = JalroDex.TBNUmber.Numonly1.Numericonly
        Me.TBLUperHU.Onchanged = False
        Me.TBLUperHU.ReadOnly = True
        Me.TBLUperHU.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLUperHU.Size = New System.Drawing.Size(74, 20)
        Me.TBLUperHU.TabIndex = 4
        Me.TBLUperHU.TextCase = JalroDex.TBNUmber.TextCase1.Normalcase
        Me.ToolTip1.SetToolTip(Me.TBLUperHU, "Lower Units Per Higher Unit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "No. of Lower Units in One Higher Unit." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exampl" & _
                "e:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1. 1000 Gms in 1 KG" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. 24 Bottles in ! Crate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3. 12 P" & _
                "CS in 1 Dozen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4. 30 Eggs in ! Tray" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'TBSTRate
        '
        Me.TBSTRate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBSTRate.DecLen = CType(2, Short)
        Me.TBSTRate.Location = New System.Drawing.Point(481, 60)
        Me.TBSTRate.Name = "TBSTRate"
        Me.TBSTRate.NumOnly = JalroDex.TBNUmber.Numonly1.NumericIncludingNegative
        Me.TBSTRate.Onchanged = False
        Me.TBSTRate.ReadOnly = True
        Me.TBSTRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSTRate.Size = New System.Drawing.Size(74, 20)
        Me.TBSTRate.TabIndex = 5
        Me.TBSTRate.TextCase = JalroDex.TBNUmber.TextCase1.Normalcase
        '
        'TBHUName
        '
        Me.TBHUName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBHUName.DecLen = CType(0, Short)
        Me.TBHUName.Location = New System.Drawing.Point(333, 60)
        Me.TBHUName.MaxLength = 10
        Me.TBHUName.Name = "TBHUName"
        Me.TBHUName.NumOnly = JalroDex.TBNUmber.Numonly1.Numericonly
        Me.TBHUName.Onchanged = False
        Me.TBHUName.ReadOnly = True
        Me.TBHUName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBHUName.Size = New System.Drawing.Size(74, 20)
        Me.TBHUName.TabIndex = 3
        Me.TBHUName.TextCase = JalroDex.TBNUmber.TextCase1.Normalcase
        '
        'TBLUName
        '
        Me.TBLUName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBLUName.DecLen = CType(0, Short)
        Me.TBLUName.Location = New System.Drawing.Point(259, 60)
        Me.TBLUName.MaxLength = 10
        Me.TBLUName.Name = "TBLUName"
        Me.TBLUName.NumOnly = JalroDex.TBNUmber.Numonly1.Numericonly
        Me.TBLUName.Onchanged = False
        Me.TBLUName.ReadOnly = True
        Me.TBLUName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLUName.Size = New System.Drawing.Size(74, 20)
        Me.TBLUName.TabIndex = 2
        Me.TBLUName.TextCase = JalroDex.TBNUmber.TextCase1.Normalcase
        '
        'TBName
        '
        Me.TBName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Location = New System.Drawing.Point(13, 60)
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.Numericonly
        Me.TBName.Onchanged = False
        Me.TBName.ReadOnly = True
        Me.TBName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBName.Size = New System.Drawing.Size(246, 20)
        Me.TBName.TabIndex = 1
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.Normalcase
        '
        'TBLocation
        '
        Me.TBLocation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBLocation.DecLen = CType(0, Short)
        Me.TBLocation.Location = New System.Drawing.Point(886, 60)
        Me.TBLocation.MaxLength = 50
        Me.TBLocation.Name = "TBLocation"
        Me.TBLocation.NumOnly = JalroDex.TBNUmber.Numonly1.Numericonly
        Me.TBLocation.Onchanged = False
        Me.TBLocation.ReadOnly = True
        Me.TBLocation.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBLocation.Size = New System.Drawing.Size(100, 20)
        Me.TBLocation.TabIndex = 45
        Me.TBLocation.TextCase = JalroDex.TBNUmber.TextCase1.Normalcase
        '
        'TBHSN
        '
        Me.TBHSN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBHSN.DecLen = CType(0, Short)
        Me.TBHSN.Location = New System.Drawing.Point(757, 31)
        Me.TBHSN.MaxLength = 50
        Me.TBHSN.Name = "TBHSN"
        Me.TBHSN.NumOnly = JalroDex.TBNUmber.Numonly1.Numericonly
        Me.TBHSN.Onchanged = False
        Me.TBHSN.ReadOnly = True
        Me.TBHSN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBHSN.Size = New System.Drawing.Size(130, 20)
        Me.TBHSN.TabIndex = 46
        Me.TBHSN.TextCase = JalroDex.TBNUmber.TextCase1.Normalcase
        '
        'HSN
        '
        Me.HSN.AutoSize = True
        Me.HSN.BackColor = System.Drawing.Color.Transparent
        Me.HSN.Location = New System.Drawing.Point(724, 36)
        Me.HSN.Name = "HSN"
        Me.HSN.Size = New System.Drawing.Size(30, 13)
        Me.HSN.TabIndex = 47
        Me.HSN.Text = "HSN"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape3, Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1016, 676)
        Me.ShapeContainer1.TabIndex = 48
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BackColor = System.Drawing.Color.Cyan
        Me.RectangleShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape3.Location = New System.Drawing.Point(794, 52)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(92, 6)
        Me.RectangleShape3.Visible = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackColor = System.Drawing.Color.Cyan
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.Location = New System.Drawing.Point(630, 52)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(161, 6)
        Me.RectangleShape2.Visible = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.Location = New System.Drawing.Point(8, 7)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(75, 23)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(887, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "ITC Eligibile"
        '
        'PBCBITC
        '
        Me.PBCBITC.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCBITC.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCBITC.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCBITC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCBITC.Enabled = False
        Me.PBCBITC.FormattingEnabled = True
        Me.PBCBITC.Items.AddRange(New Object() {"Y", "N"})
        Me.PBCBITC.Location = New System.Drawing.Point(889, 30)
        Me.PBCBITC.Name = "PBCBITC"
        Me.PBCBITC.Size = New System.Drawing.Size(35, 21)
        Me.PBCBITC.TabIndex = 50
        '
        'ComboBoxDept
        '
        Me.ComboBoxDept.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxDept.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxDept.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxDept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDept.FormattingEnabled = True
        Me.ComboBoxDept.Location = New System.Drawing.Point(630, 59)
        Me.ComboBoxDept.Name = "ComboBoxDept"
        Me.ComboBoxDept.Size = New System.Drawing.Size(162, 21)
        Me.ComboBoxDept.TabIndex = 51
        '
        'ComboboxGLAC
        '
        Me.ComboboxGLAC.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboboxGLAC.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboboxGLAC.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboboxGLAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboboxGLAC.FormattingEnabled = True
        Me.ComboboxGLAC.Location = New System.Drawing.Point(794, 60)
        Me.ComboboxGLAC.Name = "ComboboxGLAC"
        Me.ComboboxGLAC.Size = New System.Drawing.Size(93, 21)
        Me.ComboboxGLAC.TabIndex = 52
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(422, 553)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 40)
        Me.Button1.TabIndex = 53
        Me.Button1.Text = "&Delete"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button1, "You can delete an item from the stock table," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "only if there is no purchase or issue chala" & _
                "n " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "posted to that item. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Otherwise deletion " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will not be" & _
                " allowed!!!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Frm_StoreItemsMaster
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboboxGLAC)
        Me.Controls.Add(Me.ComboBoxDept)
        Me.Controls.Add(Me.PBCBITC)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.HSN)
        Me.Controls.Add(Me.TBHSN)
        Me.Controls.Add(Me.TBLocation)
        Me.Controls.Add(Me.TBLStock)
        Me.Controls.Add(Me.TBSTRate)
        Me.Controls.Add(Me.TBLUperHU)
        Me.Controls.Add(Me.TBHUName)
        Me.Controls.Add(Me.TBLUName)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxStores)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.HelpButton = True
        Me.Name = "Frm_StoreItemsMaster"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Store Items Master"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxStores As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents TBLUName As JalroDex.TBNUmber
    Friend WithEvents TBHUName As JalroDex.TBNUmber
    Friend WithEvents TBLUperHU As JalroDex.TBNUmber
    Friend WithEvents TBSTRate As JalroDex.TBNUmber
    Friend WithEvents TBLStock As JalroDex.TBNUmber
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TBLocation As JalroDex.TBNUmber
    Friend WithEvents TBHSN As JalroDex.TBNUmber
    Friend WithEvents HSN As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PBCBITC As JalroDex.PBCombobox
    Friend WithEvents ComboBoxDept As JalroDex.PBCombobox
    Friend WithEvents ComboboxGLAC As JalroDex.PBCombobox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
