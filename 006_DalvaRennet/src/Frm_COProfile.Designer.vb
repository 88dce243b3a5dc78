<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_COProfile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_COProfile))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LCoName = New System.Windows.Forms.Label()
        Me.LAdd1 = New System.Windows.Forms.Label()
        Me.LAdd2 = New System.Windows.Forms.Label()
        Me.LAdd3 = New System.Windows.Forms.Label()
        Me.LCity = New System.Windows.Forms.Label()
        Me.LState = New System.Windows.Forms.Label()
        Me.LPIN = New System.Windows.Forms.Label()
        Me.LPhoneNo = New System.Windows.Forms.Label()
        Me.LFax = New System.Windows.Forms.Label()
        Me.LEMail = New System.Windows.Forms.Label()
        Me.LContact = New System.Windows.Forms.Label()
        Me.TB1 = New JalroDex.TBNUmber()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(12, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(12, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 22)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label3.Location = New System.Drawing.Point(12, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 22)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "City"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label4.Location = New System.Drawing.Point(12, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 22)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "State"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label5.Location = New System.Drawing.Point(12, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 22)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "PIN"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label6.Location = New System.Drawing.Point(12, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 22)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Phone No."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label7.Location = New System.Drawing.Point(12, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 22)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Fax"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.UseMnemonic = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label8.Location = New System.Drawing.Point(12, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 22)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "e-Mail"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label9.Location = New System.Drawing.Point(12, 250)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 22)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Contact Person"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LCoName
        '
        Me.LCoName.BackColor = System.Drawing.Color.Transparent
        Me.LCoName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCoName.ForeColor = System.Drawing.Color.IndianRed
        Me.LCoName.Location = New System.Drawing.Point(111, 5)
        Me.LCoName.Name = "LCoName"
        Me.LCoName.Size = New System.Drawing.Size(202, 22)
        Me.LCoName.TabIndex = 9
        Me.LCoName.Text = "Contact Person"
        Me.LCoName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAdd1
        '
        Me.LAdd1.BackColor = System.Drawing.Color.Transparent
        Me.LAdd1.Location = New System.Drawing.Point(111, 27)
        Me.LAdd1.Name = "LAdd1"
        Me.LAdd1.Size = New System.Drawing.Size(202, 22)
        Me.LAdd1.TabIndex = 10
        Me.LAdd1.Text = "Contact Person"
        Me.LAdd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAdd2
        '
        Me.LAdd2.BackColor = System.Drawing.Color.Transparent
        Me.LAdd2.Location = New System.Drawing.Point(111, 49)
        Me.LAdd2.Name = "LAdd2"
        Me.LAdd2.Size = New System.Drawing.Size(202, 22)
        Me.LAdd2.TabIndex = 11
        Me.LAdd2.Text = "Contact Person"
        Me.LAdd2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAdd3
        '
        Me.LAdd3.BackColor = System.Drawing.Color.Transparent
        Me.LAdd3.Location = New System.Drawing.Point(111, 71)
        Me.LAdd3.Name = "LAdd3"
        Me.LAdd3.Size = New System.Drawing.Size(202, 22)
        Me.LAdd3.TabIndex = 12
        Me.LAdd3.Text = "Contact Person"
        Me.LAdd3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LCity
        '
        Me.LCity.BackColor = System.Drawing.Color.Transparent
        Me.LCity.Location = New System.Drawing.Point(111, 93)
        Me.LCity.Name = "LCity"
        Me.LCity.Size = New System.Drawing.Size(202, 22)
        Me.LCity.TabIndex = 14
        Me.LCity.Text = "Contact Person"
        Me.LCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LState
        '
        Me.LState.BackColor = System.Drawing.Color.Transparent
        Me.LState.Location = New System.Drawing.Point(111, 115)
        Me.LState.Name = "LState"
        Me.LState.Size = New System.Drawing.Size(202, 22)
        Me.LState.TabIndex = 15
        Me.LState.Text = "Contact Person"
        Me.LState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LPIN
        '
        Me.LPIN.BackColor = System.Drawing.Color.Transparent
        Me.LPIN.Location = New System.Drawing.Point(111, 137)
        Me.LPIN.Name = "LPIN"
        Me.LPIN.Size = New System.Drawing.Size(202, 22)
        Me.LPIN.TabIndex = 16
        Me.LPIN.Text = "Contact Person"
        Me.LPIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LPhoneNo
        '
        Me.LPhoneNo.BackColor = System.Drawing.Color.Transparent
        Me.LPhoneNo.Location = New System.Drawing.Point(111, 170)
        Me.LPhoneNo.Name = "LPhoneNo"
        Me.LPhoneNo.Size = New System.Drawing.Size(202, 22)
        Me.LPhoneNo.TabIndex = 17
        Me.LPhoneNo.Text = "Contact Person"
        Me.LPhoneNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LFax
        '
        Me.LFax.BackColor = System.Drawing.Color.Transparent
        Me.LFax.Location = New System.Drawing.Point(111, 192)
        Me.LFax.Name = "LFax"
        Me.LFax.Size = New System.Drawing.Size(202, 22)
        Me.LFax.TabIndex = 18
        Me.LFax.Text = "Contact Person"
        Me.LFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LEMail
        '
        Me.LEMail.BackColor = System.Drawing.Color.Transparent
        Me.LEMail.Location = New System.Drawing.Point(111, 214)
        Me.LEMail.Name = "LEMail"
        Me.LEMail.Size = New System.Drawing.Size(202, 22)
        Me.LEMail.TabIndex = 19
        Me.LEMail.Text = "Contact Person"
        Me.LEMail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LContact
        '
        Me.LContact.BackColor = System.Drawing.Color.Transparent
        Me.LContact.Location = New System.Drawing.Point(111, 250)
        Me.LContact.Name = "LContact"
        Me.LContact.Size = New System.Drawing.Size(202, 22)
        Me.LContact.TabIndex = 20
        Me.LContact.Text = "Contact Person"
        Me.LContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB1
        '
        Me.TB1.DecLen = CType(0, Short)
        Me.TB1.Location = New System.Drawing.Point(319, 6)
        Me.TB1.Multiline = True
        Me.TB1.Name = "TB1"
        Me.TB1.NumOnly = JalroDex.TBNUmber.Numonly1.Integer
        Me.TB1.Size = New System.Drawing.Size(227, 266)
        Me.TB1.TabIndex = 21
        Me.TB1.TextCase = JalroDex.TBNUmber.TextCase1.Title
        '
        'Frm_COProfile
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(558, 287)
        Me.Controls.Add(Me.TB1)
        Me.Controls.Add(Me.LContact)
        Me.Controls.Add(Me.LEMail)
        Me.Controls.Add(Me.LFax)
        Me.Controls.Add(Me.LPhoneNo)
        Me.Controls.Add(Me.LPIN)
        Me.Controls.Add(Me.LState)
        Me.Controls.Add(Me.LCity)
        Me.Controls.Add(Me.LAdd3)
        Me.Controls.Add(Me.LAdd2)
        Me.Controls.Add(Me.LAdd1)
        Me.Controls.Add(Me.LCoName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_COProfile"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Company Profile"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LCoName As System.Windows.Forms.Label
    Friend WithEvents LAdd1 As System.Windows.Forms.Label
    Friend WithEvents LAdd2 As System.Windows.Forms.Label
    Friend WithEvents LAdd3 As System.Windows.Forms.Label
    Friend WithEvents LCity As System.Windows.Forms.Label
    Friend WithEvents LState As System.Windows.Forms.Label
    Friend WithEvents LPIN As System.Windows.Forms.Label
    Friend WithEvents LPhoneNo As System.Windows.Forms.Label
    Friend WithEvents LFax As System.Windows.Forms.Label
    Friend WithEvents LEMail As System.Windows.Forms.Label
    Friend WithEvents LContact As System.Windows.Forms.Label
    Friend WithEvents TB1 As JalroDex.TBNUmber
End Class
