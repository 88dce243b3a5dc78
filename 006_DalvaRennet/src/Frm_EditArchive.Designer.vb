<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_EditArchive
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
        Me.Label_name = New System.Windows.Forms.Label()
        Me.TB_name = New JalroDex.TBNUmber()
        Me.Label_add1 = New System.Windows.Forms.Label()
        Me.TB_add1 = New JalroDex.TBNUmber()
        Me.Label_add2 = New System.Windows.Forms.Label()
        Me.TB_add2 = New JalroDex.TBNUmber()
        Me.Label_add3 = New System.Windows.Forms.Label()
        Me.TB_add3 = New JalroDex.TBNUmber()
        Me.Label_city = New System.Windows.Forms.Label()
        Me.TB_city = New JalroDex.TBNUmber()
        Me.Label_state = New System.Windows.Forms.Label()
        Me.TB_state = New JalroDex.TBNUmber()
        Me.Label_pin = New System.Windows.Forms.Label()
        Me.TB_pin = New JalroDex.TBNUmber()
        Me.Label_phone = New System.Windows.Forms.Label()
        Me.TB_phone = New JalroDex.TBNUmber()
        Me.Label_email = New System.Windows.Forms.Label()
        Me.TB_email = New JalroDex.TBNUmber()
        Me.Label_gstin = New System.Windows.Forms.Label()
        Me.TB_gstin = New JalroDex.TBNUmber()
        Me.Label_idtype = New System.Windows.Forms.Label()
        Me.TB_idtype = New JalroDex.TBNUmber()
        Me.Label_idno = New System.Windows.Forms.Label()
        Me.TB_idno = New JalroDex.TBNUmber()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_name
        '
        Me.Label_name.AutoSize = True
        Me.Label_name.Location = New System.Drawing.Point(12, 15)
        Me.Label_name.Name = "Label_name"
        Me.Label_name.TabIndex = 0
        Me.Label_name.Text = "Guest Name"
        '
        'TB_name
        '
        Me.TB_name.DecLen = CType(0, Short)
        Me.TB_name.Location = New System.Drawing.Point(120, 12)
        Me.TB_name.Name = "TB_name"
        Me.TB_name.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_name.Onchanged = False
        Me.TB_name.MaxLength = 100
        Me.TB_name.Size = New System.Drawing.Size(310, 20)
        Me.TB_name.TabIndex = 1
        Me.TB_name.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_add1
        '
        Me.Label_add1.AutoSize = True
        Me.Label_add1.Location = New System.Drawing.Point(12, 43)
        Me.Label_add1.Name = "Label_add1"
        Me.Label_add1.TabIndex = 2
        Me.Label_add1.Text = "Address Line 1"
        '
        'TB_add1
        '
        Me.TB_add1.DecLen = CType(0, Short)
        Me.TB_add1.Location = New System.Drawing.Point(120, 40)
        Me.TB_add1.Name = "TB_add1"
        Me.TB_add1.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_add1.Onchanged = False
        Me.TB_add1.MaxLength = 100
        Me.TB_add1.Size = New System.Drawing.Size(310, 20)
        Me.TB_add1.TabIndex = 3
        Me.TB_add1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_add2
        '
        Me.Label_add2.AutoSize = True
        Me.Label_add2.Location = New System.Drawing.Point(12, 71)
        Me.Label_add2.Name = "Label_add2"
        Me.Label_add2.TabIndex = 4
        Me.Label_add2.Text = "Address Line 2"
        '
        'TB_add2
        '
        Me.TB_add2.DecLen = CType(0, Short)
        Me.TB_add2.Location = New System.Drawing.Point(120, 68)
        Me.TB_add2.Name = "TB_add2"
        Me.TB_add2.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_add2.Onchanged = False
        Me.TB_add2.MaxLength = 100
        Me.TB_add2.Size = New System.Drawing.Size(310, 20)
        Me.TB_add2.TabIndex = 5
        Me.TB_add2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_add3
        '
        Me.Label_add3.AutoSize = True
        Me.Label_add3.Location = New System.Drawing.Point(12, 99)
        Me.Label_add3.Name = "Label_add3"
        Me.Label_add3.TabIndex = 6
        Me.Label_add3.Text = "Address Line 3"
        '
        'TB_add3
        '
        Me.TB_add3.DecLen = CType(0, Short)
        Me.TB_add3.Location = New System.Drawing.Point(120, 96)
        Me.TB_add3.Name = "TB_add3"
        Me.TB_add3.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_add3.Onchanged = False
        Me.TB_add3.MaxLength = 100
        Me.TB_add3.Size = New System.Drawing.Size(310, 20)
        Me.TB_add3.TabIndex = 7
        Me.TB_add3.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_city
        '
        Me.Label_city.AutoSize = True
        Me.Label_city.Location = New System.Drawing.Point(12, 127)
        Me.Label_city.Name = "Label_city"
        Me.Label_city.TabIndex = 8
        Me.Label_city.Text = "City"
        '
        'TB_city
        '
        Me.TB_city.DecLen = CType(0, Short)
        Me.TB_city.Location = New System.Drawing.Point(120, 124)
        Me.TB_city.Name = "TB_city"
        Me.TB_city.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_city.Onchanged = False
        Me.TB_city.MaxLength = 100
        Me.TB_city.Size = New System.Drawing.Size(310, 20)
        Me.TB_city.TabIndex = 9
        Me.TB_city.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_state
        '
        Me.Label_state.AutoSize = True
        Me.Label_state.Location = New System.Drawing.Point(12, 155)
        Me.Label_state.Name = "Label_state"
        Me.Label_state.TabIndex = 10
        Me.Label_state.Text = "State"
        '
        'TB_state
        '
        Me.TB_state.DecLen = CType(0, Short)
        Me.TB_state.Location = New System.Drawing.Point(120, 152)
        Me.TB_state.Name = "TB_state"
        Me.TB_state.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_state.Onchanged = False
        Me.TB_state.MaxLength = 100
        Me.TB_state.Size = New System.Drawing.Size(310, 20)
        Me.TB_state.TabIndex = 11
        Me.TB_state.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_pin
        '
        Me.Label_pin.AutoSize = True
        Me.Label_pin.Location = New System.Drawing.Point(12, 183)
        Me.Label_pin.Name = "Label_pin"
        Me.Label_pin.TabIndex = 12
        Me.Label_pin.Text = "PIN"
        '
        'TB_pin
        '
        Me.TB_pin.DecLen = CType(0, Short)
        Me.TB_pin.Location = New System.Drawing.Point(120, 180)
        Me.TB_pin.Name = "TB_pin"
        Me.TB_pin.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_pin.Onchanged = False
        Me.TB_pin.MaxLength = 100
        Me.TB_pin.Size = New System.Drawing.Size(310, 20)
        Me.TB_pin.TabIndex = 13
        Me.TB_pin.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_phone
        '
        Me.Label_phone.AutoSize = True
        Me.Label_phone.Location = New System.Drawing.Point(12, 211)
        Me.Label_phone.Name = "Label_phone"
        Me.Label_phone.TabIndex = 14
        Me.Label_phone.Text = "Phone"
        '
        'TB_phone
        '
        Me.TB_phone.DecLen = CType(0, Short)
        Me.TB_phone.Location = New System.Drawing.Point(120, 208)
        Me.TB_phone.Name = "TB_phone"
        Me.TB_phone.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_phone.Onchanged = False
        Me.TB_phone.MaxLength = 100
        Me.TB_phone.Size = New System.Drawing.Size(310, 20)
        Me.TB_phone.TabIndex = 15
        Me.TB_phone.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_email
        '
        Me.Label_email.AutoSize = True
        Me.Label_email.Location = New System.Drawing.Point(12, 239)
        Me.Label_email.Name = "Label_email"
        Me.Label_email.TabIndex = 16
        Me.Label_email.Text = "E-Mail"
        '
        'TB_email
        '
        Me.TB_email.DecLen = CType(0, Short)
        Me.TB_email.Location = New System.Drawing.Point(120, 236)
        Me.TB_email.Name = "TB_email"
        Me.TB_email.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_email.Onchanged = False
        Me.TB_email.MaxLength = 100
        Me.TB_email.Size = New System.Drawing.Size(310, 20)
        Me.TB_email.TabIndex = 17
        Me.TB_email.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_gstin
        '
        Me.Label_gstin.AutoSize = True
        Me.Label_gstin.Location = New System.Drawing.Point(12, 267)
        Me.Label_gstin.Name = "Label_gstin"
        Me.Label_gstin.TabIndex = 18
        Me.Label_gstin.Text = "GSTIN"
        '
        'TB_gstin
        '
        Me.TB_gstin.DecLen = CType(0, Short)
        Me.TB_gstin.Location = New System.Drawing.Point(120, 264)
        Me.TB_gstin.Name = "TB_gstin"
        Me.TB_gstin.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_gstin.Onchanged = False
        Me.TB_gstin.MaxLength = 100
        Me.TB_gstin.Size = New System.Drawing.Size(310, 20)
        Me.TB_gstin.TabIndex = 19
        Me.TB_gstin.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_idtype
        '
        Me.Label_idtype.AutoSize = True
        Me.Label_idtype.Location = New System.Drawing.Point(12, 295)
        Me.Label_idtype.Name = "Label_idtype"
        Me.Label_idtype.TabIndex = 20
        Me.Label_idtype.Text = "ID Type"
        '
        'TB_idtype
        '
        Me.TB_idtype.DecLen = CType(0, Short)
        Me.TB_idtype.Location = New System.Drawing.Point(120, 292)
        Me.TB_idtype.Name = "TB_idtype"
        Me.TB_idtype.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_idtype.Onchanged = False
        Me.TB_idtype.MaxLength = 100
        Me.TB_idtype.Size = New System.Drawing.Size(310, 20)
        Me.TB_idtype.TabIndex = 21
        Me.TB_idtype.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label_idno
        '
        Me.Label_idno.AutoSize = True
        Me.Label_idno.Location = New System.Drawing.Point(12, 323)
        Me.Label_idno.Name = "Label_idno"
        Me.Label_idno.TabIndex = 22
        Me.Label_idno.Text = "ID Number"
        '
        'TB_idno
        '
        Me.TB_idno.DecLen = CType(0, Short)
        Me.TB_idno.Location = New System.Drawing.Point(120, 320)
        Me.TB_idno.Name = "TB_idno"
        Me.TB_idno.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB_idno.Onchanged = False
        Me.TB_idno.MaxLength = 100
        Me.TB_idno.Size = New System.Drawing.Size(310, 20)
        Me.TB_idno.TabIndex = 23
        Me.TB_idno.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(264, 353)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUpdate.Size = New System.Drawing.Size(80, 25)
        Me.ButtonUpdate.TabIndex = 24
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(350, 353)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 25
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_EditArchive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 388)
        Me.Controls.Add(Me.Label_name)
        Me.Controls.Add(Me.TB_name)
        Me.Controls.Add(Me.Label_add1)
        Me.Controls.Add(Me.TB_add1)
        Me.Controls.Add(Me.Label_add2)
        Me.Controls.Add(Me.TB_add2)
        Me.Controls.Add(Me.Label_add3)
        Me.Controls.Add(Me.TB_add3)
        Me.Controls.Add(Me.Label_city)
        Me.Controls.Add(Me.TB_city)
        Me.Controls.Add(Me.Label_state)
        Me.Controls.Add(Me.TB_state)
        Me.Controls.Add(Me.Label_pin)
        Me.Controls.Add(Me.TB_pin)
        Me.Controls.Add(Me.Label_phone)
        Me.Controls.Add(Me.TB_phone)
        Me.Controls.Add(Me.Label_email)
        Me.Controls.Add(Me.TB_email)
        Me.Controls.Add(Me.Label_gstin)
        Me.Controls.Add(Me.TB_gstin)
        Me.Controls.Add(Me.Label_idtype)
        Me.Controls.Add(Me.TB_idtype)
        Me.Controls.Add(Me.Label_idno)
        Me.Controls.Add(Me.TB_idno)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_EditArchive"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Guest Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_name As System.Windows.Forms.Label
    Friend WithEvents TB_name As JalroDex.TBNUmber
    Friend WithEvents Label_add1 As System.Windows.Forms.Label
    Friend WithEvents TB_add1 As JalroDex.TBNUmber
    Friend WithEvents Label_add2 As System.Windows.Forms.Label
    Friend WithEvents TB_add2 As JalroDex.TBNUmber
    Friend WithEvents Label_add3 As System.Windows.Forms.Label
    Friend WithEvents TB_add3 As JalroDex.TBNUmber
    Friend WithEvents Label_city As System.Windows.Forms.Label
    Friend WithEvents TB_city As JalroDex.TBNUmber
    Friend WithEvents Label_state As System.Windows.Forms.Label
    Friend WithEvents TB_state As JalroDex.TBNUmber
    Friend WithEvents Label_pin As System.Windows.Forms.Label
    Friend WithEvents TB_pin As JalroDex.TBNUmber
    Friend WithEvents Label_phone As System.Windows.Forms.Label
    Friend WithEvents TB_phone As JalroDex.TBNUmber
    Friend WithEvents Label_email As System.Windows.Forms.Label
    Friend WithEvents TB_email As JalroDex.TBNUmber
    Friend WithEvents Label_gstin As System.Windows.Forms.Label
    Friend WithEvents TB_gstin As JalroDex.TBNUmber
    Friend WithEvents Label_idtype As System.Windows.Forms.Label
    Friend WithEvents TB_idtype As JalroDex.TBNUmber
    Friend WithEvents Label_idno As System.Windows.Forms.Label
    Friend WithEvents TB_idno As JalroDex.TBNUmber
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
