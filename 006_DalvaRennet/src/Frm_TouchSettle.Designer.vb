<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TouchSettle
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TouchSettle))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TPCash = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPRS = New System.Windows.Forms.TabPage()
        Me.CheckBoxFreeFood = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RoomCombo = New System.Windows.Forms.ComboBox()
        Me.TPBR = New System.Windows.Forms.TabPage()
        Me.BillRecText = New JalroDex.TBNUmber()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TPGL = New System.Windows.Forms.TabPage()
        Me.Btn_Refresh = New System.Windows.Forms.Button()
        Me.Btn_New = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GLACCombo = New System.Windows.Forms.ComboBox()
        Me.TPCrCard = New System.Windows.Forms.TabPage()
        Me.CrCardType = New System.Windows.Forms.ComboBox()
        Me.CrCardHolder = New System.Windows.Forms.TextBox()
        Me.CrCardNo = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBComp = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TBCompName = New JalroDex.TBNUmber()
        Me.ButtonHidePanel7 = New System.Windows.Forms.Button()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Btn_Del = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComParty = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LabelTNo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelAmt = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TPCash.SuspendLayout()
        Me.TPRS.SuspendLayout()
        Me.TPBR.SuspendLayout()
        Me.TPGL.SuspendLayout()
        Me.TPCrCard.SuspendLayout()
        Me.TBComp.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TPCash)
        Me.TabControl1.Controls.Add(Me.TPRS)
        Me.TabControl1.Controls.Add(Me.TPBR)
        Me.TabControl1.Controls.Add(Me.TPGL)
        Me.TabControl1.Controls.Add(Me.TPCrCard)
        Me.TabControl1.Controls.Add(Me.TBComp)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.TabControl1.ItemSize = New System.Drawing.Size(200, 40)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(3, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(644, 395)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 85
        '
        'TPCash
        '
        Me.TPCash.BackgroundImage = CType(resources.GetObject("TPCash.BackgroundImage"), System.Drawing.Image)
        Me.TPCash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPCash.Controls.Add(Me.Label4)
        Me.TPCash.Location = New System.Drawing.Point(4, 84)
        Me.TPCash.Name = "TPCash"
        Me.TPCash.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCash.Size = New System.Drawing.Size(636, 307)
        Me.TPCash.TabIndex = 0
        Me.TPCash.Text = "Cash"
        Me.TPCash.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(285, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 26)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "C a s h"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TPRS
        '
        Me.TPRS.BackgroundImage = CType(resources.GetObject("TPRS.BackgroundImage"), System.Drawing.Image)
        Me.TPRS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPRS.Controls.Add(Me.CheckBoxFreeFood)
        Me.TPRS.Controls.Add(Me.Label7)
        Me.TPRS.Controls.Add(Me.Label6)
        Me.TPRS.Controls.Add(Me.RoomCombo)
        Me.TPRS.Location = New System.Drawing.Point(4, 84)
        Me.TPRS.Name = "TPRS"
        Me.TPRS.Padding = New System.Windows.Forms.Padding(3)
        Me.TPRS.Size = New System.Drawing.Size(636, 307)
        Me.TPRS.TabIndex = 1
        Me.TPRS.Text = "Room Service"
        Me.TPRS.UseVisualStyleBackColor = True
        '
        'CheckBoxFreeFood
        '
        Me.CheckBoxFreeFood.AutoSize = True
        Me.CheckBoxFreeFood.Location = New System.Drawing.Point(323, 166)
        Me.CheckBoxFreeFood.Name = "CheckBoxFreeFood"
        Me.CheckBoxFreeFood.Size = New System.Drawing.Size(214, 22)
        Me.CheckBoxFreeFood.TabIndex = 7
        Me.CheckBoxFreeFood.Text = "Free Food Under Package"
        Me.CheckBoxFreeFood.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(168, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 18)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Room Account"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(320, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 18)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Label6"
        '
        'RoomCombo
        '
        Me.RoomCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RoomCombo.FormattingEnabled = True
        Me.RoomCombo.Location = New System.Drawing.Point(171, 106)
        Me.RoomCombo.Name = "RoomCombo"
        Me.RoomCombo.Size = New System.Drawing.Size(121, 26)
        Me.RoomCombo.TabIndex = 4
        '
        'TPBR
        '
        Me.TPBR.BackgroundImage = CType(resources.GetObject("TPBR.BackgroundImage"), System.Drawing.Image)
        Me.TPBR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPBR.Controls.Add(Me.BillRecText)
        Me.TPBR.Controls.Add(Me.Label9)
        Me.TPBR.Location = New System.Drawing.Point(4, 84)
        Me.TPBR.Name = "TPBR"
        Me.TPBR.Padding = New System.Windows.Forms.Padding(3)
        Me.TPBR.Size = New System.Drawing.Size(636, 307)
        Me.TPBR.TabIndex = 2
        Me.TPBR.Text = "Bill Receivable"
        Me.TPBR.UseVisualStyleBackColor = True
        '
        'BillRecText
        '
        Me.BillRecText.BackColor = System.Drawing.Color.White
        Me.BillRecText.DecLen = CType(0, Short)
        Me.BillRecText.Location = New System.Drawing.Point(168, 124)
        Me.BillRecText.MaxLength = 50
        Me.BillRecText.Name = "BillRecText"
        Me.BillRecText.NumOnly = JalroDex.TBNUmber.Numonly1.Al_Num
        Me.BillRecText.Onchanged = False
        Me.BillRecText.Size = New System.Drawing.Size(231, 26)
        Me.BillRecText.TabIndex = 35
        Me.BillRecText.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(165, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(149, 18)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Bills Receivable A/C"
        '
        'TPGL
        '
        Me.TPGL.BackgroundImage = CType(resources.GetObject("TPGL.BackgroundImage"), System.Drawing.Image)
        Me.TPGL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPGL.Controls.Add(Me.Btn_Refresh)
        Me.TPGL.Controls.Add(Me.Btn_New)
        Me.TPGL.Controls.Add(Me.Label8)
        Me.TPGL.Controls.Add(Me.GLACCombo)
        Me.TPGL.Location = New System.Drawing.Point(4, 84)
        Me.TPGL.Name = "TPGL"
        Me.TPGL.Padding = New System.Windows.Forms.Padding(3)
        Me.TPGL.Size = New System.Drawing.Size(636, 307)
        Me.TPGL.TabIndex = 4
        Me.TPGL.Text = "GL A/C"
        Me.TPGL.UseVisualStyleBackColor = True
        '
        'Btn_Refresh
        '
        Me.Btn_Refresh.Location = New System.Drawing.Point(154, 126)
        Me.Btn_Refresh.Name = "Btn_Refresh"
        Me.Btn_Refresh.Size = New System.Drawing.Size(153, 44)
        Me.Btn_Refresh.TabIndex = 9
        Me.Btn_Refresh.Text = "Refresh" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "List" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Btn_Refresh.UseVisualStyleBackColor = True
        '
        'Btn_New
        '
        Me.Btn_New.Location = New System.Drawing.Point(313, 126)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(140, 44)
        Me.Btn_New.TabIndex = 8
        Me.Btn_New.Text = "Open" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "New A/C"
        Me.Btn_New.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(33, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 18)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "GL Account"
        '
        'GLACCombo
        '
        Me.GLACCombo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.GLACCombo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.GLACCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GLACCombo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GLACCombo.FormattingEnabled = True
        Me.GLACCombo.Location = New System.Drawing.Point(154, 72)
        Me.GLACCombo.Name = "GLACCombo"
        Me.GLACCombo.Size = New System.Drawing.Size(299, 26)
        Me.GLACCombo.TabIndex = 6
        '
        'TPCrCard
        '
        Me.TPCrCard.BackgroundImage = CType(resources.GetObject("TPCrCard.BackgroundImage"), System.Drawing.Image)
        Me.TPCrCard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TPCrCard.Controls.Add(Me.CrCardType)
        Me.TPCrCard.Controls.Add(Me.CrCardHolder)
        Me.TPCrCard.Controls.Add(Me.CrCardNo)
        Me.TPCrCard.Controls.Add(Me.Label13)
        Me.TPCrCard.Controls.Add(Me.Label12)
        Me.TPCrCard.Controls.Add(Me.Label11)
        Me.TPCrCard.Controls.Add(Me.Label10)
        Me.TPCrCard.Location = New System.Drawing.Point(4, 84)
        Me.TPCrCard.Name = "TPCrCard"
        Me.TPCrCard.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCrCard.Size = New System.Drawing.Size(636, 307)
        Me.TPCrCard.TabIndex = 3
        Me.TPCrCard.Text = "Cr.Card"
        Me.TPCrCard.UseVisualStyleBackColor = True
        '
        'CrCardType
        '
        Me.CrCardType.FormattingEnabled = True
        Me.CrCardType.Location = New System.Drawing.Point(286, 173)
        Me.CrCardType.Name = "CrCardType"
        Me.CrCardType.Size = New System.Drawing.Size(221, 26)
        Me.CrCardType.TabIndex = 9
        '
        'CrCardHolder
        '
        Me.CrCardHolder.Location = New System.Drawing.Point(286, 135)
        Me.CrCardHolder.Name = "CrCardHolder"
        Me.CrCardHolder.Size = New System.Drawing.Size(221, 26)
        Me.CrCardHolder.TabIndex = 8
        '
        'CrCardNo
        '
        Me.CrCardNo.Location = New System.Drawing.Point(286, 95)
        Me.CrCardNo.Mask = "0000 0000 0000 0000"
        Me.CrCardNo.Name = "CrCardNo"
        Me.CrCardNo.Size = New System.Drawing.Size(221, 26)
        Me.CrCardNo.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(169, 181)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 18)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Card Bank"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(169, 142)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 18)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Card Holder"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(169, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 18)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Card Number"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(45, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 18)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Credit Card"
        '
        'TBComp
        '
        Me.TBComp.BackgroundImage = CType(resources.GetObject("TBComp.BackgroundImage"), System.Drawing.Image)
        Me.TBComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TBComp.Controls.Add(Me.Panel7)
        Me.TBComp.Controls.Add(Me.Button1)
        Me.TBComp.Controls.Add(Me.Btn_Del)
        Me.TBComp.Controls.Add(Me.Label14)
        Me.TBComp.Controls.Add(Me.ComParty)
        Me.TBComp.Location = New System.Drawing.Point(4, 84)
        Me.TBComp.Name = "TBComp"
        Me.TBComp.Padding = New System.Windows.Forms.Padding(3)
        Me.TBComp.Size = New System.Drawing.Size(636, 307)
        Me.TBComp.TabIndex = 5
        Me.TBComp.Text = "Complementary"
        Me.TBComp.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.TBCompName)
        Me.Panel7.Controls.Add(Me.ButtonHidePanel7)
        Me.Panel7.Controls.Add(Me.ButtonAdd)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(3, 235)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(630, 69)
        Me.Panel7.TabIndex = 33
        Me.Panel7.Visible = False
        '
        'TBCompName
        '
        Me.TBCompName.DecLen = CType(0, Short)
        Me.TBCompName.Location = New System.Drawing.Point(45, 19)
        Me.TBCompName.MaxLength = 50
        Me.TBCompName.Name = "TBCompName"
        Me.TBCompName.NumOnly = JalroDex.TBNUmber.Numonly1.Al_Num
        Me.TBCompName.Onchanged = False
        Me.TBCompName.Size = New System.Drawing.Size(407, 26)
        Me.TBCompName.TabIndex = 38
        Me.TBCompName.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ButtonHidePanel7
        '
        Me.ButtonHidePanel7.Location = New System.Drawing.Point(518, 12)
        Me.ButtonHidePanel7.Name = "ButtonHidePanel7"
        Me.ButtonHidePanel7.Size = New System.Drawing.Size(54, 39)
        Me.ButtonHidePanel7.TabIndex = 37
        Me.ButtonHidePanel7.Text = "Hide"
        Me.ButtonHidePanel7.UseVisualStyleBackColor = True
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(458, 12)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(54, 39)
        Me.ButtonAdd.TabIndex = 36
        Me.ButtonAdd.Text = "&Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(261, 109)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 42)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "&New"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Btn_Del
        '
        Me.Btn_Del.Location = New System.Drawing.Point(342, 109)
        Me.Btn_Del.Name = "Btn_Del"
        Me.Btn_Del.Size = New System.Drawing.Size(75, 42)
        Me.Btn_Del.TabIndex = 31
        Me.Btn_Del.Text = "&Delete"
        Me.Btn_Del.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(59, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 18)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Complementary"
        '
        'ComParty
        '
        Me.ComParty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComParty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComParty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComParty.FormattingEnabled = True
        Me.ComParty.Location = New System.Drawing.Point(151, 77)
        Me.ComParty.Name = "ComParty"
        Me.ComParty.Size = New System.Drawing.Size(266, 26)
        Me.ComParty.TabIndex = 29
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(673, 346)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(147, 56)
        Me.Button2.TabIndex = 86
        Me.Button2.Text = "Settle"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LabelTNo
        '
        Me.LabelTNo.Font = New System.Drawing.Font("Tahoma", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTNo.Location = New System.Drawing.Point(735, 30)
        Me.LabelTNo.Name = "LabelTNo"
        Me.LabelTNo.Size = New System.Drawing.Size(99, 64)
        Me.LabelTNo.TabIndex = 87
        Me.LabelTNo.Text = "200"
        Me.LabelTNo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(687, -3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 33)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "Table No"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelAmt
        '
        Me.LabelAmt.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAmt.Location = New System.Drawing.Point(673, 193)
        Me.LabelAmt.Name = "LabelAmt"
        Me.LabelAmt.Size = New System.Drawing.Size(147, 33)
        Me.LabelAmt.TabIndex = 89
        Me.LabelAmt.Text = "Table No"
        Me.LabelAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_TouchSettle
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(832, 420)
        Me.Controls.Add(Me.LabelAmt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelTNo)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TouchSettle"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bill Settlement"
        Me.TabControl1.ResumeLayout(False)
        Me.TPCash.ResumeLayout(False)
        Me.TPCash.PerformLayout()
        Me.TPRS.ResumeLayout(False)
        Me.TPRS.PerformLayout()
        Me.TPBR.ResumeLayout(False)
        Me.TPBR.PerformLayout()
        Me.TPGL.ResumeLayout(False)
        Me.TPGL.PerformLayout()
        Me.TPCrCard.ResumeLayout(False)
        Me.TPCrCard.PerformLayout()
        Me.TBComp.ResumeLayout(False)
        Me.TBComp.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TPCash As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TPRS As System.Windows.Forms.TabPage
    Friend WithEvents CheckBoxFreeFood As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RoomCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TPBR As System.Windows.Forms.TabPage
    Friend WithEvents BillRecText As JalroDex.TBNUmber
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TPGL As System.Windows.Forms.TabPage
    Friend WithEvents Btn_Refresh As System.Windows.Forms.Button
    Friend WithEvents Btn_New As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GLACCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TPCrCard As System.Windows.Forms.TabPage
    Friend WithEvents CrCardType As System.Windows.Forms.ComboBox
    Friend WithEvents CrCardHolder As System.Windows.Forms.TextBox
    Friend WithEvents CrCardNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TBComp As System.Windows.Forms.TabPage
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TBCompName As JalroDex.TBNUmber
    Friend WithEvents ButtonHidePanel7 As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Btn_Del As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComParty As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LabelTNo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelAmt As System.Windows.Forms.Label
End Class
