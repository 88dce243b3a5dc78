<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_RoomFrequency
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_RoomFrequency))
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.RadioButtonRoomWise = New System.Windows.Forms.RadioButton()
        Me.RadioButtonFrqWise = New System.Windows.Forms.RadioButton()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ButtonGraph = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(926, 541)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(78, 28)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(246, 12)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(422, 557)
        Me.DGV1.TabIndex = 1
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(842, 541)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(78, 28)
        Me.ButtonRefresh.TabIndex = 3
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'RadioButtonRoomWise
        '
        Me.RadioButtonRoomWise.AutoSize = True
        Me.RadioButtonRoomWise.Checked = True
        Me.RadioButtonRoomWise.Location = New System.Drawing.Point(914, 495)
        Me.RadioButtonRoomWise.Name = "RadioButtonRoomWise"
        Me.RadioButtonRoomWise.Size = New System.Drawing.Size(77, 17)
        Me.RadioButtonRoomWise.TabIndex = 4
        Me.RadioButtonRoomWise.TabStop = True
        Me.RadioButtonRoomWise.Text = "RoomWise"
        Me.RadioButtonRoomWise.UseVisualStyleBackColor = True
        '
        'RadioButtonFrqWise
        '
        Me.RadioButtonFrqWise.AutoSize = True
        Me.RadioButtonFrqWise.Location = New System.Drawing.Point(914, 518)
        Me.RadioButtonFrqWise.Name = "RadioButtonFrqWise"
        Me.RadioButtonFrqWise.Size = New System.Drawing.Size(99, 17)
        Me.RadioButtonFrqWise.TabIndex = 5
        Me.RadioButtonFrqWise.Text = "FrequencyWise"
        Me.RadioButtonFrqWise.UseVisualStyleBackColor = True
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(716, 50)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(233, 52)
        Me.ActiveDPNet1.TabIndex = 2
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Location = New System.Drawing.Point(674, 541)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(78, 28)
        Me.ButtonPrint.TabIndex = 6
        Me.ButtonPrint.Text = "&Print"
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'ButtonGraph
        '
        Me.ButtonGraph.Location = New System.Drawing.Point(758, 541)
        Me.ButtonGraph.Name = "ButtonGraph"
        Me.ButtonGraph.Size = New System.Drawing.Size(78, 28)
        Me.ButtonGraph.TabIndex = 7
        Me.ButtonGraph.Text = "&Graph"
        Me.ButtonGraph.UseVisualStyleBackColor = True
        '
        'Frm_RoomFrequency
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 666)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonGraph)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.RadioButtonFrqWise)
        Me.Controls.Add(Me.RadioButtonRoomWise)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_RoomFrequency"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Room Frequency Report"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents RadioButtonRoomWise As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonFrqWise As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ButtonGraph As System.Windows.Forms.Button
End Class
