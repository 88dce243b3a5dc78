<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PW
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBUser = New JalroDex.TBNUmber()
        Me.TBPW = New JalroDex.TBNUmber()
        Me.ButtonLogin = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Password"
        '
        'TBUser
        '
        Me.TBUser.DecLen = CType(0, Short)
        Me.TBUser.Location = New System.Drawing.Point(110, 21)
        Me.TBUser.MaxLength = 50
        Me.TBUser.Name = "TBUser"
        Me.TBUser.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBUser.Onchanged = False
        Me.TBUser.Size = New System.Drawing.Size(183, 20)
        Me.TBUser.TabIndex = 1
        Me.TBUser.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBPW
        '
        Me.TBPW.DecLen = CType(0, Short)
        Me.TBPW.Location = New System.Drawing.Point(110, 52)
        Me.TBPW.MaxLength = 20
        Me.TBPW.Name = "TBPW"
        Me.TBPW.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBPW.Onchanged = False
        Me.TBPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBPW.Size = New System.Drawing.Size(183, 20)
        Me.TBPW.TabIndex = 3
        Me.TBPW.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ButtonLogin
        '
        Me.ButtonLogin.Location = New System.Drawing.Point(110, 88)
        Me.ButtonLogin.Name = "ButtonLogin"
        Me.ButtonLogin.Size = New System.Drawing.Size(88, 25)
        Me.ButtonLogin.TabIndex = 4
        Me.ButtonLogin.Text = "&Login"
        Me.ButtonLogin.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(205, 88)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(88, 25)
        Me.ButtonCancel.TabIndex = 5
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'PW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(318, 130)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonLogin)
        Me.Controls.Add(Me.TBPW)
        Me.Controls.Add(Me.TBUser)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PW"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBUser As JalroDex.TBNUmber
    Friend WithEvents TBPW As JalroDex.TBNUmber
    Friend WithEvents ButtonLogin As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
