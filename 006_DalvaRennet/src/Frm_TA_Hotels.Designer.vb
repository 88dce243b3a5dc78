<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TA_Hotels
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
        Me.LabelOutlet = New System.Windows.Forms.Label
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox
        Me.LabelCity = New System.Windows.Forms.Label
        Me.CB_City = New System.Windows.Forms.ComboBox
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.LabelHotelName = New System.Windows.Forms.Label
        Me.TBHotelName = New JalroDex.TBNUmber
        Me.LabelAdd1 = New System.Windows.Forms.Label
        Me.TBAdd1 = New JalroDex.TBNUmber
        Me.TBAdd2 = New JalroDex.TBNUmber
        Me.TBAdd3 = New JalroDex.TBNUmber
        Me.CheckBoxTA = New System.Windows.Forms.CheckBox
        Me.ComboBoxTA = New System.Windows.Forms.ComboBox
        Me.ButtonNew = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelOutlet
        '
        Me.LabelOutlet.AutoSize = True
        Me.LabelOutlet.Location = New System.Drawing.Point(12, 15)
        Me.LabelOutlet.Name = "LabelOutlet"
        Me.LabelOutlet.Size = New System.Drawing.Size(90, 13)
        Me.LabelOutlet.Text = "Outlet"
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.FormattingEnabled = True
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(110, 12)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(300, 21)
        Me.ComboBoxOutlet.TabIndex = 0
        '
        'LabelCity
        '
        Me.LabelCity.AutoSize = True
        Me.LabelCity.Location = New System.Drawing.Point(12, 43)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(90, 13)
        Me.LabelCity.Text = "City"
        '
        'CB_City
        '
        Me.CB_City.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_City.FormattingEnabled = True
        Me.CB_City.Location = New System.Drawing.Point(110, 40)
        Me.CB_City.Name = "CB_City"
        Me.CB_City.Size = New System.Drawing.Size(300, 21)
        Me.CB_City.TabIndex = 1
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.MultiSelect = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(12, 70)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(700, 280)
        Me.DGV1.TabIndex = 2
        '
        'LabelHotelName
        '
        Me.LabelHotelName.AutoSize = True
        Me.LabelHotelName.Location = New System.Drawing.Point(12, 363)
        Me.LabelHotelName.Name = "LabelHotelName"
        Me.LabelHotelName.Size = New System.Drawing.Size(90, 13)
        Me.LabelHotelName.Text = "Hotel Name"
        '
        'TBHotelName
        '
        Me.TBHotelName.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBHotelName.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBHotelName.MaxLength = 100
        Me.TBHotelName.Location = New System.Drawing.Point(110, 360)
        Me.TBHotelName.Name = "TBHotelName"
        Me.TBHotelName.Size = New System.Drawing.Size(300, 20)
        Me.TBHotelName.TabIndex = 3
        '
        'LabelAdd1
        '
        Me.LabelAdd1.AutoSize = True
        Me.LabelAdd1.Location = New System.Drawing.Point(12, 389)
        Me.LabelAdd1.Name = "LabelAdd1"
        Me.LabelAdd1.Size = New System.Drawing.Size(90, 13)
        Me.LabelAdd1.Text = "Address"
        '
        'TBAdd1
        '
        Me.TBAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBAdd1.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBAdd1.MaxLength = 100
        Me.TBAdd1.Location = New System.Drawing.Point(110, 386)
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.Size = New System.Drawing.Size(300, 20)
        Me.TBAdd1.TabIndex = 4
        '
        'TBAdd2
        '
        Me.TBAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBAdd2.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBAdd2.MaxLength = 100
        Me.TBAdd2.Location = New System.Drawing.Point(110, 412)
        Me.TBAdd2.Name = "TBAdd2"
        Me.TBAdd2.Size = New System.Drawing.Size(300, 20)
        Me.TBAdd2.TabIndex = 5
        '
        'TBAdd3
        '
        Me.TBAdd3.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBAdd3.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBAdd3.MaxLength = 100
        Me.TBAdd3.Location = New System.Drawing.Point(110, 438)
        Me.TBAdd3.Name = "TBAdd3"
        Me.TBAdd3.Size = New System.Drawing.Size(300, 20)
        Me.TBAdd3.TabIndex = 6
        '
        'CheckBoxTA
        '
        Me.CheckBoxTA.AutoSize = True
        Me.CheckBoxTA.Location = New System.Drawing.Point(110, 466)
        Me.CheckBoxTA.Name = "CheckBoxTA"
        Me.CheckBoxTA.Size = New System.Drawing.Size(150, 17)
        Me.CheckBoxTA.TabIndex = 7
        Me.CheckBoxTA.Text = "Travel Agent's Hotel"
        Me.CheckBoxTA.UseVisualStyleBackColor = True
        '
        'ComboBoxTA
        '
        Me.ComboBoxTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTA.FormattingEnabled = True
        Me.ComboBoxTA.Location = New System.Drawing.Point(270, 464)
        Me.ComboBoxTA.Name = "ComboBoxTA"
        Me.ComboBoxTA.Size = New System.Drawing.Size(300, 21)
        Me.ComboBoxTA.TabIndex = 8
        Me.ComboBoxTA.Visible = False
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(110, 496)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(79, 30)
        Me.ButtonNew.TabIndex = 9
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(195, 496)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(79, 30)
        Me.ButtonSave.TabIndex = 10
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(280, 496)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(79, 30)
        Me.ButtonDelete.TabIndex = 11
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(365, 496)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 30)
        Me.ButtonExit.TabIndex = 12
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Frm_TA_Hotels
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(724, 540)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.ComboBoxTA)
        Me.Controls.Add(Me.CheckBoxTA)
        Me.Controls.Add(Me.TBAdd3)
        Me.Controls.Add(Me.TBAdd2)
        Me.Controls.Add(Me.TBAdd1)
        Me.Controls.Add(Me.LabelAdd1)
        Me.Controls.Add(Me.TBHotelName)
        Me.Controls.Add(Me.LabelHotelName)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.CB_City)
        Me.Controls.Add(Me.LabelCity)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.LabelOutlet)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TA_Hotels"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hotel Master"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelOutlet As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents CB_City As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents LabelHotelName As System.Windows.Forms.Label
    Friend WithEvents TBHotelName As JalroDex.TBNUmber
    Friend WithEvents LabelAdd1 As System.Windows.Forms.Label
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents TBAdd2 As JalroDex.TBNUmber
    Friend WithEvents TBAdd3 As JalroDex.TBNUmber
    Friend WithEvents CheckBoxTA As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxTA As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
