<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TeleDir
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TeleDir))
        Me.Btn_Exit = New System.Windows.Forms.Button()
        Me.BT_Cancel = New System.Windows.Forms.Button()
        Me.BT_Save = New System.Windows.Forms.Button()
        Me.BT_New = New System.Windows.Forms.Button()
        Me.BT_Update = New System.Windows.Forms.Button()
        Me.BT_Edit = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonSearch = New System.Windows.Forms.Button()
        Me.ButtonReset = New System.Windows.Forms.Button()
        Me.PbList1 = New JalroDex.PBList()
        Me.TBS = New JalroDex.TBNUmber()
        Me.TbNumber7 = New JalroDex.TBNUmber()
        Me.TbNumber6 = New JalroDex.TBNUmber()
        Me.TbNumber5 = New JalroDex.TBNUmber()
        Me.TbNumber4 = New JalroDex.TBNUmber()
        Me.TbNumber3 = New JalroDex.TBNUmber()
        Me.TbNumber2 = New JalroDex.TBNUmber()
        Me.TbNumber1 = New JalroDex.TBNUmber()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Btn_Exit
        '
        Me.Btn_Exit.Location = New System.Drawing.Point(919, 578)
        Me.Btn_Exit.Name = "Btn_Exit"
        Me.Btn_Exit.Size = New System.Drawing.Size(71, 24)
        Me.Btn_Exit.TabIndex = 15
        Me.Btn_Exit.Text = "&Exit"
        Me.Btn_Exit.UseVisualStyleBackColor = True
        '
        'BT_Cancel
        '
        Me.BT_Cancel.Location = New System.Drawing.Point(844, 460)
        Me.BT_Cancel.Name = "BT_Cancel"
        Me.BT_Cancel.Size = New System.Drawing.Size(66, 24)
        Me.BT_Cancel.TabIndex = 14
        Me.BT_Cancel.Text = "&Cancel"
        '
        'BT_Save
        '
        Me.BT_Save.Enabled = False
        Me.BT_Save.Location = New System.Drawing.Point(751, 460)
        Me.BT_Save.Name = "BT_Save"
        Me.BT_Save.Size = New System.Drawing.Size(66, 24)
        Me.BT_Save.TabIndex = 13
        Me.BT_Save.Text = "&Save"
        '
        'BT_New
        '
        Me.BT_New.Location = New System.Drawing.Point(679, 460)
        Me.BT_New.Name = "BT_New"
        Me.BT_New.Size = New System.Drawing.Size(66, 24)
        Me.BT_New.TabIndex = 12
        Me.BT_New.Text = "&New"
        '
        'BT_Update
        '
        Me.BT_Update.Enabled = False
        Me.BT_Update.Location = New System.Drawing.Point(562, 460)
        Me.BT_Update.Name = "BT_Update"
        Me.BT_Update.Size = New System.Drawing.Size(66, 24)
        Me.BT_Update.TabIndex = 11
        Me.BT_Update.Text = "&Update"
        '
        'BT_Edit
        '
        Me.BT_Edit.Location = New System.Drawing.Point(490, 460)
        Me.BT_Edit.Name = "BT_Edit"
        Me.BT_Edit.Size = New System.Drawing.Size(66, 24)
        Me.BT_Edit.TabIndex = 10
        Me.BT_Edit.Text = "&Edit"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(478, 199)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 15)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Name"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(478, 225)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 15)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Address"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(478, 277)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 15)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "City"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(478, 303)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 15)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "Phone Number"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(478, 329)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 15)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Phone Number"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(478, 355)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 15)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "e-mail Address"
        '
        'ButtonSearch
        '
        Me.ButtonSearch.Location = New System.Drawing.Point(708, 497)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(58, 24)
        Me.ButtonSearch.TabIndex = 51
        Me.ButtonSearch.Text = "&Search"
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'ButtonReset
        '
        Me.ButtonReset.Location = New System.Drawing.Point(772, 497)
        Me.ButtonReset.Name = "ButtonReset"
        Me.ButtonReset.Size = New System.Drawing.Size(58, 24)
        Me.ButtonReset.TabIndex = 52
        Me.ButtonReset.Text = "&Reset"
        Me.ButtonReset.UseVisualStyleBackColor = True
        '
        'PbList1
        '
        Me.PbList1.BackColor = System.Drawing.Color.Maroon
        Me.PbList1.CNSTR = Nothing
        Me.PbList1.DPMember = Nothing
        Me.PbList1.ListItemsCount = 24
        Me.PbList1.Location = New System.Drawing.Point(153, 129)
        Me.PbList1.Name = "PbList1"
        Me.PbList1.Size = New System.Drawing.Size(319, 389)
        Me.PbList1.SQL = Nothing
        Me.PbList1.TabIndex = 53
        Me.PbList1.VALMember = Nothing
        '
        'TBS
        '
        Me.TBS.DecLen = CType(0, Short)
        Me.TBS.Location = New System.Drawing.Point(492, 497)
        Me.TBS.Name = "TBS"
        Me.TBS.NumOnly = JalroDex.TBNUmber.Numonly1.[False]
        Me.TBS.Onchanged = False
        Me.TBS.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBS.Size = New System.Drawing.Size(210, 21)
        Me.TBS.TabIndex = 50
        Me.TBS.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber7
        '
        Me.TbNumber7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber7.DecLen = CType(0, Short)
        Me.TbNumber7.Location = New System.Drawing.Point(571, 352)
        Me.TbNumber7.MaxLength = 500
        Me.TbNumber7.Name = "TbNumber7"
        Me.TbNumber7.NumOnly = JalroDex.TBNUmber.Numonly1.[False]
        Me.TbNumber7.Onchanged = False
        Me.TbNumber7.ReadOnly = True
        Me.TbNumber7.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber7.Size = New System.Drawing.Size(433, 21)
        Me.TbNumber7.TabIndex = 49
        Me.TbNumber7.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber6
        '
        Me.TbNumber6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber6.DecLen = CType(0, Short)
        Me.TbNumber6.Location = New System.Drawing.Point(571, 326)
        Me.TbNumber6.MaxLength = 50
        Me.TbNumber6.Name = "TbNumber6"
        Me.TbNumber6.NumOnly = JalroDex.TBNUmber.Numonly1.[False]
        Me.TbNumber6.Onchanged = False
        Me.TbNumber6.ReadOnly = True
        Me.TbNumber6.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber6.Size = New System.Drawing.Size(264, 21)
        Me.TbNumber6.TabIndex = 48
        Me.TbNumber6.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber5
        '
        Me.TbNumber5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber5.DecLen = CType(0, Short)
        Me.TbNumber5.Location = New System.Drawing.Point(571, 300)
        Me.TbNumber5.MaxLength = 50
        Me.TbNumber5.Name = "TbNumber5"
        Me.TbNumber5.NumOnly = JalroDex.TBNUmber.Numonly1.[False]
        Me.TbNumber5.Onchanged = False
        Me.TbNumber5.ReadOnly = True
        Me.TbNumber5.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber5.Size = New System.Drawing.Size(264, 21)
        Me.TbNumber5.TabIndex = 47
        Me.TbNumber5.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber4
        '
        Me.TbNumber4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber4.DecLen = CType(0, Short)
        Me.TbNumber4.Location = New System.Drawing.Point(571, 274)
        Me.TbNumber4.MaxLength = 50
        Me.TbNumber4.Name = "TbNumber4"
        Me.TbNumber4.NumOnly = JalroDex.TBNUmber.Numonly1.[False]
        Me.TbNumber4.Onchanged = False
        Me.TbNumber4.ReadOnly = True
        Me.TbNumber4.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber4.Size = New System.Drawing.Size(264, 21)
        Me.TbNumber4.TabIndex = 46
        Me.TbNumber4.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber3
        '
        Me.TbNumber3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber3.DecLen = CType(0, Short)
        Me.TbNumber3.Location = New System.Drawing.Point(571, 248)
        Me.TbNumber3.MaxLength = 50
        Me.TbNumber3.Name = "TbNumber3"
        Me.TbNumber3.NumOnly = JalroDex.TBNUmber.Numonly1.[False]
        Me.TbNumber3.Onchanged = False
        Me.TbNumber3.ReadOnly = True
        Me.TbNumber3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber3.Size = New System.Drawing.Size(264, 21)
        Me.TbNumber3.TabIndex = 45
        Me.TbNumber3.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber2
        '
        Me.TbNumber2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2.DecLen = CType(0, Short)
        Me.TbNumber2.Location = New System.Drawing.Point(571, 222)
        Me.TbNumber2.MaxLength = 50
        Me.TbNumber2.Name = "TbNumber2"
        Me.TbNumber2.NumOnly = JalroDex.TBNUmber.Numonly1.[False]
        Me.TbNumber2.Onchanged = False
        Me.TbNumber2.ReadOnly = True
        Me.TbNumber2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber2.Size = New System.Drawing.Size(264, 21)
        Me.TbNumber2.TabIndex = 44
        Me.TbNumber2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'TbNumber1
        '
        Me.TbNumber1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber1.DecLen = CType(0, Short)
        Me.TbNumber1.Location = New System.Drawing.Point(571, 193)
        Me.TbNumber1.MaxLength = 50
        Me.TbNumber1.Name = "TbNumber1"
        Me.TbNumber1.NumOnly = JalroDex.TBNUmber.Numonly1.[False]
        Me.TbNumber1.Onchanged = False
        Me.TbNumber1.ReadOnly = True
        Me.TbNumber1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TbNumber1.Size = New System.Drawing.Size(264, 21)
        Me.TbNumber1.TabIndex = 43
        Me.TbNumber1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(924, 460)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(66, 24)
        Me.ButtonDelete.TabIndex = 54
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.Visible = False
        '
        'Frm_TeleDir
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.PbList1)
        Me.Controls.Add(Me.ButtonReset)
        Me.Controls.Add(Me.ButtonSearch)
        Me.Controls.Add(Me.TBS)
        Me.Controls.Add(Me.TbNumber7)
        Me.Controls.Add(Me.TbNumber6)
        Me.Controls.Add(Me.TbNumber5)
        Me.Controls.Add(Me.TbNumber4)
        Me.Controls.Add(Me.TbNumber3)
        Me.Controls.Add(Me.TbNumber2)
        Me.Controls.Add(Me.TbNumber1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.BT_Cancel)
        Me.Controls.Add(Me.BT_Save)
        Me.Controls.Add(Me.BT_New)
        Me.Controls.Add(Me.BT_Update)
        Me.Controls.Add(Me.BT_Edit)
        Me.Controls.Add(Me.Btn_Exit)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TeleDir"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Telephone Index"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Exit As System.Windows.Forms.Button
    Friend WithEvents BT_Cancel As System.Windows.Forms.Button
    Friend WithEvents BT_Save As System.Windows.Forms.Button
    Friend WithEvents BT_New As System.Windows.Forms.Button
    Friend WithEvents BT_Update As System.Windows.Forms.Button
    Friend WithEvents BT_Edit As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TbNumber1 As JalroDex.TBNUmber
    Friend WithEvents TbNumber2 As JalroDex.TBNUmber
    Friend WithEvents TbNumber3 As JalroDex.TBNUmber
    Friend WithEvents TbNumber4 As JalroDex.TBNUmber
    Friend WithEvents TbNumber5 As JalroDex.TBNUmber
    Friend WithEvents TbNumber6 As JalroDex.TBNUmber
    Friend WithEvents TbNumber7 As JalroDex.TBNUmber
    Friend WithEvents TBS As JalroDex.TBNUmber
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents PbList1 As JalroDex.PBList
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
End Class
