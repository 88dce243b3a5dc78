<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_GroupConnection
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.TBSERVER = New JalroDex.TBNUmber()
        Me.TBDATABASE = New JalroDex.TBNUmber()
        Me.TBUSER = New JalroDex.TBNUmber()
        Me.TBPW = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(895, 567)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(91, 46)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.Location = New System.Drawing.Point(304, 177)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(600, 204)
        Me.DGV1.TabIndex = 1
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(538, 439)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(61, 31)
        Me.ButtonNew.TabIndex = 2
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(599, 439)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(61, 31)
        Me.ButtonSave.TabIndex = 3
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(660, 439)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(61, 31)
        Me.ButtonEdit.TabIndex = 4
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(721, 439)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(61, 31)
        Me.ButtonUpdate.TabIndex = 5
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Enabled = False
        Me.ButtonCancel.Location = New System.Drawing.Point(782, 439)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(61, 31)
        Me.ButtonCancel.TabIndex = 6
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(843, 439)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(61, 31)
        Me.ButtonRefresh.TabIndex = 7
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'TBSERVER
        '
        Me.TBSERVER.DecLen = CType(0, Short)
        Me.TBSERVER.Enabled = False
        Me.TBSERVER.Location = New System.Drawing.Point(304, 387)
        Me.TBSERVER.MaxLength = 50
        Me.TBSERVER.Name = "TBSERVER"
        Me.TBSERVER.NumOnly = JalroDex.TBNUmber.Numonly1.Number_Text
        Me.TBSERVER.Onchanged = False
        Me.TBSERVER.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSERVER.Size = New System.Drawing.Size(200, 20)
        Me.TBSERVER.TabIndex = 8
        Me.TBSERVER.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBDATABASE
        '
        Me.TBDATABASE.DecLen = CType(0, Short)
        Me.TBDATABASE.Enabled = False
        Me.TBDATABASE.Location = New System.Drawing.Point(505, 387)
        Me.TBDATABASE.MaxLength = 50
        Me.TBDATABASE.Name = "TBDATABASE"
        Me.TBDATABASE.NumOnly = JalroDex.TBNUmber.Numonly1.Number_Text
        Me.TBDATABASE.Onchanged = False
        Me.TBDATABASE.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBDATABASE.Size = New System.Drawing.Size(200, 20)
        Me.TBDATABASE.TabIndex = 9
        Me.TBDATABASE.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBUSER
        '
        Me.TBUSER.DecLen = CType(0, Short)
        Me.TBUSER.Enabled = False
        Me.TBUSER.Location = New System.Drawing.Point(704, 387)
        Me.TBUSER.MaxLength = 50
        Me.TBUSER.Name = "TBUSER"
        Me.TBUSER.NumOnly = JalroDex.TBNUmber.Numonly1.Number_Text
        Me.TBUSER.Onchanged = False
        Me.TBUSER.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBUSER.Size = New System.Drawing.Size(200, 20)
        Me.TBUSER.TabIndex = 10
        Me.TBUSER.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'TBPW
        '
        Me.TBPW.DecLen = CType(0, Short)
        Me.TBPW.Enabled = False
        Me.TBPW.Location = New System.Drawing.Point(704, 413)
        Me.TBPW.MaxLength = 50
        Me.TBPW.Name = "TBPW"
        Me.TBPW.NumOnly = JalroDex.TBNUmber.Numonly1.Number_Text
        Me.TBPW.Onchanged = False
        Me.TBPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBPW.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPW.Size = New System.Drawing.Size(200, 20)
        Me.TBPW.TabIndex = 11
        Me.TBPW.TextCase = JalroDex.TBNUmber.TextCase1.None
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(634, 416)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Password"
        '
        'Frm_GroupConnection
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(998, 651)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBPW)
        Me.Controls.Add(Me.TBUSER)
        Me.Controls.Add(Me.TBDATABASE)
        Me.Controls.Add(Me.TBSERVER)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_GroupConnection"
        Me.Text = "GroupConnection"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonClose As Button
    Friend WithEvents DGV1 As DataGridView
    Friend WithEvents ButtonNew As Button
    Friend WithEvents ButtonSave As Button
    Friend WithEvents ButtonEdit As Button
    Friend WithEvents ButtonUpdate As Button
    Friend WithEvents ButtonCancel As Button
    Friend WithEvents ButtonRefresh As Button
    Friend WithEvents TBSERVER As JalroDex.TBNUmber
    Friend WithEvents TBDATABASE As JalroDex.TBNUmber
    Friend WithEvents TBUSER As JalroDex.TBNUmber
    Friend WithEvents TBPW As JalroDex.TBNUmber
    Friend WithEvents Label2 As Label
End Class
