<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SetPrinter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SetPrinter))
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ButtonAddtoList = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.LabelPriner6 = New System.Windows.Forms.Label()
        Me.LabelPriner5 = New System.Windows.Forms.Label()
        Me.LabelPriner4 = New System.Windows.Forms.Label()
        Me.LabelPriner3 = New System.Windows.Forms.Label()
        Me.LabelPriner2 = New System.Windows.Forms.Label()
        Me.LabelPriner1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.CheckBoxKOTDirecttoKitchen = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEnableAutoCutter = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_DMPPrePrinted = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBoxUSB = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBold = New System.Windows.Forms.CheckBox()
        Me.KOTatKitchenLines = New JalroDex.TBNUmber()
        Me.TBLines = New JalroDex.TBNUmber()
        Me.TbNumber1 = New JalroDex.TBNUmber()
        Me.CHK_SingleKOT = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(902, 556)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(102, 35)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(794, 556)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(102, 35)
        Me.ButtonUpdate.TabIndex = 1
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Image = CType(resources.GetObject("ButtonRefresh.Image"), System.Drawing.Image)
        Me.ButtonRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonRefresh.Location = New System.Drawing.Point(686, 556)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(102, 35)
        Me.ButtonRefresh.TabIndex = 2
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.Location = New System.Drawing.Point(25, 53)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(299, 340)
        Me.ListView1.TabIndex = 3
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'ButtonAddtoList
        '
        Me.ButtonAddtoList.Location = New System.Drawing.Point(179, 426)
        Me.ButtonAddtoList.Name = "ButtonAddtoList"
        Me.ButtonAddtoList.Size = New System.Drawing.Size(143, 25)
        Me.ButtonAddtoList.TabIndex = 4
        Me.ButtonAddtoList.Text = "Add to List"
        Me.ButtonAddtoList.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(432, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 22)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "General"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(432, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 22)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Final Bills"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(432, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 22)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "KOT Bill-Printer"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(432, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 22)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "KOT Printer"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(432, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 22)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "132 Col Printer"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(432, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 22)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Cheque Printer"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(374, 76)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 23)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Set"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(374, 99)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(52, 23)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "Set"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(374, 122)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(52, 23)
        Me.Button3.TabIndex = 16
        Me.Button3.Text = "Set"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(374, 145)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(52, 23)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "Set"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(374, 168)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(52, 23)
        Me.Button5.TabIndex = 18
        Me.Button5.Text = "Set"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(374, 191)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(52, 23)
        Me.Button6.TabIndex = 19
        Me.Button6.Text = "Set"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'LabelPriner6
        '
        Me.LabelPriner6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.LabelPriner6.Location = New System.Drawing.Point(529, 192)
        Me.LabelPriner6.Name = "LabelPriner6"
        Me.LabelPriner6.Size = New System.Drawing.Size(245, 22)
        Me.LabelPriner6.TabIndex = 26
        Me.LabelPriner6.Text = "Cheque Printer"
        '
        'LabelPriner5
        '
        Me.LabelPriner5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.LabelPriner5.Location = New System.Drawing.Point(529, 169)
        Me.LabelPriner5.Name = "LabelPriner5"
        Me.LabelPriner5.Size = New System.Drawing.Size(245, 22)
        Me.LabelPriner5.TabIndex = 25
        Me.LabelPriner5.Text = "132 Col Printer"
        '
        'LabelPriner4
        '
        Me.LabelPriner4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.LabelPriner4.Location = New System.Drawing.Point(529, 146)
        Me.LabelPriner4.Name = "LabelPriner4"
        Me.LabelPriner4.Size = New System.Drawing.Size(245, 22)
        Me.LabelPriner4.TabIndex = 24
        Me.LabelPriner4.Text = "KOT Printer"
        '
        'LabelPriner3
        '
        Me.LabelPriner3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.LabelPriner3.Location = New System.Drawing.Point(529, 123)
        Me.LabelPriner3.Name = "LabelPriner3"
        Me.LabelPriner3.Size = New System.Drawing.Size(245, 22)
        Me.LabelPriner3.TabIndex = 23
        Me.LabelPriner3.Text = "KOT Bill-Printer"
        '
        'LabelPriner2
        '
        Me.LabelPriner2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.LabelPriner2.Location = New System.Drawing.Point(529, 100)
        Me.LabelPriner2.Name = "LabelPriner2"
        Me.LabelPriner2.Size = New System.Drawing.Size(245, 22)
        Me.LabelPriner2.TabIndex = 22
        Me.LabelPriner2.Text = "Final Bills"
        '
        'LabelPriner1
        '
        Me.LabelPriner1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.LabelPriner1.Location = New System.Drawing.Point(529, 77)
        Me.LabelPriner1.Name = "LabelPriner1"
        Me.LabelPriner1.Size = New System.Drawing.Size(245, 22)
        Me.LabelPriner1.TabIndex = 21
        Me.LabelPriner1.Text = "General"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(529, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(156, 22)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Selected Printer"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(525, 279)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(274, 142)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Channel Bills Printing Mode (Catelog 1001)"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(7, 111)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(227, 19)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "40 Column 8'' Cont. Stationery (DDR)"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(7, 84)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(255, 19)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "40 Column 6'' Cont.Stationery (Columbus)"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(7, 57)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(81, 19)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Bill Printer"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(7, 30)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(118, 19)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "40 Column Rolls"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'CheckBoxKOTDirecttoKitchen
        '
        Me.CheckBoxKOTDirecttoKitchen.AutoSize = True
        Me.CheckBoxKOTDirecttoKitchen.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxKOTDirecttoKitchen.Location = New System.Drawing.Point(818, 302)
        Me.CheckBoxKOTDirecttoKitchen.Name = "CheckBoxKOTDirecttoKitchen"
        Me.CheckBoxKOTDirecttoKitchen.Size = New System.Drawing.Size(177, 19)
        Me.CheckBoxKOTDirecttoKitchen.TabIndex = 30
        Me.CheckBoxKOTDirecttoKitchen.Text = "KOT - Print Direct to Kitchen"
        Me.CheckBoxKOTDirecttoKitchen.UseVisualStyleBackColor = False
        Me.CheckBoxKOTDirecttoKitchen.Visible = False
        '
        'CheckBoxEnableAutoCutter
        '
        Me.CheckBoxEnableAutoCutter.AutoSize = True
        Me.CheckBoxEnableAutoCutter.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxEnableAutoCutter.Location = New System.Drawing.Point(818, 337)
        Me.CheckBoxEnableAutoCutter.Name = "CheckBoxEnableAutoCutter"
        Me.CheckBoxEnableAutoCutter.Size = New System.Drawing.Size(131, 19)
        Me.CheckBoxEnableAutoCutter.TabIndex = 31
        Me.CheckBoxEnableAutoCutter.Text = "Enable - Auto cutter"
        Me.CheckBoxEnableAutoCutter.UseVisualStyleBackColor = False
        Me.CheckBoxEnableAutoCutter.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(522, 444)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(228, 21)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "KOT/Bill Blank Lines after Printing "
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(783, 79)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(204, 19)
        Me.CheckBox1.TabIndex = 34
        Me.CheckBox1.Text = "Check This Box if it is not  a DMP"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Location = New System.Drawing.Point(783, 102)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(204, 19)
        Me.CheckBox2.TabIndex = 35
        Me.CheckBox2.Text = "Check This Box if it is not  a DMP"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Location = New System.Drawing.Point(783, 125)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(204, 19)
        Me.CheckBox3.TabIndex = 36
        Me.CheckBox3.Text = "Check This Box if it is not  a DMP"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Location = New System.Drawing.Point(783, 148)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(204, 19)
        Me.CheckBox4.TabIndex = 37
        Me.CheckBox4.Text = "Check This Box if it is not  a DMP"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.Location = New System.Drawing.Point(783, 171)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(204, 19)
        Me.CheckBox5.TabIndex = 38
        Me.CheckBox5.Text = "Check This Box if it is not  a DMP"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox6.Location = New System.Drawing.Point(783, 194)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(204, 19)
        Me.CheckBox6.TabIndex = 39
        Me.CheckBox6.Text = "Check This Box if it is not  a DMP"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox_DMPPrePrinted
        '
        Me.CheckBox_DMPPrePrinted.AutoSize = True
        Me.CheckBox_DMPPrePrinted.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_DMPPrePrinted.Location = New System.Drawing.Point(520, 509)
        Me.CheckBox_DMPPrePrinted.Name = "CheckBox_DMPPrePrinted"
        Me.CheckBox_DMPPrePrinted.Size = New System.Drawing.Size(211, 19)
        Me.CheckBox_DMPPrePrinted.TabIndex = 40
        Me.CheckBox_DMPPrePrinted.Text = "DMP-Pre-Printed Fan Fold Sheets"
        Me.CheckBox_DMPPrePrinted.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(522, 476)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(228, 21)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Blank Lines for KOT PRinting At Kitchen"
        '
        'CheckBoxUSB
        '
        Me.CheckBoxUSB.AutoSize = True
        Me.CheckBoxUSB.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxUSB.ForeColor = System.Drawing.Color.Red
        Me.CheckBoxUSB.Location = New System.Drawing.Point(783, 219)
        Me.CheckBoxUSB.Name = "CheckBoxUSB"
        Me.CheckBoxUSB.Size = New System.Drawing.Size(130, 19)
        Me.CheckBoxUSB.TabIndex = 43
        Me.CheckBoxUSB.Text = "DMP on (USB Port)"
        Me.CheckBoxUSB.UseVisualStyleBackColor = False
        Me.CheckBoxUSB.Visible = False
        '
        'CheckBoxBold
        '
        Me.CheckBoxBold.AutoSize = True
        Me.CheckBoxBold.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxBold.ForeColor = System.Drawing.Color.Red
        Me.CheckBoxBold.Location = New System.Drawing.Point(783, 244)
        Me.CheckBoxBold.Name = "CheckBoxBold"
        Me.CheckBoxBold.Size = New System.Drawing.Size(102, 19)
        Me.CheckBoxBold.TabIndex = 44
        Me.CheckBoxBold.Text = "Print All BOLD"
        Me.CheckBoxBold.UseVisualStyleBackColor = False
        '
        'KOTatKitchenLines
        '
        Me.KOTatKitchenLines.DecLen = CType(0, Short)
        Me.KOTatKitchenLines.Location = New System.Drawing.Point(756, 473)
        Me.KOTatKitchenLines.MaxLength = 2
        Me.KOTatKitchenLines.Name = "KOTatKitchenLines"
        Me.KOTatKitchenLines.NumOnly = JalroDex.TBNUmber.Numonly1.NumberOnly
        Me.KOTatKitchenLines.Onchanged = False
        Me.KOTatKitchenLines.Size = New System.Drawing.Size(57, 21)
        Me.KOTatKitchenLines.TabIndex = 42
        Me.KOTatKitchenLines.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBLines
        '
        Me.TBLines.DecLen = CType(0, Short)
        Me.TBLines.Location = New System.Drawing.Point(756, 441)
        Me.TBLines.MaxLength = 2
        Me.TBLines.Name = "TBLines"
        Me.TBLines.NumOnly = JalroDex.TBNUmber.Numonly1.NumberOnly
        Me.TBLines.Onchanged = False
        Me.TBLines.Size = New System.Drawing.Size(57, 21)
        Me.TBLines.TabIndex = 33
        Me.TBLines.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TbNumber1
        '
        Me.TbNumber1.DecLen = CType(0, Short)
        Me.TbNumber1.Location = New System.Drawing.Point(129, 399)
        Me.TbNumber1.Name = "TbNumber1"
        Me.TbNumber1.NumOnly = JalroDex.TBNUmber.Numonly1.NumberOnly
        Me.TbNumber1.Onchanged = False
        Me.TbNumber1.Size = New System.Drawing.Size(193, 21)
        Me.TbNumber1.TabIndex = 5
        Me.TbNumber1.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'CHK_SingleKOT
        '
        Me.CHK_SingleKOT.AutoSize = True
        Me.CHK_SingleKOT.BackColor = System.Drawing.Color.Transparent
        Me.CHK_SingleKOT.Location = New System.Drawing.Point(818, 374)
        Me.CHK_SingleKOT.Name = "CHK_SingleKOT"
        Me.CHK_SingleKOT.Size = New System.Drawing.Size(141, 19)
        Me.CHK_SingleKOT.TabIndex = 45
        Me.CHK_SingleKOT.Text = "Print KOT Groupwise" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CHK_SingleKOT.UseVisualStyleBackColor = False
        '
        'Frm_SetPrinter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.CHK_SingleKOT)
        Me.Controls.Add(Me.CheckBoxBold)
        Me.Controls.Add(Me.CheckBoxUSB)
        Me.Controls.Add(Me.KOTatKitchenLines)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CheckBox_DMPPrePrinted)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.TBLines)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CheckBoxEnableAutoCutter)
        Me.Controls.Add(Me.CheckBoxKOTDirecttoKitchen)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.LabelPriner6)
        Me.Controls.Add(Me.LabelPriner5)
        Me.Controls.Add(Me.LabelPriner4)
        Me.Controls.Add(Me.LabelPriner3)
        Me.Controls.Add(Me.LabelPriner2)
        Me.Controls.Add(Me.LabelPriner1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TbNumber1)
        Me.Controls.Add(Me.ButtonAddtoList)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonExit)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SetPrinter"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Set Printers for DMP Printing"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ButtonAddtoList As System.Windows.Forms.Button
    Friend WithEvents TbNumber1 As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents LabelPriner6 As System.Windows.Forms.Label
    Friend WithEvents LabelPriner5 As System.Windows.Forms.Label
    Friend WithEvents LabelPriner4 As System.Windows.Forms.Label
    Friend WithEvents LabelPriner3 As System.Windows.Forms.Label
    Friend WithEvents LabelPriner2 As System.Windows.Forms.Label
    Friend WithEvents LabelPriner1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxKOTDirecttoKitchen As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEnableAutoCutter As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TBLines As JalroDex.TBNUmber
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_DMPPrePrinted As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents KOTatKitchenLines As JalroDex.TBNUmber
    Friend WithEvents CheckBoxUSB As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBold As System.Windows.Forms.CheckBox
    Friend WithEvents CHK_SingleKOT As System.Windows.Forms.CheckBox
End Class
