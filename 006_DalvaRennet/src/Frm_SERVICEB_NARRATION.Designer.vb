<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SERVICEB_NARRATION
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
        Me.components = New System.ComponentModel.Container()
        Me.Button_CLOSE = New System.Windows.Forms.Button()
        Me.Button_RETRIEVE = New System.Windows.Forms.Button()
        Me.PBCBOUTLET = New JalroDex.PBCombobox(Me.components)
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_CLOSE
        '
        Me.Button_CLOSE.Location = New System.Drawing.Point(881, 539)
        Me.Button_CLOSE.Name = "Button_CLOSE"
        Me.Button_CLOSE.Size = New System.Drawing.Size(105, 54)
        Me.Button_CLOSE.TabIndex = 0
        Me.Button_CLOSE.Text = "&CLOSE"
        Me.Button_CLOSE.UseVisualStyleBackColor = True
        '
        'Button_RETRIEVE
        '
        Me.Button_RETRIEVE.Location = New System.Drawing.Point(770, 539)
        Me.Button_RETRIEVE.Name = "Button_RETRIEVE"
        Me.Button_RETRIEVE.Size = New System.Drawing.Size(105, 54)
        Me.Button_RETRIEVE.TabIndex = 1
        Me.Button_RETRIEVE.Text = "&RETRIEVE"
        Me.Button_RETRIEVE.UseVisualStyleBackColor = True
        '
        'PBCBOUTLET
        '
        Me.PBCBOUTLET.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBCBOUTLET.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBCBOUTLET.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBCBOUTLET.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBCBOUTLET.FormattingEnabled = True
        Me.PBCBOUTLET.Location = New System.Drawing.Point(27, 38)
        Me.PBCBOUTLET.Name = "PBCBOUTLET"
        Me.PBCBOUTLET.Size = New System.Drawing.Size(231, 21)
        Me.PBCBOUTLET.TabIndex = 2
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(27, 65)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv1.Size = New System.Drawing.Size(959, 468)
        Me.dgv1.TabIndex = 3
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(294, 12)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(212, 49)
        Me.ActiveDPNet1.TabIndex = 4
        '
        'Frm_SERVICEB_NARRATION
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(998, 651)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.PBCBOUTLET)
        Me.Controls.Add(Me.Button_RETRIEVE)
        Me.Controls.Add(Me.Button_CLOSE)
        Me.Name = "Frm_SERVICEB_NARRATION"
        Me.Text = "Frm_SERVICEB_NARRATION"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_CLOSE As System.Windows.Forms.Button
    Friend WithEvents Button_RETRIEVE As System.Windows.Forms.Button
    Friend WithEvents PBCBOUTLET As JalroDex.PBCombobox
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
End Class
