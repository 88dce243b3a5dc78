<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActiveDPNet
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.DP1 = New System.Windows.Forms.DateTimePicker
        Me.DP2 = New System.Windows.Forms.DateTimePicker
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.ComboBox1.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(110, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(112, 0)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(82, 20)
        Me.NumericUpDown1.TabIndex = 2
        Me.NumericUpDown1.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'DP1
        '
        Me.DP1.CustomFormat = "dd/MM/yyyy"
        Me.DP1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DP1.Location = New System.Drawing.Point(0, 26)
        Me.DP1.Name = "DP1"
        Me.DP1.Size = New System.Drawing.Size(96, 20)
        Me.DP1.TabIndex = 3
        '
        'DP2
        '
        Me.DP2.CustomFormat = "dd/MM/yyyy"
        Me.DP2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DP2.Location = New System.Drawing.Point(98, 26)
        Me.DP2.Name = "DP2"
        Me.DP2.Size = New System.Drawing.Size(96, 20)
        Me.DP2.TabIndex = 4
        '
        'ActiveDPNet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.DP2)
        Me.Controls.Add(Me.DP1)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Name = "ActiveDPNet"
        Me.Size = New System.Drawing.Size(196, 51)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Public WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Public WithEvents DP1 As System.Windows.Forms.DateTimePicker
    Public WithEvents DP2 As System.Windows.Forms.DateTimePicker
End Class
