<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Users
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBName = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBPW = New JalroDex.TBNUmber()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBPW2 = New JalroDex.TBNUmber()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(12, 12)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.ColumnCount = 2
        Me.DGV1.Columns(0).HeaderText = "User No"
        Me.DGV1.Columns(1).HeaderText = "User Name"
        Me.DGV1.Columns(1).Width = 180
        Me.DGV1.Size = New System.Drawing.Size(300, 260)
        Me.DGV1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(330, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "User Name"
        '
        'TBName
        '
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Location = New System.Drawing.Point(440, 12)
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBName.Onchanged = False
        Me.TBName.MaxLength = 20
        Me.TBName.Size = New System.Drawing.Size(160, 20)
        Me.TBName.TabIndex = 2
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(330, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Password"
        '
        'TBPW
        '
        Me.TBPW.DecLen = CType(0, Short)
        Me.TBPW.Location = New System.Drawing.Point(440, 42)
        Me.TBPW.Name = "TBPW"
        Me.TBPW.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBPW.Onchanged = False
        Me.TBPW.MaxLength = 20
        Me.TBPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBPW.Size = New System.Drawing.Size(160, 20)
        Me.TBPW.TabIndex = 4
        Me.TBPW.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(330, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Confirm Password"
        '
        'TBPW2
        '
        Me.TBPW2.DecLen = CType(0, Short)
        Me.TBPW2.Location = New System.Drawing.Point(440, 72)
        Me.TBPW2.Name = "TBPW2"
        Me.TBPW2.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBPW2.Onchanged = False
        Me.TBPW2.MaxLength = 20
        Me.TBPW2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBPW2.Size = New System.Drawing.Size(160, 20)
        Me.TBPW2.TabIndex = 6
        Me.TBPW2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(440, 105)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(160, 25)
        Me.ButtonAdd.TabIndex = 7
        Me.ButtonAdd.Text = "&Add User"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(440, 140)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(160, 25)
        Me.ButtonDelete.TabIndex = 8
        Me.ButtonDelete.Text = "&Delete Selected User"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(520, 247)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 9
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_Users
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 285)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBPW)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBPW2)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_Users"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Maintenance"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBPW As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBPW2 As JalroDex.TBNUmber
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
