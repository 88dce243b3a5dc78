<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TTRateList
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
        Me.CBNOTA = New System.Windows.Forms.CheckBox
        Me.LabelOutlet = New System.Windows.Forms.Label
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox
        Me.LabelTA = New System.Windows.Forms.Label
        Me.ComboBoxTA = New System.Windows.Forms.ComboBox
        Me.LabelDescription = New System.Windows.Forms.Label
        Me.TBDescription = New JalroDex.TBNUmber
        Me.LabelGuest = New System.Windows.Forms.Label
        Me.LabelAgent = New System.Windows.Forms.Label
        Me.LabelBasic = New System.Windows.Forms.Label
        Me.LabelMaxKM = New System.Windows.Forms.Label
        Me.LabelMaxHrs = New System.Windows.Forms.Label
        Me.LabelPerKM = New System.Windows.Forms.Label
        Me.LabelPerHour = New System.Windows.Forms.Label
        Me.LabelBata = New System.Windows.Forms.Label
        Me.LabelMinKM = New System.Windows.Forms.Label
        Me.TBBasic = New JalroDex.TBNUmber
        Me.TBMaxKM = New JalroDex.TBNUmber
        Me.TBMaxHrs = New JalroDex.TBNUmber
        Me.TBPerKM = New JalroDex.TBNUmber
        Me.TBPerHour = New JalroDex.TBNUmber
        Me.TBBata = New JalroDex.TBNUmber
        Me.TBMinKM = New JalroDex.TBNUmber
        Me.TBBasicTA = New JalroDex.TBNUmber
        Me.TBMaxKMTA = New JalroDex.TBNUmber
        Me.TBMaxHrsTA = New JalroDex.TBNUmber
        Me.TBPerKMTA = New JalroDex.TBNUmber
        Me.TBPerHourTA = New JalroDex.TBNUmber
        Me.TBBataTA = New JalroDex.TBNUmber
        Me.TBMinKMTA = New JalroDex.TBNUmber
        Me.ButtonNew = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.DGV1 = New System.Windows.Forms.DataGridView
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBNOTA
        '
        Me.CBNOTA.AutoSize = True
        Me.CBNOTA.Location = New System.Drawing.Point(110, 12)
        Me.CBNOTA.Name = "CBNOTA"
        Me.CBNOTA.Size = New System.Drawing.Size(106, 17)
        Me.CBNOTA.TabIndex = 0
        Me.CBNOTA.Text = "No Travel Agent"
        Me.CBNOTA.UseVisualStyleBackColor = True
        '
        'LabelOutlet
        '
        Me.LabelOutlet.AutoSize = True
        Me.LabelOutlet.Location = New System.Drawing.Point(12, 38)
        Me.LabelOutlet.Name = "LabelOutlet"
        Me.LabelOutlet.Size = New System.Drawing.Size(90, 13)
        Me.LabelOutlet.Text = "Outlet"
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(110, 35)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(300, 21)
        Me.ComboBoxOutlet.TabIndex = 1
        '
        'LabelTA
        '
        Me.LabelTA.AutoSize = True
        Me.LabelTA.Location = New System.Drawing.Point(12, 65)
        Me.LabelTA.Name = "LabelTA"
        Me.LabelTA.Size = New System.Drawing.Size(90, 13)
        Me.LabelTA.Text = "Travel Agent"
        '
        'ComboBoxTA
        '
        Me.ComboBoxTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTA.FormattingEnabled = True
        Me.ComboBoxTA.Location = New System.Drawing.Point(110, 62)
        Me.ComboBoxTA.Name = "ComboBoxTA"
        Me.ComboBoxTA.Size = New System.Drawing.Size(300, 21)
        Me.ComboBoxTA.TabIndex = 2
        '
        'LabelDescription
        '
        Me.LabelDescription.AutoSize = True
        Me.LabelDescription.Location = New System.Drawing.Point(12, 92)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(90, 13)
        Me.LabelDescription.Text = "Description"
        '
        'TBDescription
        '
        Me.TBDescription.Location = New System.Drawing.Point(110, 89)
        Me.TBDescription.MaxLength = 500
        Me.TBDescription.Name = "TBDescription"
        Me.TBDescription.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBDescription.Size = New System.Drawing.Size(300, 20)
        Me.TBDescription.TabIndex = 3
        Me.TBDescription.TextCase = JalroDex.TBNUmber.TextCase1.CAPSOnly
        '
        'LabelGuest
        '
        Me.LabelGuest.AutoSize = True
        Me.LabelGuest.Location = New System.Drawing.Point(110, 118)
        Me.LabelGuest.Name = "LabelGuest"
        Me.LabelGuest.Size = New System.Drawing.Size(90, 13)
        Me.LabelGuest.Text = "Guest"
        '
        'LabelAgent
        '
        Me.LabelAgent.AutoSize = True
        Me.LabelAgent.Location = New System.Drawing.Point(220, 118)
        Me.LabelAgent.Name = "LabelAgent"
        Me.LabelAgent.Size = New System.Drawing.Size(90, 13)
        Me.LabelAgent.Text = "Travel Agent"
        '
        'LabelBasic
        '
        Me.LabelBasic.AutoSize = True
        Me.LabelBasic.Location = New System.Drawing.Point(12, 139)
        Me.LabelBasic.Name = "LabelBasic"
        Me.LabelBasic.Size = New System.Drawing.Size(90, 13)
        Me.LabelBasic.Text = "Basic Amount"
        '
        'LabelMaxKM
        '
        Me.LabelMaxKM.AutoSize = True
        Me.LabelMaxKM.Location = New System.Drawing.Point(12, 165)
        Me.LabelMaxKM.Name = "LabelMaxKM"
        Me.LabelMaxKM.Size = New System.Drawing.Size(90, 13)
        Me.LabelMaxKM.Text = "Max. KMs"
        '
        'LabelMaxHrs
        '
        Me.LabelMaxHrs.AutoSize = True
        Me.LabelMaxHrs.Location = New System.Drawing.Point(12, 191)
        Me.LabelMaxHrs.Name = "LabelMaxHrs"
        Me.LabelMaxHrs.Size = New System.Drawing.Size(90, 13)
        Me.LabelMaxHrs.Text = "Max. Hours"
        '
        'LabelPerKM
        '
        Me.LabelPerKM.AutoSize = True
        Me.LabelPerKM.Location = New System.Drawing.Point(12, 217)
        Me.LabelPerKM.Name = "LabelPerKM"
        Me.LabelPerKM.Size = New System.Drawing.Size(90, 13)
        Me.LabelPerKM.Text = "Rate per KM"
        '
        'LabelPerHour
        '
        Me.LabelPerHour.AutoSize = True
        Me.LabelPerHour.Location = New System.Drawing.Point(12, 243)
        Me.LabelPerHour.Name = "LabelPerHour"
        Me.LabelPerHour.Size = New System.Drawing.Size(90, 13)
        Me.LabelPerHour.Text = "Rate per Hour"
        '
        'LabelBata
        '
        Me.LabelBata.AutoSize = True
        Me.LabelBata.Location = New System.Drawing.Point(12, 269)
        Me.LabelBata.Name = "LabelBata"
        Me.LabelBata.Size = New System.Drawing.Size(90, 13)
        Me.LabelBata.Text = "Driver Bata"
        '
        'LabelMinKM
        '
        Me.LabelMinKM.AutoSize = True
        Me.LabelMinKM.Location = New System.Drawing.Point(12, 295)
        Me.LabelMinKM.Name = "LabelMinKM"
        Me.LabelMinKM.Size = New System.Drawing.Size(90, 13)
        Me.LabelMinKM.Text = "Min. KMs"
        '
        'TBBasic
        '
        Me.TBBasic.DecLen = CType(2, Short)
        Me.TBBasic.Location = New System.Drawing.Point(110, 136)
        Me.TBBasic.MaxLength = 16
        Me.TBBasic.Name = "TBBasic"
        Me.TBBasic.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBBasic.Size = New System.Drawing.Size(100, 20)
        Me.TBBasic.TabIndex = 4
        Me.TBBasic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBBasic.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBMaxKM
        '
        Me.TBMaxKM.DecLen = CType(2, Short)
        Me.TBMaxKM.Location = New System.Drawing.Point(110, 162)
        Me.TBMaxKM.MaxLength = 16
        Me.TBMaxKM.Name = "TBMaxKM"
        Me.TBMaxKM.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBMaxKM.Size = New System.Drawing.Size(100, 20)
        Me.TBMaxKM.TabIndex = 5
        Me.TBMaxKM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBMaxKM.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBMaxHrs
        '
        Me.TBMaxHrs.DecLen = CType(2, Short)
        Me.TBMaxHrs.Location = New System.Drawing.Point(110, 188)
        Me.TBMaxHrs.MaxLength = 16
        Me.TBMaxHrs.Name = "TBMaxHrs"
        Me.TBMaxHrs.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBMaxHrs.Size = New System.Drawing.Size(100, 20)
        Me.TBMaxHrs.TabIndex = 6
        Me.TBMaxHrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBMaxHrs.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBPerKM
        '
        Me.TBPerKM.DecLen = CType(2, Short)
        Me.TBPerKM.Location = New System.Drawing.Point(110, 214)
        Me.TBPerKM.MaxLength = 16
        Me.TBPerKM.Name = "TBPerKM"
        Me.TBPerKM.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBPerKM.Size = New System.Drawing.Size(100, 20)
        Me.TBPerKM.TabIndex = 7
        Me.TBPerKM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBPerKM.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBPerHour
        '
        Me.TBPerHour.DecLen = CType(2, Short)
        Me.TBPerHour.Location = New System.Drawing.Point(110, 240)
        Me.TBPerHour.MaxLength = 16
        Me.TBPerHour.Name = "TBPerHour"
        Me.TBPerHour.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBPerHour.Size = New System.Drawing.Size(100, 20)
        Me.TBPerHour.TabIndex = 8
        Me.TBPerHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBPerHour.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBBata
        '
        Me.TBBata.DecLen = CType(2, Short)
        Me.TBBata.Location = New System.Drawing.Point(110, 266)
        Me.TBBata.MaxLength = 16
        Me.TBBata.Name = "TBBata"
        Me.TBBata.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBBata.Size = New System.Drawing.Size(100, 20)
        Me.TBBata.TabIndex = 9
        Me.TBBata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBBata.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBMinKM
        '
        Me.TBMinKM.DecLen = CType(2, Short)
        Me.TBMinKM.Location = New System.Drawing.Point(110, 292)
        Me.TBMinKM.MaxLength = 16
        Me.TBMinKM.Name = "TBMinKM"
        Me.TBMinKM.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBMinKM.Size = New System.Drawing.Size(100, 20)
        Me.TBMinKM.TabIndex = 10
        Me.TBMinKM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBMinKM.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBBasicTA
        '
        Me.TBBasicTA.DecLen = CType(2, Short)
        Me.TBBasicTA.Location = New System.Drawing.Point(220, 136)
        Me.TBBasicTA.MaxLength = 16
        Me.TBBasicTA.Name = "TBBasicTA"
        Me.TBBasicTA.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBBasicTA.Size = New System.Drawing.Size(100, 20)
        Me.TBBasicTA.TabIndex = 11
        Me.TBBasicTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBBasicTA.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBMaxKMTA
        '
        Me.TBMaxKMTA.DecLen = CType(2, Short)
        Me.TBMaxKMTA.Location = New System.Drawing.Point(220, 162)
        Me.TBMaxKMTA.MaxLength = 16
        Me.TBMaxKMTA.Name = "TBMaxKMTA"
        Me.TBMaxKMTA.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBMaxKMTA.Size = New System.Drawing.Size(100, 20)
        Me.TBMaxKMTA.TabIndex = 12
        Me.TBMaxKMTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBMaxKMTA.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBMaxHrsTA
        '
        Me.TBMaxHrsTA.DecLen = CType(2, Short)
        Me.TBMaxHrsTA.Location = New System.Drawing.Point(220, 188)
        Me.TBMaxHrsTA.MaxLength = 16
        Me.TBMaxHrsTA.Name = "TBMaxHrsTA"
        Me.TBMaxHrsTA.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBMaxHrsTA.Size = New System.Drawing.Size(100, 20)
        Me.TBMaxHrsTA.TabIndex = 13
        Me.TBMaxHrsTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBMaxHrsTA.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBPerKMTA
        '
        Me.TBPerKMTA.DecLen = CType(2, Short)
        Me.TBPerKMTA.Location = New System.Drawing.Point(220, 214)
        Me.TBPerKMTA.MaxLength = 16
        Me.TBPerKMTA.Name = "TBPerKMTA"
        Me.TBPerKMTA.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBPerKMTA.Size = New System.Drawing.Size(100, 20)
        Me.TBPerKMTA.TabIndex = 14
        Me.TBPerKMTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBPerKMTA.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBPerHourTA
        '
        Me.TBPerHourTA.DecLen = CType(2, Short)
        Me.TBPerHourTA.Location = New System.Drawing.Point(220, 240)
        Me.TBPerHourTA.MaxLength = 16
        Me.TBPerHourTA.Name = "TBPerHourTA"
        Me.TBPerHourTA.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBPerHourTA.Size = New System.Drawing.Size(100, 20)
        Me.TBPerHourTA.TabIndex = 15
        Me.TBPerHourTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBPerHourTA.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBBataTA
        '
        Me.TBBataTA.DecLen = CType(2, Short)
        Me.TBBataTA.Location = New System.Drawing.Point(220, 266)
        Me.TBBataTA.MaxLength = 16
        Me.TBBataTA.Name = "TBBataTA"
        Me.TBBataTA.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBBataTA.Size = New System.Drawing.Size(100, 20)
        Me.TBBataTA.TabIndex = 16
        Me.TBBataTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBBataTA.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBMinKMTA
        '
        Me.TBMinKMTA.DecLen = CType(2, Short)
        Me.TBMinKMTA.Location = New System.Drawing.Point(220, 292)
        Me.TBMinKMTA.MaxLength = 16
        Me.TBMinKMTA.Name = "TBMinKMTA"
        Me.TBMinKMTA.NumOnly = JalroDex.TBNUmber.Numonly1.NumAndDecimal
        Me.TBMinKMTA.Size = New System.Drawing.Size(100, 20)
        Me.TBMinKMTA.TabIndex = 17
        Me.TBMinKMTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TBMinKMTA.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(110, 324)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(79, 30)
        Me.ButtonNew.TabIndex = 18
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(195, 324)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(79, 30)
        Me.ButtonSave.TabIndex = 19
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(280, 324)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(79, 30)
        Me.ButtonDelete.TabIndex = 20
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(365, 324)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 30)
        Me.ButtonExit.TabIndex = 21
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(12, 364)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(760, 260)
        Me.DGV1.TabIndex = 22
        '
        'Frm_TTRateList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(784, 636)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.TBMinKMTA)
        Me.Controls.Add(Me.TBBataTA)
        Me.Controls.Add(Me.TBPerHourTA)
        Me.Controls.Add(Me.TBPerKMTA)
        Me.Controls.Add(Me.TBMaxHrsTA)
        Me.Controls.Add(Me.TBMaxKMTA)
        Me.Controls.Add(Me.TBBasicTA)
        Me.Controls.Add(Me.TBMinKM)
        Me.Controls.Add(Me.TBBata)
        Me.Controls.Add(Me.TBPerHour)
        Me.Controls.Add(Me.TBPerKM)
        Me.Controls.Add(Me.TBMaxHrs)
        Me.Controls.Add(Me.TBMaxKM)
        Me.Controls.Add(Me.TBBasic)
        Me.Controls.Add(Me.LabelMinKM)
        Me.Controls.Add(Me.LabelBata)
        Me.Controls.Add(Me.LabelPerHour)
        Me.Controls.Add(Me.LabelPerKM)
        Me.Controls.Add(Me.LabelMaxHrs)
        Me.Controls.Add(Me.LabelMaxKM)
        Me.Controls.Add(Me.LabelBasic)
        Me.Controls.Add(Me.LabelAgent)
        Me.Controls.Add(Me.LabelGuest)
        Me.Controls.Add(Me.TBDescription)
        Me.Controls.Add(Me.LabelDescription)
        Me.Controls.Add(Me.ComboBoxTA)
        Me.Controls.Add(Me.LabelTA)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.LabelOutlet)
        Me.Controls.Add(Me.CBNOTA)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TTRateList"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TT Rate List Master"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CBNOTA As System.Windows.Forms.CheckBox
    Friend WithEvents LabelOutlet As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTA As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTA As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDescription As System.Windows.Forms.Label
    Friend WithEvents TBDescription As JalroDex.TBNUmber
    Friend WithEvents LabelGuest As System.Windows.Forms.Label
    Friend WithEvents LabelAgent As System.Windows.Forms.Label
    Friend WithEvents LabelBasic As System.Windows.Forms.Label
    Friend WithEvents LabelMaxKM As System.Windows.Forms.Label
    Friend WithEvents LabelMaxHrs As System.Windows.Forms.Label
    Friend WithEvents LabelPerKM As System.Windows.Forms.Label
    Friend WithEvents LabelPerHour As System.Windows.Forms.Label
    Friend WithEvents LabelBata As System.Windows.Forms.Label
    Friend WithEvents LabelMinKM As System.Windows.Forms.Label
    Friend WithEvents TBBasic As JalroDex.TBNUmber
    Friend WithEvents TBMaxKM As JalroDex.TBNUmber
    Friend WithEvents TBMaxHrs As JalroDex.TBNUmber
    Friend WithEvents TBPerKM As JalroDex.TBNUmber
    Friend WithEvents TBPerHour As JalroDex.TBNUmber
    Friend WithEvents TBBata As JalroDex.TBNUmber
    Friend WithEvents TBMinKM As JalroDex.TBNUmber
    Friend WithEvents TBBasicTA As JalroDex.TBNUmber
    Friend WithEvents TBMaxKMTA As JalroDex.TBNUmber
    Friend WithEvents TBMaxHrsTA As JalroDex.TBNUmber
    Friend WithEvents TBPerKMTA As JalroDex.TBNUmber
    Friend WithEvents TBPerHourTA As JalroDex.TBNUmber
    Friend WithEvents TBBataTA As JalroDex.TBNUmber
    Friend WithEvents TBMinKMTA As JalroDex.TBNUmber
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
End Class
