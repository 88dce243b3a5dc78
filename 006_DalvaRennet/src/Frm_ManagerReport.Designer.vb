<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ManagerReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ManagerReport))
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ComboBoxChannels = New System.Windows.Forms.ComboBox()
        Me.CheckBoxAllOutlets = New System.Windows.Forms.CheckBox()
        Me.ComboBoxOutlets = New System.Windows.Forms.ComboBox()
        Me.ComboBoxStore = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBGeneral = New System.Windows.Forms.RadioButton()
        Me.RBRoom = New System.Windows.Forms.RadioButton()
        Me.RBOnlyComp = New System.Windows.Forms.RadioButton()
        Me.RBExclude = New System.Windows.Forms.RadioButton()
        Me.RBInclude = New System.Windows.Forms.RadioButton()
        Me.ButtonRetrieve = New System.Windows.Forms.Button()
        Me.CheckBoxSuppressItemwise = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ButtonEmail = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBEMail = New JalroDex.TBNUmber()
        Me.CRV1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.ComboBoxModes = New System.Windows.Forms.ComboBox()
        Me.CheckBoxModes = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(917, 557)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 30)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ComboBoxChannels
        '
        Me.ComboBoxChannels.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxChannels.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxChannels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxChannels.FormattingEnabled = True
        Me.ComboBoxChannels.Location = New System.Drawing.Point(814, 65)
        Me.ComboBoxChannels.Name = "ComboBoxChannels"
        Me.ComboBoxChannels.Size = New System.Drawing.Size(190, 21)
        Me.ComboBoxChannels.TabIndex = 2
        '
        'CheckBoxAllOutlets
        '
        Me.CheckBoxAllOutlets.AutoSize = True
        Me.CheckBoxAllOutlets.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxAllOutlets.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxAllOutlets.Checked = True
        Me.CheckBoxAllOutlets.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAllOutlets.Location = New System.Drawing.Point(931, 90)
        Me.CheckBoxAllOutlets.Name = "CheckBoxAllOutlets"
        Me.CheckBoxAllOutlets.Size = New System.Drawing.Size(73, 17)
        Me.CheckBoxAllOutlets.TabIndex = 3
        Me.CheckBoxAllOutlets.Text = "All Outlets"
        Me.CheckBoxAllOutlets.UseVisualStyleBackColor = False
        '
        'ComboBoxOutlets
        '
        Me.ComboBoxOutlets.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxOutlets.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOutlets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlets.FormattingEnabled = True
        Me.ComboBoxOutlets.Location = New System.Drawing.Point(814, 107)
        Me.ComboBoxOutlets.Name = "ComboBoxOutlets"
        Me.ComboBoxOutlets.Size = New System.Drawing.Size(190, 21)
        Me.ComboBoxOutlets.TabIndex = 4
        Me.ComboBoxOutlets.Visible = False
        '
        'ComboBoxStore
        '
        Me.ComboBoxStore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxStore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStore.FormattingEnabled = True
        Me.ComboBoxStore.Location = New System.Drawing.Point(815, 191)
        Me.ComboBoxStore.Name = "ComboBoxStore"
        Me.ComboBoxStore.Size = New System.Drawing.Size(190, 21)
        Me.ComboBoxStore.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.RBGeneral)
        Me.GroupBox1.Controls.Add(Me.RBRoom)
        Me.GroupBox1.Controls.Add(Me.RBOnlyComp)
        Me.GroupBox1.Controls.Add(Me.RBExclude)
        Me.GroupBox1.Controls.Add(Me.RBInclude)
        Me.GroupBox1.Location = New System.Drawing.Point(814, 227)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(189, 138)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Complementory Filter Options"
        '
        'RBGeneral
        '
        Me.RBGeneral.AutoSize = True
        Me.RBGeneral.BackColor = System.Drawing.Color.Transparent
        Me.RBGeneral.Location = New System.Drawing.Point(13, 113)
        Me.RBGeneral.Name = "RBGeneral"
        Me.RBGeneral.Size = New System.Drawing.Size(137, 17)
        Me.RBGeneral.TabIndex = 4
        Me.RBGeneral.TabStop = True
        Me.RBGeneral.Text = "General Complementary"
        Me.RBGeneral.UseVisualStyleBackColor = False
        '
        'RBRoom
        '
        Me.RBRoom.AutoSize = True
        Me.RBRoom.BackColor = System.Drawing.Color.Transparent
        Me.RBRoom.Location = New System.Drawing.Point(13, 90)
        Me.RBRoom.Name = "RBRoom"
        Me.RBRoom.Size = New System.Drawing.Size(128, 17)
        Me.RBRoom.TabIndex = 3
        Me.RBRoom.TabStop = True
        Me.RBRoom.Text = "Room Complementary"
        Me.RBRoom.UseVisualStyleBackColor = False
        '
        'RBOnlyComp
        '
        Me.RBOnlyComp.AutoSize = True
        Me.RBOnlyComp.BackColor = System.Drawing.Color.Transparent
        Me.RBOnlyComp.Location = New System.Drawing.Point(13, 67)
        Me.RBOnlyComp.Name = "RBOnlyComp"
        Me.RBOnlyComp.Size = New System.Drawing.Size(121, 17)
        Me.RBOnlyComp.TabIndex = 2
        Me.RBOnlyComp.TabStop = True
        Me.RBOnlyComp.Text = "Only Complementary"
        Me.RBOnlyComp.UseVisualStyleBackColor = False
        '
        'RBExclude
        '
        Me.RBExclude.AutoSize = True
        Me.RBExclude.BackColor = System.Drawing.Color.Transparent
        Me.RBExclude.Location = New System.Drawing.Point(13, 44)
        Me.RBExclude.Name = "RBExclude"
        Me.RBExclude.Size = New System.Drawing.Size(138, 17)
        Me.RBExclude.TabIndex = 1
        Me.RBExclude.TabStop = True
        Me.RBExclude.Text = "Exclude Complementary"
        Me.RBExclude.UseVisualStyleBackColor = False
        '
        'RBInclude
        '
        Me.RBInclude.AutoSize = True
        Me.RBInclude.BackColor = System.Drawing.Color.Transparent
        Me.RBInclude.Checked = True
        Me.RBInclude.Location = New System.Drawing.Point(13, 21)
        Me.RBInclude.Name = "RBInclude"
        Me.RBInclude.Size = New System.Drawing.Size(135, 17)
        Me.RBInclude.TabIndex = 0
        Me.RBInclude.TabStop = True
        Me.RBInclude.Text = "Include Complementary"
        Me.RBInclude.UseVisualStyleBackColor = False
        '
        'ButtonRetrieve
        '
        Me.ButtonRetrieve.Location = New System.Drawing.Point(825, 394)
        Me.ButtonRetrieve.Name = "ButtonRetrieve"
        Me.ButtonRetrieve.Size = New System.Drawing.Size(181, 27)
        Me.ButtonRetrieve.TabIndex = 7
        Me.ButtonRetrieve.Text = "&Retrieve"
        Me.ButtonRetrieve.UseVisualStyleBackColor = True
        '
        'CheckBoxSuppressItemwise
        '
        Me.CheckBoxSuppressItemwise.AutoSize = True
        Me.CheckBoxSuppressItemwise.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxSuppressItemwise.Location = New System.Drawing.Point(827, 371)
        Me.CheckBoxSuppressItemwise.Name = "CheckBoxSuppressItemwise"
        Me.CheckBoxSuppressItemwise.Size = New System.Drawing.Size(114, 17)
        Me.CheckBoxSuppressItemwise.TabIndex = 8
        Me.CheckBoxSuppressItemwise.Text = "Suppress Itemwise"
        Me.CheckBoxSuppressItemwise.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.ButtonEmail)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TBEMail)
        Me.GroupBox2.Location = New System.Drawing.Point(815, 427)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(189, 130)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Send Via Email "
        '
        'ButtonEmail
        '
        Me.ButtonEmail.Location = New System.Drawing.Point(4, 71)
        Me.ButtonEmail.Name = "ButtonEmail"
        Me.ButtonEmail.Size = New System.Drawing.Size(178, 31)
        Me.ButtonEmail.TabIndex = 2
        Me.ButtonEmail.Text = "Send By E-Mail"
        Me.ButtonEmail.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 33)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter Email IDs seperated by Commas"
        '
        'TBEMail
        '
        Me.TBEMail.DecLen = CType(0, Short)
        Me.TBEMail.Location = New System.Drawing.Point(6, 52)
        Me.TBEMail.Name = "TBEMail"
        Me.TBEMail.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBEMail.Onchanged = False
        Me.TBEMail.Size = New System.Drawing.Size(175, 20)
        Me.TBEMail.TabIndex = 0
        Me.TBEMail.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'CRV1
        '
        Me.CRV1.ActiveViewIndex = -1
        Me.CRV1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRV1.EnableDrillDown = False
        Me.CRV1.Location = New System.Drawing.Point(3, 3)
        Me.CRV1.Name = "CRV1"
        Me.CRV1.ShowGroupTreeButton = False
        Me.CRV1.ShowParameterPanelButton = False
        Me.CRV1.Size = New System.Drawing.Size(805, 584)
        Me.CRV1.TabIndex = 10
        Me.CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(869, 177)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Select the Store For Costing"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(822, 532)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 22)
        Me.Label3.TabIndex = 12
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(809, 3)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(198, 56)
        Me.ActiveDPNet1.TabIndex = 1
        '
        'ComboBoxModes
        '
        Me.ComboBoxModes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxModes.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxModes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxModes.FormattingEnabled = True
        Me.ComboBoxModes.Items.AddRange(New Object() {"Cash Payment", "Room Account", "Bill Receivable", "GL Accounts", "Credit Cards", "Complementary"})
        Me.ComboBoxModes.Location = New System.Drawing.Point(815, 149)
        Me.ComboBoxModes.Name = "ComboBoxModes"
        Me.ComboBoxModes.Size = New System.Drawing.Size(190, 21)
        Me.ComboBoxModes.TabIndex = 14
        Me.ComboBoxModes.Visible = False
        '
        'CheckBoxModes
        '
        Me.CheckBoxModes.AutoSize = True
        Me.CheckBoxModes.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxModes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxModes.Checked = True
        Me.CheckBoxModes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxModes.Location = New System.Drawing.Point(888, 131)
        Me.CheckBoxModes.Name = "CheckBoxModes"
        Me.CheckBoxModes.Size = New System.Drawing.Size(116, 17)
        Me.CheckBoxModes.TabIndex = 13
        Me.CheckBoxModes.Text = "All Payment Modes"
        Me.CheckBoxModes.UseVisualStyleBackColor = False
        '
        'Frm_Cry_Rest_Grp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1008, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.ComboBoxModes)
        Me.Controls.Add(Me.CheckBoxModes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CRV1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.CheckBoxSuppressItemwise)
        Me.Controls.Add(Me.ButtonRetrieve)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ComboBoxStore)
        Me.Controls.Add(Me.ComboBoxOutlets)
        Me.Controls.Add(Me.CheckBoxAllOutlets)
        Me.Controls.Add(Me.ComboBoxChannels)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Cry_Rest_Grp"
        Me.Text = "Restaurant Manager's Report"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents ComboBoxChannels As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxAllOutlets As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxOutlets As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxStore As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRetrieve As System.Windows.Forms.Button
    Friend WithEvents CheckBoxSuppressItemwise As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonEmail As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBEMail As JalroDex.TBNUmber
    Friend WithEvents CRV1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents RBGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents RBRoom As System.Windows.Forms.RadioButton
    Friend WithEvents RBOnlyComp As System.Windows.Forms.RadioButton
    Friend WithEvents RBExclude As System.Windows.Forms.RadioButton
    Friend WithEvents RBInclude As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxModes As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxModes As System.Windows.Forms.CheckBox
End Class
