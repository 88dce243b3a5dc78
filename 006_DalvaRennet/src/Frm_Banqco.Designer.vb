<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Banqco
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBName = New JalroDex.TBNUmber()
        Me.TBAdd1 = New JalroDex.TBNUmber()
        Me.TBAdd2 = New JalroDex.TBNUmber()
        Me.TBAdd3 = New JalroDex.TBNUmber()
        Me.TBCity = New JalroDex.TBNUmber()
        Me.TBState = New JalroDex.TBNUmber()
        Me.TBPhone = New JalroDex.TBNUmber()
        Me.TBEmail = New JalroDex.TBNUmber()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBWebsite = New JalroDex.TBNUmber()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBInfo1 = New JalroDex.TBNUmber()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBCompany = New JalroDex.TBNUmber()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(879, 558)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 32)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(255, 245)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(213, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Address 2"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(255, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(213, 22)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Address 1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(255, 170)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(213, 22)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Baquet Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(255, 284)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(213, 22)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Address 3"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(255, 398)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(213, 22)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Phonoe No"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(255, 360)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(213, 22)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "State"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(255, 315)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(213, 22)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "City"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBName
        '
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Location = New System.Drawing.Point(485, 173)
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.One
        Me.TBName.Onchanged = False
        Me.TBName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBName.Size = New System.Drawing.Size(221, 20)
        Me.TBName.TabIndex = 1
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.Case_as_typed
        '
        'TBAdd1
        '
        Me.TBAdd1.DecLen = CType(0, Short)
        Me.TBAdd1.Location = New System.Drawing.Point(485, 209)
        Me.TBAdd1.MaxLength = 100
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.One
        Me.TBAdd1.Onchanged = False
        Me.TBAdd1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd1.Size = New System.Drawing.Size(221, 20)
        Me.TBAdd1.TabIndex = 2
        Me.TBAdd1.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBAdd2
        '
        Me.TBAdd2.DecLen = CType(0, Short)
        Me.TBAdd2.Location = New System.Drawing.Point(485, 245)
        Me.TBAdd2.MaxLength = 100
        Me.TBAdd2.Name = "TBAdd2"
        Me.TBAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.One
        Me.TBAdd2.Onchanged = False
        Me.TBAdd2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd2.Size = New System.Drawing.Size(221, 20)
        Me.TBAdd2.TabIndex = 3
        Me.TBAdd2.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBAdd3
        '
        Me.TBAdd3.DecLen = CType(0, Short)
        Me.TBAdd3.Location = New System.Drawing.Point(485, 284)
        Me.TBAdd3.MaxLength = 100
        Me.TBAdd3.Name = "TBAdd3"
        Me.TBAdd3.NumOnly = JalroDex.TBNUmber.Numonly1.One
        Me.TBAdd3.Onchanged = False
        Me.TBAdd3.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAdd3.Size = New System.Drawing.Size(221, 20)
        Me.TBAdd3.TabIndex = 4
        Me.TBAdd3.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBCity
        '
        Me.TBCity.DecLen = CType(0, Short)
        Me.TBCity.Location = New System.Drawing.Point(485, 317)
        Me.TBCity.MaxLength = 100
        Me.TBCity.Name = "TBCity"
        Me.TBCity.NumOnly = JalroDex.TBNUmber.Numonly1.One
        Me.TBCity.Onchanged = False
        Me.TBCity.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCity.Size = New System.Drawing.Size(221, 20)
        Me.TBCity.TabIndex = 5
        Me.TBCity.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBState
        '
        Me.TBState.DecLen = CType(0, Short)
        Me.TBState.Location = New System.Drawing.Point(485, 360)
        Me.TBState.MaxLength = 100
        Me.TBState.Name = "TBState"
        Me.TBState.NumOnly = JalroDex.TBNUmber.Numonly1.One
        Me.TBState.Onchanged = False
        Me.TBState.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBState.Size = New System.Drawing.Size(221, 20)
        Me.TBState.TabIndex = 6
        Me.TBState.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBPhone
        '
        Me.TBPhone.DecLen = CType(0, Short)
        Me.TBPhone.Location = New System.Drawing.Point(485, 398)
        Me.TBPhone.MaxLength = 100
        Me.TBPhone.Name = "TBPhone"
        Me.TBPhone.NumOnly = JalroDex.TBNUmber.Numonly1.One
        Me.TBPhone.Onchanged = False
        Me.TBPhone.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPhone.Size = New System.Drawing.Size(221, 20)
        Me.TBPhone.TabIndex = 7
        Me.TBPhone.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBEmail
        '
        Me.TBEmail.DecLen = CType(0, Short)
        Me.TBEmail.Location = New System.Drawing.Point(485, 436)
        Me.TBEmail.MaxLength = 100
        Me.TBEmail.Name = "TBEmail"
        Me.TBEmail.NumOnly = JalroDex.TBNUmber.Numonly1.One
        Me.TBEmail.Onchanged = False
        Me.TBEmail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEmail.Size = New System.Drawing.Size(221, 20)
        Me.TBEmail.TabIndex = 8
        Me.TBEmail.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(255, 436)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(213, 22)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Email Id"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBWebsite
        '
        Me.TBWebsite.DecLen = CType(0, Short)
        Me.TBWebsite.Location = New System.Drawing.Point(485, 474)
        Me.TBWebsite.MaxLength = 100
        Me.TBWebsite.Name = "TBWebsite"
        Me.TBWebsite.NumOnly = JalroDex.TBNUmber.Numonly1.One
        Me.TBWebsite.Onchanged = False
        Me.TBWebsite.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBWebsite.Size = New System.Drawing.Size(221, 20)
        Me.TBWebsite.TabIndex = 9
        Me.TBWebsite.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(255, 474)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(213, 22)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Website"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBInfo1
        '
        Me.TBInfo1.DecLen = CType(0, Short)
        Me.TBInfo1.Location = New System.Drawing.Point(485, 515)
        Me.TBInfo1.MaxLength = 100
        Me.TBInfo1.Name = "TBInfo1"
        Me.TBInfo1.NumOnly = JalroDex.TBNUmber.Numonly1.One
        Me.TBInfo1.Onchanged = False
        Me.TBInfo1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBInfo1.Size = New System.Drawing.Size(221, 20)
        Me.TBInfo1.TabIndex = 10
        Me.TBInfo1.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(255, 515)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(213, 22)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Info line !"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBCompany
        '
        Me.TBCompany.DecLen = CType(0, Short)
        Me.TBCompany.Location = New System.Drawing.Point(485, 127)
        Me.TBCompany.MaxLength = 1
        Me.TBCompany.Name = "TBCompany"
        Me.TBCompany.NumOnly = JalroDex.TBNUmber.Numonly1.Two
        Me.TBCompany.Onchanged = False
        Me.TBCompany.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCompany.Size = New System.Drawing.Size(221, 20)
        Me.TBCompany.TabIndex = 0
        Me.TBCompany.TextCase = JalroDex.TBNUmber.TextCase1.Proper
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(255, 127)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(213, 22)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Company"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(762, 558)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 32)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "&Update"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Frm_Banqco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 641)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TBCompany)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TBInfo1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TBWebsite)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TBEmail)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TBPhone)
        Me.Controls.Add(Me.TBState)
        Me.Controls.Add(Me.TBCity)
        Me.Controls.Add(Me.TBAdd3)
        Me.Controls.Add(Me.TBAdd2)
        Me.Controls.Add(Me.TBAdd1)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Frm_Banqco"
        Me.Text = "Frm_Banqco"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents TBAdd2 As JalroDex.TBNUmber
    Friend WithEvents TBAdd3 As JalroDex.TBNUmber
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents TBState As JalroDex.TBNUmber
    Friend WithEvents TBPhone As JalroDex.TBNUmber
    Friend WithEvents TBEmail As JalroDex.TBNUmber
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TBWebsite As JalroDex.TBNUmber
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBInfo1 As JalroDex.TBNUmber
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TBCompany As JalroDex.TBNUmber
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
