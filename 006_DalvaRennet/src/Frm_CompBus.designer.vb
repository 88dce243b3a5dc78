<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CompBus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CompBus))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBName = New System.Windows.Forms.RadioButton()
        Me.RBAmount = New System.Windows.Forms.RadioButton()
        Me.RBDays = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBMM = New System.Windows.Forms.RadioButton()
        Me.RBCo = New System.Windows.Forms.RadioButton()
        Me.TBDays = New JalroDex.TBNUmber()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RBDEC = New System.Windows.Forms.RadioButton()
        Me.RBASC = New System.Windows.Forms.RadioButton()
        Me.CBTAXDetails = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Image = CType(resources.GetObject("ButtonRefresh.Image"), System.Drawing.Image)
        Me.ButtonRefresh.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonRefresh.Location = New System.Drawing.Point(805, 523)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(61, 52)
        Me.ButtonRefresh.TabIndex = 8
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Image = CType(resources.GetObject("ButtonPrint.Image"), System.Drawing.Image)
        Me.ButtonPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPrint.Location = New System.Drawing.Point(874, 523)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(61, 52)
        Me.ButtonPrint.TabIndex = 7
        Me.ButtonPrint.Text = "&Print"
        Me.ButtonPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonClose.Location = New System.Drawing.Point(943, 523)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(61, 52)
        Me.ButtonClose.TabIndex = 6
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(722, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(185, 46)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "This sorting option is for Printing the Report only. For sorting in the Display c" & _
            "lick on the Column Header"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBName)
        Me.GroupBox1.Controls.Add(Me.RBAmount)
        Me.GroupBox1.Controls.Add(Me.RBDays)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(556, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 91)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ">>Sort Order For Printing"
        '
        'RBName
        '
        Me.RBName.AutoSize = True
        Me.RBName.Checked = True
        Me.RBName.Location = New System.Drawing.Point(16, 65)
        Me.RBName.Name = "RBName"
        Me.RBName.Size = New System.Drawing.Size(118, 17)
        Me.RBName.TabIndex = 2
        Me.RBName.TabStop = True
        Me.RBName.Text = "Sort By GuestName"
        Me.RBName.UseVisualStyleBackColor = True
        '
        'RBAmount
        '
        Me.RBAmount.AutoSize = True
        Me.RBAmount.Location = New System.Drawing.Point(16, 42)
        Me.RBAmount.Name = "RBAmount"
        Me.RBAmount.Size = New System.Drawing.Size(98, 17)
        Me.RBAmount.TabIndex = 1
        Me.RBAmount.Text = "Sort By Amount"
        Me.RBAmount.UseVisualStyleBackColor = True
        '
        'RBDays
        '
        Me.RBDays.AutoSize = True
        Me.RBDays.Location = New System.Drawing.Point(16, 19)
        Me.RBDays.Name = "RBDays"
        Me.RBDays.Size = New System.Drawing.Size(86, 17)
        Me.RBDays.TabIndex = 0
        Me.RBDays.Text = "Sort By Days"
        Me.RBDays.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(212, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(267, 32)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Frequeny Ranging more than 'n' no of days where 'n' is "
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.DarkKhaki
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        Me.Grid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(154, 122)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        Me.Grid1.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(645, 453)
        Me.Grid1.TabIndex = 19
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CBTAXDetails)
        Me.GroupBox2.Controls.Add(Me.RBMM)
        Me.GroupBox2.Controls.Add(Me.RBCo)
        Me.GroupBox2.Location = New System.Drawing.Point(24, 70)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(484, 47)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'RBMM
        '
        Me.RBMM.AutoSize = True
        Me.RBMM.Location = New System.Drawing.Point(191, 20)
        Me.RBMM.Name = "RBMM"
        Me.RBMM.Size = New System.Drawing.Size(144, 17)
        Me.RBMM.TabIndex = 1
        Me.RBMM.Text = "Marketing Manager Wise"
        Me.RBMM.UseVisualStyleBackColor = True
        '
        'RBCo
        '
        Me.RBCo.AutoSize = True
        Me.RBCo.Checked = True
        Me.RBCo.Location = New System.Drawing.Point(32, 20)
        Me.RBCo.Name = "RBCo"
        Me.RBCo.Size = New System.Drawing.Size(96, 17)
        Me.RBCo.TabIndex = 0
        Me.RBCo.TabStop = True
        Me.RBCo.Text = "Company Wise"
        Me.RBCo.UseVisualStyleBackColor = True
        '
        'TBDays
        '
        Me.TBDays.DecLen = CType(2, Short)
        Me.TBDays.Location = New System.Drawing.Point(485, 39)
        Me.TBDays.Name = "TBDays"
        Me.TBDays.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TBDays.Onchanged = False
        Me.TBDays.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDays.Size = New System.Drawing.Size(55, 20)
        Me.TBDays.TabIndex = 16
        Me.TBDays.Text = "0"
        Me.TBDays.TextCase = JalroDex.TBNUmber.TextCase1.NORMAL
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(12, 12)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(194, 52)
        Me.ActiveDPNet1.TabIndex = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RBDEC)
        Me.GroupBox3.Controls.Add(Me.RBASC)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(727, 67)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(87, 54)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ">>ORDER"
        '
        'RBDEC
        '
        Me.RBDEC.AutoSize = True
        Me.RBDEC.Location = New System.Drawing.Point(6, 33)
        Me.RBDEC.Name = "RBDEC"
        Me.RBDEC.Size = New System.Drawing.Size(82, 17)
        Me.RBDEC.TabIndex = 2
        Me.RBDEC.Text = "Descending"
        Me.RBDEC.UseVisualStyleBackColor = True
        '
        'RBASC
        '
        Me.RBASC.AutoSize = True
        Me.RBASC.Checked = True
        Me.RBASC.Location = New System.Drawing.Point(6, 13)
        Me.RBASC.Name = "RBASC"
        Me.RBASC.Size = New System.Drawing.Size(75, 17)
        Me.RBASC.TabIndex = 1
        Me.RBASC.TabStop = True
        Me.RBASC.Text = "Ascending"
        Me.RBASC.UseVisualStyleBackColor = True
        '
        'CBTAXDetails
        '
        Me.CBTAXDetails.AutoSize = True
        Me.CBTAXDetails.Location = New System.Drawing.Point(362, 19)
        Me.CBTAXDetails.Name = "CBTAXDetails"
        Me.CBTAXDetails.Size = New System.Drawing.Size(104, 17)
        Me.CBTAXDetails.TabIndex = 2
        Me.CBTAXDetails.Text = "With Tax Details"
        Me.CBTAXDetails.UseVisualStyleBackColor = True
        Me.CBTAXDetails.Visible = False
        '
        'Frm_CompBus
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TBDays)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.ButtonClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_CompBus"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Corporate OR Marketing Managers Business Analysis"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBName As System.Windows.Forms.RadioButton
    Friend WithEvents RBAmount As System.Windows.Forms.RadioButton
    Friend WithEvents RBDays As System.Windows.Forms.RadioButton
    Friend WithEvents TBDays As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBMM As System.Windows.Forms.RadioButton
    Friend WithEvents RBCo As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RBDEC As System.Windows.Forms.RadioButton
    Friend WithEvents RBASC As System.Windows.Forms.RadioButton
    Friend WithEvents CBTAXDetails As System.Windows.Forms.CheckBox
End Class
