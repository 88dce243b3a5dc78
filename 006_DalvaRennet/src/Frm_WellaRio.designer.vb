<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_WellaRio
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
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.CBComputer = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.G_SHANTISTART1 = New JalroDex.TBNUmber()
        Me.G_SHANTISTART2 = New JalroDex.TBNUmber()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.G_SHANTISTART3 = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.G_SHANTIW1 = New JalroDex.TBNUmber()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.G_SHANTIW2 = New JalroDex.TBNUmber()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.G_SHANTIW3 = New JalroDex.TBNUmber()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.G_SHANTIW4 = New JalroDex.TBNUmber()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.G_SHANTIW5 = New JalroDex.TBNUmber()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.G_SHANTIW6 = New JalroDex.TBNUmber()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.G_SHANTIW7 = New JalroDex.TBNUmber()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.G_SHANTIQTY = New JalroDex.TBNUmber()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.G_SHANTIRATE = New JalroDex.TBNUmber()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.G_SHANTIAMT = New JalroDex.TBNUmber()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.G_FONT7 = New JalroDex.TBNUmber()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.G_FONT8 = New JalroDex.TBNUmber()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.G_FONT9 = New JalroDex.TBNUmber()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.G_SHANTISTART4 = New JalroDex.TBNUmber()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.G_FONT10 = New JalroDex.TBNUmber()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.G_SHANTIW8 = New JalroDex.TBNUmber()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NewComputerName = New JalroDex.TBNUmber()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DESCRIPTION = New JalroDex.TBNUmber()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(892, 495)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(94, 36)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'CBComputer
        '
        Me.CBComputer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBComputer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBComputer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBComputer.FormattingEnabled = True
        Me.CBComputer.Location = New System.Drawing.Point(47, 89)
        Me.CBComputer.Name = "CBComputer"
        Me.CBComputer.Size = New System.Drawing.Size(270, 21)
        Me.CBComputer.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(44, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Computer"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(343, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(177, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Top Line  (Bill No Line) (150)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTISTART1
        '
        Me.G_SHANTISTART1.DecLen = CType(0, Short)
        Me.G_SHANTISTART1.Location = New System.Drawing.Point(526, 89)
        Me.G_SHANTISTART1.Name = "G_SHANTISTART1"
        Me.G_SHANTISTART1.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTISTART1.Onchanged = False
        Me.G_SHANTISTART1.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTISTART1.TabIndex = 6
        Me.G_SHANTISTART1.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'G_SHANTISTART2
        '
        Me.G_SHANTISTART2.DecLen = CType(0, Short)
        Me.G_SHANTISTART2.Location = New System.Drawing.Point(526, 109)
        Me.G_SHANTISTART2.Name = "G_SHANTISTART2"
        Me.G_SHANTISTART2.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTISTART2.Onchanged = False
        Me.G_SHANTISTART2.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTISTART2.TabIndex = 8
        Me.G_SHANTISTART2.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(343, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(177, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Items Line (200)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTISTART3
        '
        Me.G_SHANTISTART3.DecLen = CType(0, Short)
        Me.G_SHANTISTART3.Location = New System.Drawing.Point(526, 129)
        Me.G_SHANTISTART3.Name = "G_SHANTISTART3"
        Me.G_SHANTISTART3.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTISTART3.Onchanged = False
        Me.G_SHANTISTART3.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTISTART3.TabIndex = 10
        Me.G_SHANTISTART3.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(343, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(177, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Room No. Line (498)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIW1
        '
        Me.G_SHANTIW1.DecLen = CType(0, Short)
        Me.G_SHANTIW1.Location = New System.Drawing.Point(526, 149)
        Me.G_SHANTIW1.Name = "G_SHANTIW1"
        Me.G_SHANTIW1.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIW1.Onchanged = False
        Me.G_SHANTIW1.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIW1.TabIndex = 12
        Me.G_SHANTIW1.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(343, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(177, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Bill No. Column (0)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIW2
        '
        Me.G_SHANTIW2.DecLen = CType(0, Short)
        Me.G_SHANTIW2.Location = New System.Drawing.Point(526, 169)
        Me.G_SHANTIW2.Name = "G_SHANTIW2"
        Me.G_SHANTIW2.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIW2.Onchanged = False
        Me.G_SHANTIW2.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIW2.TabIndex = 14
        Me.G_SHANTIW2.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(343, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(177, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Table No. Column (80)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIW3
        '
        Me.G_SHANTIW3.DecLen = CType(0, Short)
        Me.G_SHANTIW3.Location = New System.Drawing.Point(526, 189)
        Me.G_SHANTIW3.Name = "G_SHANTIW3"
        Me.G_SHANTIW3.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIW3.Onchanged = False
        Me.G_SHANTIW3.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIW3.TabIndex = 16
        Me.G_SHANTIW3.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(343, 190)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(177, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Pax Column (170)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIW4
        '
        Me.G_SHANTIW4.DecLen = CType(0, Short)
        Me.G_SHANTIW4.Location = New System.Drawing.Point(526, 209)
        Me.G_SHANTIW4.Name = "G_SHANTIW4"
        Me.G_SHANTIW4.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIW4.Onchanged = False
        Me.G_SHANTIW4.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIW4.TabIndex = 18
        Me.G_SHANTIW4.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(343, 210)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(177, 20)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Waiter Name Column (286)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIW5
        '
        Me.G_SHANTIW5.DecLen = CType(0, Short)
        Me.G_SHANTIW5.Location = New System.Drawing.Point(526, 229)
        Me.G_SHANTIW5.Name = "G_SHANTIW5"
        Me.G_SHANTIW5.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIW5.Onchanged = False
        Me.G_SHANTIW5.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIW5.TabIndex = 20
        Me.G_SHANTIW5.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(343, 230)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(177, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Date && Time Column (373)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIW6
        '
        Me.G_SHANTIW6.DecLen = CType(0, Short)
        Me.G_SHANTIW6.Location = New System.Drawing.Point(526, 249)
        Me.G_SHANTIW6.Name = "G_SHANTIW6"
        Me.G_SHANTIW6.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIW6.Onchanged = False
        Me.G_SHANTIW6.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIW6.TabIndex = 22
        Me.G_SHANTIW6.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(343, 250)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(177, 20)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Bottom Room No. Column (70)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIW7
        '
        Me.G_SHANTIW7.DecLen = CType(0, Short)
        Me.G_SHANTIW7.Location = New System.Drawing.Point(526, 269)
        Me.G_SHANTIW7.Name = "G_SHANTIW7"
        Me.G_SHANTIW7.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIW7.Onchanged = False
        Me.G_SHANTIW7.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIW7.TabIndex = 24
        Me.G_SHANTIW7.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(343, 270)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(177, 20)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Bottom Guest Name Column (40)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIQTY
        '
        Me.G_SHANTIQTY.DecLen = CType(0, Short)
        Me.G_SHANTIQTY.Location = New System.Drawing.Point(526, 289)
        Me.G_SHANTIQTY.Name = "G_SHANTIQTY"
        Me.G_SHANTIQTY.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIQTY.Onchanged = False
        Me.G_SHANTIQTY.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIQTY.TabIndex = 26
        Me.G_SHANTIQTY.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(343, 290)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(177, 20)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Qty Column (200)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIRATE
        '
        Me.G_SHANTIRATE.DecLen = CType(0, Short)
        Me.G_SHANTIRATE.Location = New System.Drawing.Point(526, 309)
        Me.G_SHANTIRATE.Name = "G_SHANTIRATE"
        Me.G_SHANTIRATE.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIRATE.Onchanged = False
        Me.G_SHANTIRATE.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIRATE.TabIndex = 28
        Me.G_SHANTIRATE.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(343, 310)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(177, 20)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Rate Column (284)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIAMT
        '
        Me.G_SHANTIAMT.DecLen = CType(0, Short)
        Me.G_SHANTIAMT.Location = New System.Drawing.Point(526, 329)
        Me.G_SHANTIAMT.Name = "G_SHANTIAMT"
        Me.G_SHANTIAMT.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIAMT.Onchanged = False
        Me.G_SHANTIAMT.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIAMT.TabIndex = 30
        Me.G_SHANTIAMT.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(343, 330)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(177, 20)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Amount Column (380)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_FONT7
        '
        Me.G_FONT7.DecLen = CType(0, Short)
        Me.G_FONT7.Location = New System.Drawing.Point(526, 349)
        Me.G_FONT7.Name = "G_FONT7"
        Me.G_FONT7.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_FONT7.Onchanged = False
        Me.G_FONT7.Size = New System.Drawing.Size(100, 20)
        Me.G_FONT7.TabIndex = 32
        Me.G_FONT7.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(343, 350)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(177, 20)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Font 7 (7)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_FONT8
        '
        Me.G_FONT8.DecLen = CType(0, Short)
        Me.G_FONT8.Location = New System.Drawing.Point(526, 369)
        Me.G_FONT8.Name = "G_FONT8"
        Me.G_FONT8.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_FONT8.Onchanged = False
        Me.G_FONT8.Size = New System.Drawing.Size(100, 20)
        Me.G_FONT8.TabIndex = 34
        Me.G_FONT8.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(343, 370)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(177, 20)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Font 8 (8)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_FONT9
        '
        Me.G_FONT9.DecLen = CType(0, Short)
        Me.G_FONT9.Location = New System.Drawing.Point(526, 389)
        Me.G_FONT9.Name = "G_FONT9"
        Me.G_FONT9.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_FONT9.Onchanged = False
        Me.G_FONT9.Size = New System.Drawing.Size(100, 20)
        Me.G_FONT9.TabIndex = 36
        Me.G_FONT9.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(343, 390)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(177, 20)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "Consolitation Font (7)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTISTART4
        '
        Me.G_SHANTISTART4.DecLen = CType(0, Short)
        Me.G_SHANTISTART4.Location = New System.Drawing.Point(526, 409)
        Me.G_SHANTISTART4.Name = "G_SHANTISTART4"
        Me.G_SHANTISTART4.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTISTART4.Onchanged = False
        Me.G_SHANTISTART4.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTISTART4.TabIndex = 38
        Me.G_SHANTISTART4.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(343, 410)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(177, 20)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Consolidation Start Line (350)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_FONT10
        '
        Me.G_FONT10.DecLen = CType(0, Short)
        Me.G_FONT10.Location = New System.Drawing.Point(526, 429)
        Me.G_FONT10.Name = "G_FONT10"
        Me.G_FONT10.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_FONT10.Onchanged = False
        Me.G_FONT10.Size = New System.Drawing.Size(100, 20)
        Me.G_FONT10.TabIndex = 40
        Me.G_FONT10.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(343, 430)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(177, 20)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "Final Amount Font (10)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'G_SHANTIW8
        '
        Me.G_SHANTIW8.DecLen = CType(0, Short)
        Me.G_SHANTIW8.Location = New System.Drawing.Point(526, 449)
        Me.G_SHANTIW8.Name = "G_SHANTIW8"
        Me.G_SHANTIW8.NumOnly = JalroDex.TBNUmber.Numonly1.Integer_Only
        Me.G_SHANTIW8.Onchanged = False
        Me.G_SHANTIW8.Size = New System.Drawing.Size(100, 20)
        Me.G_SHANTIW8.TabIndex = 42
        Me.G_SHANTIW8.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(343, 450)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(177, 20)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Consolidation Start Column (50)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(756, 495)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(130, 36)
        Me.ButtonUpdate.TabIndex = 43
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(47, 471)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 25)
        Me.Button1.TabIndex = 44
        Me.Button1.Text = "Add"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(44, 429)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Add This Computername To the List"
        '
        'NewComputerName
        '
        Me.NewComputerName.DecLen = CType(0, Short)
        Me.NewComputerName.Location = New System.Drawing.Point(47, 445)
        Me.NewComputerName.MaxLength = 50
        Me.NewComputerName.Name = "NewComputerName"
        Me.NewComputerName.NumOnly = JalroDex.TBNUmber.Numonly1.CharOnly
        Me.NewComputerName.Onchanged = False
        Me.NewComputerName.Size = New System.Drawing.Size(178, 20)
        Me.NewComputerName.TabIndex = 46
        Me.NewComputerName.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(47, 390)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(173, 25)
        Me.Button2.TabIndex = 47
        Me.Button2.Text = "&Delete the Selected Computer"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DESCRIPTION
        '
        Me.DESCRIPTION.DecLen = CType(0, Short)
        Me.DESCRIPTION.Location = New System.Drawing.Point(526, 494)
        Me.DESCRIPTION.MaxLength = 200
        Me.DESCRIPTION.Multiline = True
        Me.DESCRIPTION.Name = "DESCRIPTION"
        Me.DESCRIPTION.NumOnly = JalroDex.TBNUmber.Numonly1.CharOnly
        Me.DESCRIPTION.Onchanged = False
        Me.DESCRIPTION.Size = New System.Drawing.Size(224, 48)
        Me.DESCRIPTION.TabIndex = 49
        Me.DESCRIPTION.TextCase = JalroDex.TBNUmber.TextCase1.Normal_Case
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(343, 495)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(177, 20)
        Me.Label22.TabIndex = 48
        Me.Label22.Text = "Description of the Printer"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_WellaRio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 671)
        Me.Controls.Add(Me.DESCRIPTION)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.NewComputerName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.G_SHANTIW8)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.G_FONT10)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.G_SHANTISTART4)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.G_FONT9)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.G_FONT8)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.G_FONT7)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.G_SHANTIAMT)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.G_SHANTIRATE)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.G_SHANTIQTY)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.G_SHANTIW7)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.G_SHANTIW6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.G_SHANTIW5)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.G_SHANTIW4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.G_SHANTIW3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.G_SHANTIW2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.G_SHANTIW1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.G_SHANTISTART3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.G_SHANTISTART2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.G_SHANTISTART1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CBComputer)
        Me.Controls.Add(Me.ButtonClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_WellaRio"
        Me.Text = "Frm_WellaRio"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents CBComputer As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTISTART1 As JalroDex.TBNUmber
    Friend WithEvents G_SHANTISTART2 As JalroDex.TBNUmber
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTISTART3 As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIW1 As JalroDex.TBNUmber
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIW2 As JalroDex.TBNUmber
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIW3 As JalroDex.TBNUmber
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIW4 As JalroDex.TBNUmber
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIW5 As JalroDex.TBNUmber
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIW6 As JalroDex.TBNUmber
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIW7 As JalroDex.TBNUmber
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIQTY As JalroDex.TBNUmber
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIRATE As JalroDex.TBNUmber
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIAMT As JalroDex.TBNUmber
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents G_FONT7 As JalroDex.TBNUmber
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents G_FONT8 As JalroDex.TBNUmber
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents G_FONT9 As JalroDex.TBNUmber
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTISTART4 As JalroDex.TBNUmber
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents G_FONT10 As JalroDex.TBNUmber
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents G_SHANTIW8 As JalroDex.TBNUmber
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NewComputerName As JalroDex.TBNUmber
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DESCRIPTION As JalroDex.TBNUmber
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
