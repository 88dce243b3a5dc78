<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_KOTTransfer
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
        Me.LabelItemName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelTableNo = New System.Windows.Forms.Label
        Me.LabelTableName = New System.Windows.Forms.Label
        Me.LabelNEwTableName = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TbnUmber1 = New JalroDex.TBNUmber
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelItemName
        '
        Me.LabelItemName.BackColor = System.Drawing.Color.Gold
        Me.LabelItemName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemName.ForeColor = System.Drawing.Color.Blue
        Me.LabelItemName.Location = New System.Drawing.Point(136, 0)
        Me.LabelItemName.Name = "LabelItemName"
        Me.LabelItemName.Size = New System.Drawing.Size(117, 18)
        Me.LabelItemName.TabIndex = 4
        Me.LabelItemName.Text = "Current Item"
        Me.LabelItemName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gold
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Current Item"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelTableNo
        '
        Me.LabelTableNo.BackColor = System.Drawing.Color.Gold
        Me.LabelTableNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTableNo.ForeColor = System.Drawing.Color.Blue
        Me.LabelTableNo.Location = New System.Drawing.Point(136, 18)
        Me.LabelTableNo.Name = "LabelTableNo"
        Me.LabelTableNo.Size = New System.Drawing.Size(117, 18)
        Me.LabelTableNo.TabIndex = 6
        Me.LabelTableNo.Text = "Current Item"
        Me.LabelTableNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTableName
        '
        Me.LabelTableName.BackColor = System.Drawing.Color.Gold
        Me.LabelTableName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTableName.ForeColor = System.Drawing.Color.Black
        Me.LabelTableName.Location = New System.Drawing.Point(0, 18)
        Me.LabelTableName.Name = "LabelTableName"
        Me.LabelTableName.Size = New System.Drawing.Size(137, 18)
        Me.LabelTableName.TabIndex = 5
        Me.LabelTableName.Text = "Current Table/Room"
        Me.LabelTableName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNEwTableName
        '
        Me.LabelNEwTableName.Location = New System.Drawing.Point(12, 61)
        Me.LabelNEwTableName.Name = "LabelNEwTableName"
        Me.LabelNEwTableName.Size = New System.Drawing.Size(112, 20)
        Me.LabelNEwTableName.TabIndex = 7
        Me.LabelNEwTableName.Text = "Enter New Table No."
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(146, 61)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(96, 21)
        Me.ComboBox1.TabIndex = 8
        '
        'TbnUmber1
        '
        Me.TbnUmber1.DecLen = CType(0, Short)
        Me.TbnUmber1.Location = New System.Drawing.Point(141, 61)
        Me.TbnUmber1.Name = "TbnUmber1"
        Me.TbnUmber1.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TbnUmber1.Onchanged = False
        Me.TbnUmber1.Size = New System.Drawing.Size(101, 20)
        Me.TbnUmber1.TabIndex = 9
        Me.TbnUmber1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Aquamarine
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(161, 105)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(81, 24)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "&Close"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Aquamarine
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(71, 105)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(81, 24)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "&Update"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Frm_KOTTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(251, 138)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TbnUmber1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.LabelNEwTableName)
        Me.Controls.Add(Me.LabelTableNo)
        Me.Controls.Add(Me.LabelTableName)
        Me.Controls.Add(Me.LabelItemName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_KOTTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_KOTTransfer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelItemName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelTableNo As System.Windows.Forms.Label
    Friend WithEvents LabelTableName As System.Windows.Forms.Label
    Friend WithEvents LabelNEwTableName As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TbnUmber1 As JalroDex.TBNUmber
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
