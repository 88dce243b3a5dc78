<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Search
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
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.UPDN1 = New System.Windows.Forms.NumericUpDown()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.TEXT1 = New JalroDex.TBNUmber()
        CType(Me.UPDN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(902, 577)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(94, 34)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'UPDN1
        '
        Me.UPDN1.Location = New System.Drawing.Point(808, 538)
        Me.UPDN1.Maximum = New Decimal(New Integer() {173, 0, 0, 0})
        Me.UPDN1.Name = "UPDN1"
        Me.UPDN1.Size = New System.Drawing.Size(74, 20)
        Me.UPDN1.TabIndex = 6
        Me.UPDN1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(1008, 532)
        Me.DGV1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(476, 538)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Enter the Search String"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 536)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(425, 44)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Search will be made in name,address line 1, address line 2  and city fields for m" & _
            "atching string embedded"
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(808, 577)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(94, 34)
        Me.ButtonRefresh.TabIndex = 11
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'TEXT1
        '
        Me.TEXT1.DecLen = CType(2, Short)
        Me.TEXT1.Location = New System.Drawing.Point(476, 557)
        Me.TEXT1.Name = "TEXT1"
        Me.TEXT1.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TEXT1.Onchanged = False
        Me.TEXT1.Size = New System.Drawing.Size(315, 20)
        Me.TEXT1.TabIndex = 8
        Me.TEXT1.TextCase = JalroDex.TBNUmber.TextCase1.AsTyped
        '
        'Frm_Search
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TEXT1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.UPDN1)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Search"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Search Recent Guests"
        CType(Me.UPDN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents UPDN1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TEXT1 As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
End Class
