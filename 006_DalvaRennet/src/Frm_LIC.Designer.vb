<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_LIC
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxCompany = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBLic1 = New JalroDex.TBNUmber()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBLic2 = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBLic3 = New JalroDex.TBNUmber()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company"
        '
        'ComboBoxCompany
        '
        Me.ComboBoxCompany.Location = New System.Drawing.Point(120, 12)
        Me.ComboBoxCompany.Name = "ComboBoxCompany"
        Me.ComboBoxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompany.Size = New System.Drawing.Size(300, 20)
        Me.ComboBoxCompany.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Effective From"
        '
        'DTPFrom
        '
        Me.DTPFrom.Location = New System.Drawing.Point(120, 42)
        Me.DTPFrom.Name = "DTPFrom"
        Me.DTPFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFrom.CustomFormat = "dd/MM/yyyy"
        Me.DTPFrom.Size = New System.Drawing.Size(130, 20)
        Me.DTPFrom.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tax No. 1"
        '
        'TBLic1
        '
        Me.TBLic1.DecLen = CType(0, Short)
        Me.TBLic1.Location = New System.Drawing.Point(120, 72)
        Me.TBLic1.Name = "TBLic1"
        Me.TBLic1.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBLic1.Onchanged = False
        Me.TBLic1.MaxLength = 100
        Me.TBLic1.Size = New System.Drawing.Size(300, 20)
        Me.TBLic1.TabIndex = 5
        Me.TBLic1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Tax No. 2"
        '
        'TBLic2
        '
        Me.TBLic2.DecLen = CType(0, Short)
        Me.TBLic2.Location = New System.Drawing.Point(120, 100)
        Me.TBLic2.Name = "TBLic2"
        Me.TBLic2.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBLic2.Onchanged = False
        Me.TBLic2.MaxLength = 100
        Me.TBLic2.Size = New System.Drawing.Size(300, 20)
        Me.TBLic2.TabIndex = 7
        Me.TBLic2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Tax No. 3"
        '
        'TBLic3
        '
        Me.TBLic3.DecLen = CType(0, Short)
        Me.TBLic3.Location = New System.Drawing.Point(120, 128)
        Me.TBLic3.Name = "TBLic3"
        Me.TBLic3.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBLic3.Onchanged = False
        Me.TBLic3.MaxLength = 100
        Me.TBLic3.Size = New System.Drawing.Size(300, 20)
        Me.TBLic3.TabIndex = 9
        Me.TBLic3.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(12, 160)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ReadOnly = True
        Me.DGV1.Size = New System.Drawing.Size(500, 150)
        Me.DGV1.TabIndex = 10
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(346, 318)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(80, 25)
        Me.ButtonUpdate.TabIndex = 11
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(432, 318)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 12
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_LIC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(525, 352)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DTPFrom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBLic1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBLic2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBLic3)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_LIC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tax Number Settings"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBLic1 As JalroDex.TBNUmber
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBLic2 As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBLic3 As JalroDex.TBNUmber
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
