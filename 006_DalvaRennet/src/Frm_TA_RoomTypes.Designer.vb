<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TA_RoomTypes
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
        Me.LabelHotel = New System.Windows.Forms.Label
        Me.CB_Hotel = New System.Windows.Forms.ComboBox
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.LabelRoomType = New System.Windows.Forms.Label
        Me.TBRoomType = New JalroDex.TBNUmber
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
        'LabelHotel
        '
        Me.LabelHotel.AutoSize = True
        Me.LabelHotel.Location = New System.Drawing.Point(12, 71)
        Me.LabelHotel.Name = "LabelHotel"
        Me.LabelHotel.Size = New System.Drawing.Size(90, 13)
        Me.LabelHotel.Text = "Hotel"
        '
        'CB_Hotel
        '
        Me.CB_Hotel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Hotel.FormattingEnabled = True
        Me.CB_Hotel.Location = New System.Drawing.Point(110, 68)
        Me.CB_Hotel.Name = "CB_Hotel"
        Me.CB_Hotel.Size = New System.Drawing.Size(300, 21)
        Me.CB_Hotel.TabIndex = 2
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
        Me.DGV1.Location = New System.Drawing.Point(12, 98)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(420, 250)
        Me.DGV1.TabIndex = 3
        '
        'LabelRoomType
        '
        Me.LabelRoomType.AutoSize = True
        Me.LabelRoomType.Location = New System.Drawing.Point(12, 361)
        Me.LabelRoomType.Name = "LabelRoomType"
        Me.LabelRoomType.Size = New System.Drawing.Size(90, 13)
        Me.LabelRoomType.Text = "Room Type"
        '
        'TBRoomType
        '
        Me.TBRoomType.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBRoomType.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBRoomType.MaxLength = 100
        Me.TBRoomType.Location = New System.Drawing.Point(110, 358)
        Me.TBRoomType.Name = "TBRoomType"
        Me.TBRoomType.Size = New System.Drawing.Size(300, 20)
        Me.TBRoomType.TabIndex = 4
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(110, 388)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(79, 30)
        Me.ButtonNew.TabIndex = 5
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(195, 388)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(79, 30)
        Me.ButtonSave.TabIndex = 6
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(280, 388)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(79, 30)
        Me.ButtonDelete.TabIndex = 7
        Me.ButtonDelete.Text = "&Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(365, 388)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 30)
        Me.ButtonExit.TabIndex = 8
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Frm_TA_RoomTypes
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(444, 430)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.TBRoomType)
        Me.Controls.Add(Me.LabelRoomType)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.CB_Hotel)
        Me.Controls.Add(Me.LabelHotel)
        Me.Controls.Add(Me.CB_City)
        Me.Controls.Add(Me.LabelCity)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.LabelOutlet)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TA_RoomTypes"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting Roomtype in Hotels"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelOutlet As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents CB_City As System.Windows.Forms.ComboBox
    Friend WithEvents LabelHotel As System.Windows.Forms.Label
    Friend WithEvents CB_Hotel As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents LabelRoomType As System.Windows.Forms.Label
    Friend WithEvents TBRoomType As JalroDex.TBNUmber
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
