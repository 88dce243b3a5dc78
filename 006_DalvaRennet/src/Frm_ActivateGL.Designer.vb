<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ActivateGL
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
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ComboBoxCO = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBoxFY = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.PbList1 = New JalroDex.PBTBList
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(893, 511)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(111, 49)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ComboBoxCO
        '
        Me.ComboBoxCO.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxCO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCO.FormattingEnabled = True
        Me.ComboBoxCO.Location = New System.Drawing.Point(54, 63)
        Me.ComboBoxCO.Name = "ComboBoxCO"
        Me.ComboBoxCO.Size = New System.Drawing.Size(235, 21)
        Me.ComboBoxCO.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select company"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(55, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Select Fin. Year"
        '
        'ComboBoxFY
        '
        Me.ComboBoxFY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxFY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFY.FormattingEnabled = True
        Me.ComboBoxFY.Location = New System.Drawing.Point(54, 114)
        Me.ComboBoxFY.Name = "ComboBoxFY"
        Me.ComboBoxFY.Size = New System.Drawing.Size(235, 21)
        Me.ComboBoxFY.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(553, 467)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(116, 34)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "&Activate Selected"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(353, 80)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(316, 381)
        Me.ListBox1.TabIndex = 8
        '
        'PbList1
        '
        Me.PbList1.CNSTR = Nothing
        Me.PbList1.DPMember = Nothing
        Me.PbList1.ListItemsCount = 0
        Me.PbList1.Location = New System.Drawing.Point(353, 47)
        Me.PbList1.Name = "PbList1"
        Me.PbList1.SHLSTBOX = False
        Me.PbList1.Size = New System.Drawing.Size(316, 27)
        Me.PbList1.SQL = Nothing
        Me.PbList1.TabIndex = 9
        Me.PbList1.VALMember = Nothing
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(204, 165)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(85, 57)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "&Refresh the List"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Frm_ActivateGL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PbList1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBoxFY)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxCO)
        Me.Controls.Add(Me.ButtonExit)
        Me.Name = "Frm_ActivateGL"
        Me.Text = "Activate GL Accounts"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ComboBoxCO As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFY As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PbList1 As JalroDex.PBTBList
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
