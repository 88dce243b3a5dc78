<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Export2Excel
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
        Me.ComboBoxTABLES = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CLB1 = New System.Windows.Forms.CheckedListBox()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ButtonGETField = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TbnUmber1 = New JalroDex.TBNUmber()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelMsg = New System.Windows.Forms.Label()
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.SFD1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TbnUmber3 = New JalroDex.TBNUmber()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TBNumber2 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ComboBoxTABLES
        '
        Me.ComboBoxTABLES.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxTABLES.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxTABLES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTABLES.FormattingEnabled = True
        Me.ComboBoxTABLES.Location = New System.Drawing.Point(111, 79)
        Me.ComboBoxTABLES.Name = "ComboBoxTABLES"
        Me.ComboBoxTABLES.Size = New System.Drawing.Size(199, 21)
        Me.ComboBoxTABLES.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(108, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select Table "
        '
        'CLB1
        '
        Me.CLB1.FormattingEnabled = True
        Me.CLB1.Location = New System.Drawing.Point(111, 168)
        Me.CLB1.Name = "CLB1"
        Me.CLB1.Size = New System.Drawing.Size(199, 379)
        Me.CLB1.TabIndex = 2
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(864, 548)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(88, 32)
        Me.ButtonExit.TabIndex = 3
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ButtonGETField
        '
        Me.ButtonGETField.Location = New System.Drawing.Point(204, 106)
        Me.ButtonGETField.Name = "ButtonGETField"
        Me.ButtonGETField.Size = New System.Drawing.Size(106, 30)
        Me.ButtonGETField.TabIndex = 5
        Me.ButtonGETField.Text = "Get fields"
        Me.ButtonGETField.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(712, 514)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 33)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "&Start Export"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TbnUmber1
        '
        Me.TbnUmber1.DecLen = CType(0, Short)
        Me.TbnUmber1.Location = New System.Drawing.Point(318, 442)
        Me.TbnUmber1.Multiline = True
        Me.TbnUmber1.Name = "TbnUmber1"
        Me.TbnUmber1.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TbnUmber1.Onchanged = False
        Me.TbnUmber1.ReadOnly = True
        Me.TbnUmber1.Size = New System.Drawing.Size(317, 42)
        Me.TbnUmber1.TabIndex = 7
        Me.TbnUmber1.TextCase = JalroDex.TBNUmber.TextCase1.Textcase
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(641, 444)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(37, 40)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(319, 426)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Save to  File Name"
        '
        'LabelMsg
        '
        Me.LabelMsg.AutoSize = True
        Me.LabelMsg.Location = New System.Drawing.Point(319, 504)
        Me.LabelMsg.Name = "LabelMsg"
        Me.LabelMsg.Size = New System.Drawing.Size(10, 13)
        Me.LabelMsg.TabIndex = 10
        Me.LabelMsg.Text = "."
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(318, 528)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(317, 20)
        Me.PB1.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(319, 282)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Filter"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(319, 353)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Sort By"
        '
        'TbnUmber3
        '
        Me.TbnUmber3.DecLen = CType(0, Short)
        Me.TbnUmber3.Location = New System.Drawing.Point(322, 369)
        Me.TbnUmber3.Multiline = True
        Me.TbnUmber3.Name = "TbnUmber3"
        Me.TbnUmber3.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TbnUmber3.Onchanged = False
        Me.TbnUmber3.Size = New System.Drawing.Size(313, 52)
        Me.TbnUmber3.TabIndex = 14
        Me.TbnUmber3.TextCase = JalroDex.TBNUmber.TextCase1.Textcase
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(114, 145)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox1.TabIndex = 16
        Me.CheckBox1.Text = "Select All"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TBNumber2
        '
        Me.TBNumber2.Location = New System.Drawing.Point(324, 297)
        Me.TBNumber2.Multiline = True
        Me.TBNumber2.Name = "TBNumber2"
        Me.TBNumber2.Size = New System.Drawing.Size(310, 52)
        Me.TBNumber2.TabIndex = 17
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(641, 514)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(65, 33)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "&Cancel"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(684, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(320, 26)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "RAW DATA - Export to Excel"
        '
        'Frm_Export2Excel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TBNumber2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TbnUmber3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.LabelMsg)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TbnUmber1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonGETField)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.CLB1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxTABLES)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Export2Excel"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "RAW_Data Export to Excel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxTABLES As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CLB1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonGETField As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TbnUmber1 As JalroDex.TBNUmber
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelMsg As System.Windows.Forms.Label
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents SFD1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TbnUmber3 As JalroDex.TBNUmber
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TBNumber2 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
