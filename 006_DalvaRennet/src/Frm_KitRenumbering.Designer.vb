<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_KitRenumbering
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_KitRenumbering))
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButtonRenumber = New System.Windows.Forms.Button
        Me.CheckBoxChangeCurrent = New System.Windows.Forms.CheckBox
        Me.TbNumber1 = New JalroDex.TBNUmber
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBoxDaily = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.CheckBoxDelRC = New System.Windows.Forms.CheckBox
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBoxOutletsB = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ButtonRenumberB = New System.Windows.Forms.Button
        Me.CheckBoxChangeCurrentB = New System.Windows.Forms.CheckBox
        Me.TBNumberB = New JalroDex.TBNUmber
        Me.Label5 = New System.Windows.Forms.Label
        Me.CheckBoxDailyB = New System.Windows.Forms.CheckBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonClose.Location = New System.Drawing.Point(906, 562)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(98, 43)
        Me.ButtonClose.TabIndex = 3
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(113, 60)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(221, 23)
        Me.ComboBox1.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.PeachPuff
        Me.GroupBox1.Controls.Add(Me.ButtonRenumber)
        Me.GroupBox1.Controls.Add(Me.CheckBoxChangeCurrent)
        Me.GroupBox1.Controls.Add(Me.TbNumber1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CheckBoxDaily)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(311, 130)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Renumbering Bills"
        '
        'ButtonRenumber
        '
        Me.ButtonRenumber.Location = New System.Drawing.Point(161, 77)
        Me.ButtonRenumber.Name = "ButtonRenumber"
        Me.ButtonRenumber.Size = New System.Drawing.Size(135, 23)
        Me.ButtonRenumber.TabIndex = 4
        Me.ButtonRenumber.Text = "Start Renumbering"
        Me.ButtonRenumber.UseVisualStyleBackColor = True
        '
        'CheckBoxChangeCurrent
        '
        Me.CheckBoxChangeCurrent.AutoSize = True
        Me.CheckBoxChangeCurrent.Location = New System.Drawing.Point(126, 19)
        Me.CheckBoxChangeCurrent.Name = "CheckBoxChangeCurrent"
        Me.CheckBoxChangeCurrent.Size = New System.Drawing.Size(134, 19)
        Me.CheckBoxChangeCurrent.TabIndex = 3
        Me.CheckBoxChangeCurrent.Text = "Change the Current"
        Me.CheckBoxChangeCurrent.UseVisualStyleBackColor = True
        '
        'TbNumber1
        '
        Me.TbNumber1.DecLen = CType(0, Short)
        Me.TbNumber1.Location = New System.Drawing.Point(135, 50)
        Me.TbNumber1.Name = "TbNumber1"
        Me.TbNumber1.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TbNumber1.Onchanged = False
        Me.TbNumber1.Size = New System.Drawing.Size(62, 21)
        Me.TbNumber1.TabIndex = 2
        Me.TbNumber1.Text = "1"
        Me.TbNumber1.TextCase = JalroDex.TBNUmber.TextCase1.AUTO
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Start From (Number)"
        '
        'CheckBoxDaily
        '
        Me.CheckBoxDaily.AutoSize = True
        Me.CheckBoxDaily.Location = New System.Drawing.Point(6, 19)
        Me.CheckBoxDaily.Name = "CheckBoxDaily"
        Me.CheckBoxDaily.Size = New System.Drawing.Size(118, 19)
        Me.CheckBoxDaily.TabIndex = 0
        Me.CheckBoxDaily.Text = "Daily Numbering"
        Me.CheckBoxDaily.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Khaki
        Me.GroupBox2.Controls.Add(Me.ButtonDelete)
        Me.GroupBox2.Controls.Add(Me.CheckBoxDelRC)
        Me.GroupBox2.Location = New System.Drawing.Point(23, 225)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(311, 132)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Deletion of Complementary Sales"
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(161, 79)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(135, 23)
        Me.ButtonDelete.TabIndex = 5
        Me.ButtonDelete.Text = "Start Deletion"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'CheckBoxDelRC
        '
        Me.CheckBoxDelRC.Location = New System.Drawing.Point(12, 44)
        Me.CheckBoxDelRC.Name = "CheckBoxDelRC"
        Me.CheckBoxDelRC.Size = New System.Drawing.Size(284, 17)
        Me.CheckBoxDelRC.TabIndex = 1
        Me.CheckBoxDelRC.Text = "Delete Room Complementary Also"
        Me.CheckBoxDelRC.UseVisualStyleBackColor = True
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(329, 33)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(196, 51)
        Me.ActiveDPNet1.TabIndex = 4
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Yellow
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(769, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 373)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(25, 542)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(232, 25)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Batch Posting (For JalleLin USE)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(243, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 22)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Service A"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(234, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 22)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Service B"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxOutletsB
        '
        Me.ComboBoxOutletsB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxOutletsB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutletsB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutletsB.FormattingEnabled = True
        Me.ComboBoxOutletsB.Location = New System.Drawing.Point(105, 60)
        Me.ComboBoxOutletsB.Name = "ComboBoxOutletsB"
        Me.ComboBoxOutletsB.Size = New System.Drawing.Size(221, 23)
        Me.ComboBoxOutletsB.TabIndex = 12
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.YellowGreen
        Me.GroupBox4.Controls.Add(Me.ButtonRenumberB)
        Me.GroupBox4.Controls.Add(Me.CheckBoxChangeCurrentB)
        Me.GroupBox4.Controls.Add(Me.TBNumberB)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.CheckBoxDailyB)
        Me.GroupBox4.Location = New System.Drawing.Point(15, 89)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(311, 130)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Renumbering Bills"
        '
        'ButtonRenumberB
        '
        Me.ButtonRenumberB.Location = New System.Drawing.Point(161, 77)
        Me.ButtonRenumberB.Name = "ButtonRenumberB"
        Me.ButtonRenumberB.Size = New System.Drawing.Size(135, 23)
        Me.ButtonRenumberB.TabIndex = 4
        Me.ButtonRenumberB.Text = "Start Renumbering"
        Me.ButtonRenumberB.UseVisualStyleBackColor = True
        '
        'CheckBoxChangeCurrentB
        '
        Me.CheckBoxChangeCurrentB.AutoSize = True
        Me.CheckBoxChangeCurrentB.Location = New System.Drawing.Point(126, 19)
        Me.CheckBoxChangeCurrentB.Name = "CheckBoxChangeCurrentB"
        Me.CheckBoxChangeCurrentB.Size = New System.Drawing.Size(134, 19)
        Me.CheckBoxChangeCurrentB.TabIndex = 3
        Me.CheckBoxChangeCurrentB.Text = "Change the Current"
        Me.CheckBoxChangeCurrentB.UseVisualStyleBackColor = True
        '
        'TBNumberB
        '
        Me.TBNumberB.DecLen = CType(0, Short)
        Me.TBNumberB.Location = New System.Drawing.Point(135, 50)
        Me.TBNumberB.Name = "TBNumberB"
        Me.TBNumberB.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBNumberB.Onchanged = False
        Me.TBNumberB.Size = New System.Drawing.Size(62, 21)
        Me.TBNumberB.TabIndex = 2
        Me.TBNumberB.Text = "1"
        Me.TBNumberB.TextCase = JalroDex.TBNUmber.TextCase1.AUTO
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Start From (Number)"
        '
        'CheckBoxDailyB
        '
        Me.CheckBoxDailyB.AutoSize = True
        Me.CheckBoxDailyB.Location = New System.Drawing.Point(6, 19)
        Me.CheckBoxDailyB.Name = "CheckBoxDailyB"
        Me.CheckBoxDailyB.Size = New System.Drawing.Size(118, 19)
        Me.CheckBoxDailyB.TabIndex = 0
        Me.CheckBoxDailyB.Text = "Daily Numbering"
        Me.CheckBoxDailyB.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(61, 102)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.LavenderBlush
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.FloralWhite
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ComboBoxOutletsB)
        Me.SplitContainer1.Size = New System.Drawing.Size(702, 406)
        Me.SplitContainer1.SplitterDistance = 357
        Me.SplitContainer1.TabIndex = 14
        '
        'Frm_KitRenumbering
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.PapayaWhip
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Frm_KitRenumbering"
        Me.Text = "Service A - Bill Renumbering"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRenumber As System.Windows.Forms.Button
    Friend WithEvents CheckBoxChangeCurrent As System.Windows.Forms.CheckBox
    Friend WithEvents TbNumber1 As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxDaily As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents CheckBoxDelRC As System.Windows.Forms.CheckBox
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutletsB As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRenumberB As System.Windows.Forms.Button
    Friend WithEvents CheckBoxChangeCurrentB As System.Windows.Forms.CheckBox
    Friend WithEvents TBNumberB As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxDailyB As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
