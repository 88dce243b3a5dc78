<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GuestFrq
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_GuestFrq))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBName = New System.Windows.Forms.RadioButton()
        Me.RBAmount = New System.Windows.Forms.RadioButton()
        Me.RBDays = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.TBDays = New JalroDex.TBNUmber()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Image = CType(resources.GetObject("ButtonRefresh.Image"), System.Drawing.Image)
        Me.ButtonRefresh.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonRefresh.Location = New System.Drawing.Point(809, 512)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(61, 51)
        Me.ButtonRefresh.TabIndex = 8
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Image = CType(resources.GetObject("ButtonPrint.Image"), System.Drawing.Image)
        Me.ButtonPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPrint.Location = New System.Drawing.Point(878, 512)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(61, 51)
        Me.ButtonPrint.TabIndex = 7
        Me.ButtonPrint.Text = "&Print"
        Me.ButtonPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonClose.Location = New System.Drawing.Point(947, 512)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(61, 51)
        Me.ButtonClose.TabIndex = 6
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(212, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(267, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Frequeny Ranging more than 'n' no of days where 'n' is "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBName)
        Me.GroupBox1.Controls.Add(Me.RBAmount)
        Me.GroupBox1.Controls.Add(Me.RBDays)
        Me.GroupBox1.Location = New System.Drawing.Point(556, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 91)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ">>Sort Order For Printing"
        '
        'RBName
        '
        Me.RBName.AutoSize = True
        Me.RBName.Location = New System.Drawing.Point(16, 65)
        Me.RBName.Name = "RBName"
        Me.RBName.Size = New System.Drawing.Size(118, 17)
        Me.RBName.TabIndex = 2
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
        Me.RBDays.Checked = True
        Me.RBDays.Location = New System.Drawing.Point(16, 19)
        Me.RBDays.Name = "RBDays"
        Me.RBDays.Size = New System.Drawing.Size(86, 17)
        Me.RBDays.TabIndex = 0
        Me.RBDays.TabStop = True
        Me.RBDays.Text = "Sort By Days"
        Me.RBDays.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(727, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 69)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "This sorting option is for Printing the Report only. For sorting in the Display c" & _
    "lick on the Column Header"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        Me.Grid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(158, 109)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Grid1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(645, 454)
        Me.Grid1.TabIndex = 14
        '
        'TBDays
        '
        Me.TBDays.DecLen = CType(2, Short)
        Me.TBDays.Location = New System.Drawing.Point(485, 39)
        Me.TBDays.Name = "TBDays"
        Me.TBDays.NumOnly = JalroDex.TBNUmber.Numonly1.Positive
        Me.TBDays.Onchanged = False
        Me.TBDays.Size = New System.Drawing.Size(55, 20)
        Me.TBDays.TabIndex = 11
        Me.TBDays.TextCase = JalroDex.TBNUmber.TextCase1.Default
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(12, 12)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(194, 52)
        Me.ActiveDPNet1.TabIndex = 9
        '
        'Frm_GuestFrq
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TBDays)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.ButtonClose)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_GuestFrq"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Guest Visit Statistic"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBDays As JalroDex.TBNUmber
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBName As System.Windows.Forms.RadioButton
    Friend WithEvents RBAmount As System.Windows.Forms.RadioButton
    Friend WithEvents RBDays As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
End Class
