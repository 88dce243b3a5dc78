<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ZalveviaNew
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonReset = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.DefValue = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Reset = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.g_zalvevia = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBComputerName = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.outlet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTISTART1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTISTART2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTISTART3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIW1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIW2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIW3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIW4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIW5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIW6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIW7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIRATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIAMT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_FONT7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_FONT8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_FONT9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTISTART4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_FONT10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_SHANTIW8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(832, 502)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(107, 38)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(719, 502)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(107, 38)
        Me.ButtonUpdate.TabIndex = 1
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonReset
        '
        Me.ButtonReset.Location = New System.Drawing.Point(606, 502)
        Me.ButtonReset.Name = "ButtonReset"
        Me.ButtonReset.Size = New System.Drawing.Size(107, 38)
        Me.ButtonReset.TabIndex = 2
        Me.ButtonReset.Text = "&Reset"
        Me.ButtonReset.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.DarkSeaGreen
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.outlet, Me.DefValue, Me.Reset, Me.g_zalvevia, Me.G_SHANTISTART1, Me.G_SHANTISTART2, Me.G_SHANTISTART3, Me.G_SHANTIW1, Me.G_SHANTIW2, Me.G_SHANTIW3, Me.G_SHANTIW4, Me.G_SHANTIW5, Me.G_SHANTIW6, Me.G_SHANTIW7, Me.G_SHANTIQTY, Me.G_SHANTIRATE, Me.G_SHANTIAMT, Me.G_FONT7, Me.G_FONT8, Me.G_FONT9, Me.G_SHANTISTART4, Me.G_FONT10, Me.G_SHANTIW8, Me.CODE})
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.Size = New System.Drawing.Size(1008, 500)
        Me.DGV1.TabIndex = 65
        '
        'DefValue
        '
        Me.DefValue.HeaderText = "Default Values"
        Me.DefValue.Name = "DefValue"
        Me.DefValue.Text = "Default"
        Me.DefValue.UseColumnTextForButtonValue = True
        Me.DefValue.Width = 50
        '
        'Reset
        '
        Me.Reset.HeaderText = "Reset"
        Me.Reset.Name = "Reset"
        Me.Reset.Text = "Reset"
        Me.Reset.UseColumnTextForButtonValue = True
        Me.Reset.Width = 50
        '
        'g_zalvevia
        '
        Me.g_zalvevia.HeaderText = "PRE Printed Bill"
        Me.g_zalvevia.Name = "g_zalvevia"
        Me.g_zalvevia.Width = 60
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 523)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Computer Name"
        '
        'TBComputerName
        '
        Me.TBComputerName.DecLen = CType(0, Short)
        Me.TBComputerName.Location = New System.Drawing.Point(125, 519)
        Me.TBComputerName.Name = "TBComputerName"
        Me.TBComputerName.NumOnly = JalroDex.TBNUmber.Numonly1.Alpha
        Me.TBComputerName.Onchanged = False
        Me.TBComputerName.Size = New System.Drawing.Size(238, 20)
        Me.TBComputerName.TabIndex = 67
        Me.TBComputerName.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(369, 515)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(168, 28)
        Me.Button1.TabIndex = 68
        Me.Button1.Text = "Set This Computer Name"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Outlet Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Bill No.Line (150)"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Items Line (200)"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Room No. Line (498)"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Bill No. Column (0)"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Table No. Column (80)"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Pax Column (170)"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Waiter Name Column (286)"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 60
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Date & Time Column (373)"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Bottom Room No. Column(70)"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 60
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Bottom Guest Name Column (40)"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 60
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Qty Column (200)"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 60
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Rate Column (284)"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 60
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Amount Column (380)"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Width = 60
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Font 7 (7)"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Width = 60
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Font 8 (8)"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Width = 60
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Consolidation Font (7)"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Width = 60
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "Consoliation Start Line (350)"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Width = 60
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Final Amount Font (10)"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Width = 60
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Consolidation start Column (50)"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Width = 60
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "CODE"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'outlet
        '
        Me.outlet.Frozen = True
        Me.outlet.HeaderText = "Outlet Name"
        Me.outlet.Name = "outlet"
        Me.outlet.ReadOnly = True
        '
        'G_SHANTISTART1
        '
        Me.G_SHANTISTART1.HeaderText = "Bill No.Line (150)"
        Me.G_SHANTISTART1.Name = "G_SHANTISTART1"
        Me.G_SHANTISTART1.Width = 60
        '
        'G_SHANTISTART2
        '
        Me.G_SHANTISTART2.HeaderText = "Items Line (200)"
        Me.G_SHANTISTART2.Name = "G_SHANTISTART2"
        Me.G_SHANTISTART2.Width = 60
        '
        'G_SHANTISTART3
        '
        Me.G_SHANTISTART3.HeaderText = "Room No. Line (498)"
        Me.G_SHANTISTART3.Name = "G_SHANTISTART3"
        Me.G_SHANTISTART3.Width = 60
        '
        'G_SHANTIW1
        '
        Me.G_SHANTIW1.HeaderText = "Bill No. Column (0)"
        Me.G_SHANTIW1.Name = "G_SHANTIW1"
        Me.G_SHANTIW1.Width = 60
        '
        'G_SHANTIW2
        '
        Me.G_SHANTIW2.HeaderText = "Table No. Column (80)"
        Me.G_SHANTIW2.Name = "G_SHANTIW2"
        Me.G_SHANTIW2.Width = 60
        '
        'G_SHANTIW3
        '
        Me.G_SHANTIW3.HeaderText = "Pax Column (170)"
        Me.G_SHANTIW3.Name = "G_SHANTIW3"
        Me.G_SHANTIW3.Width = 60
        '
        'G_SHANTIW4
        '
        Me.G_SHANTIW4.HeaderText = "Waiter Name Column (286)"
        Me.G_SHANTIW4.Name = "G_SHANTIW4"
        Me.G_SHANTIW4.Width = 60
        '
        'G_SHANTIW5
        '
        Me.G_SHANTIW5.HeaderText = "Date & Time Column (373)"
        Me.G_SHANTIW5.Name = "G_SHANTIW5"
        Me.G_SHANTIW5.Width = 60
        '
        'G_SHANTIW6
        '
        Me.G_SHANTIW6.HeaderText = "Bottom Room No. Column(70)"
        Me.G_SHANTIW6.Name = "G_SHANTIW6"
        Me.G_SHANTIW6.Width = 60
        '
        'G_SHANTIW7
        '
        Me.G_SHANTIW7.HeaderText = "Bottom Guest Name Column (40)"
        Me.G_SHANTIW7.Name = "G_SHANTIW7"
        Me.G_SHANTIW7.Width = 60
        '
        'G_SHANTIQTY
        '
        Me.G_SHANTIQTY.HeaderText = "Qty Column (200)"
        Me.G_SHANTIQTY.Name = "G_SHANTIQTY"
        Me.G_SHANTIQTY.Width = 60
        '
        'G_SHANTIRATE
        '
        Me.G_SHANTIRATE.HeaderText = "Rate Column (284)"
        Me.G_SHANTIRATE.Name = "G_SHANTIRATE"
        Me.G_SHANTIRATE.Width = 60
        '
        'G_SHANTIAMT
        '
        Me.G_SHANTIAMT.HeaderText = "Amount Column (380)"
        Me.G_SHANTIAMT.Name = "G_SHANTIAMT"
        Me.G_SHANTIAMT.Width = 60
        '
        'G_FONT7
        '
        Me.G_FONT7.HeaderText = "Font 7 (7)"
        Me.G_FONT7.Name = "G_FONT7"
        Me.G_FONT7.Width = 60
        '
        'G_FONT8
        '
        Me.G_FONT8.HeaderText = "Font 8 (8)"
        Me.G_FONT8.Name = "G_FONT8"
        Me.G_FONT8.Width = 60
        '
        'G_FONT9
        '
        Me.G_FONT9.HeaderText = "Consolidation Font (7)"
        Me.G_FONT9.Name = "G_FONT9"
        Me.G_FONT9.Width = 60
        '
        'G_SHANTISTART4
        '
        Me.G_SHANTISTART4.HeaderText = "Consoliation Start Line (350)"
        Me.G_SHANTISTART4.Name = "G_SHANTISTART4"
        Me.G_SHANTISTART4.Width = 60
        '
        'G_FONT10
        '
        Me.G_FONT10.HeaderText = "Final Amount Font (10)"
        Me.G_FONT10.Name = "G_FONT10"
        Me.G_FONT10.Width = 60
        '
        'G_SHANTIW8
        '
        Me.G_SHANTIW8.HeaderText = "Consolidation start Column (50)"
        Me.G_SHANTIW8.Name = "G_SHANTIW8"
        Me.G_SHANTIW8.Width = 60
        '
        'CODE
        '
        Me.CODE.HeaderText = "CODE"
        Me.CODE.Name = "CODE"
        Me.CODE.Visible = False
        '
        'Frm_ZalveviaNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 674)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TBComputerName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonReset)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_ZalveviaNew"
        Me.Text = "Frm_ZalveviaNew"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBComputerName As JalroDex.TBNUmber
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents outlet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefValue As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Reset As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents g_zalvevia As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents G_SHANTISTART1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTISTART2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTISTART3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIW1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIW2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIW3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIW4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIW5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIW6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIW7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIQTY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIRATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIAMT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_FONT7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_FONT8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_FONT9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTISTART4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_FONT10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_SHANTIW8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODE As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
