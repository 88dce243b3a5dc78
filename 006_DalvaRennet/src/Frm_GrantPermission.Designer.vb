<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GrantPermission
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
        Me.ComboBoxUser = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxOutlet = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ButtonAll = New System.Windows.Forms.Button()
        Me.ButtonNone = New System.Windows.Forms.Button()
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
        Me.Label1.Text = "User"
        '
        'ComboBoxUser
        '
        Me.ComboBoxUser.Location = New System.Drawing.Point(70, 12)
        Me.ComboBoxUser.Name = "ComboBoxUser"
        Me.ComboBoxUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUser.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxUser.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(290, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Outlet"
        '
        'ComboBoxOutlet
        '
        Me.ComboBoxOutlet.Location = New System.Drawing.Point(340, 12)
        Me.ComboBoxOutlet.Name = "ComboBoxOutlet"
        Me.ComboBoxOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlet.Size = New System.Drawing.Size(220, 20)
        Me.ComboBoxOutlet.TabIndex = 3
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(12, 45)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Columns.Add("serviceno", "Service No")
        Me.DGV1.Columns.Add("servicename", "Service")
        Me.DGV1.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn() With {.Name = "permission", .HeaderText = "Permitted"})
        Me.DGV1.Columns(0).ReadOnly = True
        Me.DGV1.Columns(1).ReadOnly = True
        Me.DGV1.Columns(1).Width = 300
        Me.DGV1.Size = New System.Drawing.Size(548, 380)
        Me.DGV1.TabIndex = 4
        '
        'ButtonAll
        '
        Me.ButtonAll.Location = New System.Drawing.Point(12, 435)
        Me.ButtonAll.Name = "ButtonAll"
        Me.ButtonAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAll.Size = New System.Drawing.Size(90, 25)
        Me.ButtonAll.TabIndex = 5
        Me.ButtonAll.Text = "Select &All"
        Me.ButtonAll.UseVisualStyleBackColor = True
        '
        'ButtonNone
        '
        Me.ButtonNone.Location = New System.Drawing.Point(108, 435)
        Me.ButtonNone.Name = "ButtonNone"
        Me.ButtonNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonNone.Size = New System.Drawing.Size(90, 25)
        Me.ButtonNone.TabIndex = 6
        Me.ButtonNone.Text = "Select &None"
        Me.ButtonNone.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(384, 435)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUpdate.Size = New System.Drawing.Size(90, 25)
        Me.ButtonUpdate.TabIndex = 7
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(480, 435)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 8
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_GrantPermission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 470)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxUser)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxOutlet)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonAll)
        Me.Controls.Add(Me.ButtonNone)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_GrantPermission"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Granting Permissions"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxUser As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonAll As System.Windows.Forms.Button
    Friend WithEvents ButtonNone As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
