<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_MassRent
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_MassRent))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.CBRent = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BRNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txndt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.billamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RentType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rooms = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CBRoomType = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(912, 516)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(84, 30)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(47, 39)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(194, 52)
        Me.ActiveDPNet1.TabIndex = 1
        '
        'CBRent
        '
        Me.CBRent.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBRent.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBRent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBRent.FormattingEnabled = True
        Me.CBRent.Location = New System.Drawing.Point(247, 70)
        Me.CBRent.Name = "CBRent"
        Me.CBRent.Size = New System.Drawing.Size(203, 21)
        Me.CBRent.TabIndex = 2
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Check, Me.BRNO, Me.txndt, Me.bno, Me.gname, Me.billamt, Me.cno, Me.RentType, Me.Rooms})
        Me.DGV1.Location = New System.Drawing.Point(47, 97)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(859, 398)
        Me.DGV1.TabIndex = 3
        '
        'Check
        '
        Me.Check.HeaderText = "Select"
        Me.Check.Name = "Check"
        '
        'BRNO
        '
        Me.BRNO.HeaderText = "BRNO"
        Me.BRNO.Name = "BRNO"
        Me.BRNO.ReadOnly = True
        Me.BRNO.Visible = False
        '
        'txndt
        '
        DataGridViewCellStyle5.Format = "dd MMM yyyy HH:mm"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.txndt.DefaultCellStyle = DataGridViewCellStyle5
        Me.txndt.HeaderText = "Bill Date"
        Me.txndt.Name = "txndt"
        Me.txndt.ReadOnly = True
        '
        'bno
        '
        Me.bno.HeaderText = "Bill No."
        Me.bno.Name = "bno"
        '
        'gname
        '
        Me.gname.HeaderText = "Guest Name"
        Me.gname.Name = "gname"
        Me.gname.ReadOnly = True
        '
        'billamt
        '
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.billamt.DefaultCellStyle = DataGridViewCellStyle6
        Me.billamt.HeaderText = "Bill Amount"
        Me.billamt.Name = "billamt"
        Me.billamt.ReadOnly = True
        '
        'cno
        '
        Me.cno.HeaderText = "cno"
        Me.cno.Name = "cno"
        Me.cno.ReadOnly = True
        Me.cno.Visible = False
        '
        'RentType
        '
        Me.RentType.HeaderText = "Rent Type"
        Me.RentType.Name = "RentType"
        Me.RentType.ReadOnly = True
        '
        'Rooms
        '
        Me.Rooms.HeaderText = "Rooms"
        Me.Rooms.Name = "Rooms"
        Me.Rooms.ReadOnly = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(640, 70)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 21)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "&Retrieve"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(912, 448)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(84, 30)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "&Process"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CBRoomType
        '
        Me.CBRoomType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBRoomType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBRoomType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBRoomType.FormattingEnabled = True
        Me.CBRoomType.Location = New System.Drawing.Point(456, 70)
        Me.CBRoomType.Name = "CBRoomType"
        Me.CBRoomType.Size = New System.Drawing.Size(178, 21)
        Me.CBRoomType.TabIndex = 7
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(912, 482)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(84, 30)
        Me.Button3.TabIndex = 157
        Me.Button3.Text = "&Report"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(859, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 45)
        Me.Label1.TabIndex = 158
        Me.Label1.Text = "Discount will be Removed (But not the percentage setting in Guest Record)"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(47, 501)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox1.TabIndex = 159
        Me.CheckBox1.Text = "Check All"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(501, 501)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(405, 14)
        Me.Label2.TabIndex = 160
        Me.Label2.Text = "0"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Yellow
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(247, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(358, 44)
        Me.Label3.TabIndex = 161
        Me.Label3.Text = "The Entries with the Selected Rent Type Will be Omitted" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "So as to change the entires to th" & _
    "e Selected Rent Type" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(501, 517)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(405, 14)
        Me.Label4.TabIndex = 162
        Me.Label4.Text = "0"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(501, 531)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(405, 14)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "0"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "BRNO"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle3.Format = "dd MMM yyyy HH:mm"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn2.HeaderText = "Bill Date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Guest Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Bill Amount"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "cno"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Rent Type"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Rooms"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(501, 487)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(405, 14)
        Me.Label6.TabIndex = 164
        Me.Label6.Text = "0"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(247, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 165
        Me.Label7.Text = "Rent Type"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(456, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 166
        Me.Label8.Text = "Room Type"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(642, 35)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox2.TabIndex = 167
        Me.CheckBox2.Text = """No GSTIN"" Only"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Frm_MassRent
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.CBRoomType)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.CBRent)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_MassRent"
        Me.Text = "Frm_MassRent"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents CBRent As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CBRoomType As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BRNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txndt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents billamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RentType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rooms As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
End Class
