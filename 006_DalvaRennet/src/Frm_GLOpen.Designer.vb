<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GLOpen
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
        Me.ComboBoxFY = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBName = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxFlag = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelGroup = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBoxAsset = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBoxOnAc = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TBAdd1 = New JalroDex.TBNUmber()
        Me.TBAdd2 = New JalroDex.TBNUmber()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBCity = New JalroDex.TBNUmber()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBPhone = New JalroDex.TBNUmber()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TBEmail = New JalroDex.TBNUmber()
        Me.LabelActno = New System.Windows.Forms.Label()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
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
        Me.ComboBoxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompany.FormattingEnabled = True
        Me.ComboBoxCompany.Location = New System.Drawing.Point(75, 12)
        Me.ComboBoxCompany.Name = "ComboBoxCompany"
        Me.ComboBoxCompany.Size = New System.Drawing.Size(250, 21)
        Me.ComboBoxCompany.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(340, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Fin. Year"
        '
        'ComboBoxFY
        '
        Me.ComboBoxFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFY.FormattingEnabled = True
        Me.ComboBoxFY.Location = New System.Drawing.Point(400, 12)
        Me.ComboBoxFY.Name = "ComboBoxFY"
        Me.ComboBoxFY.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxFY.TabIndex = 3
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.MultiSelect = False
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Location = New System.Drawing.Point(12, 45)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(440, 460)
        Me.DGV1.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(470, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Account Title"
        '
        'TBName
        '
        Me.TBName.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBName.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBName.Location = New System.Drawing.Point(570, 47)
        Me.TBName.Name = "TBName"
        Me.TBName.Size = New System.Drawing.Size(310, 20)
        Me.TBName.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(470, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Category"
        '
        'ComboBoxFlag
        '
        Me.ComboBoxFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFlag.FormattingEnabled = True
        Me.ComboBoxFlag.Location = New System.Drawing.Point(570, 77)
        Me.ComboBoxFlag.Name = "ComboBoxFlag"
        Me.ComboBoxFlag.Size = New System.Drawing.Size(310, 21)
        Me.ComboBoxFlag.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(470, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Group"
        '
        'LabelGroup
        '
        Me.LabelGroup.AutoSize = True
        Me.LabelGroup.Location = New System.Drawing.Point(570, 110)
        Me.LabelGroup.Name = "LabelGroup"
        Me.LabelGroup.TabIndex = 10
        Me.LabelGroup.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(470, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Sub-GL Type"
        '
        'ComboBoxAsset
        '
        Me.ComboBoxAsset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAsset.FormattingEnabled = True
        Me.ComboBoxAsset.Location = New System.Drawing.Point(570, 137)
        Me.ComboBoxAsset.Name = "ComboBoxAsset"
        Me.ComboBoxAsset.Size = New System.Drawing.Size(310, 21)
        Me.ComboBoxAsset.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(470, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Bill-wise"
        '
        'ComboBoxOnAc
        '
        Me.ComboBoxOnAc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOnAc.FormattingEnabled = True
        Me.ComboBoxOnAc.Location = New System.Drawing.Point(570, 167)
        Me.ComboBoxOnAc.Name = "ComboBoxOnAc"
        Me.ComboBoxOnAc.Size = New System.Drawing.Size(310, 21)
        Me.ComboBoxOnAc.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(470, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Address"
        '
        'TBAdd1
        '
        Me.TBAdd1.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBAdd1.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBAdd1.Location = New System.Drawing.Point(570, 197)
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.Size = New System.Drawing.Size(310, 20)
        Me.TBAdd1.TabIndex = 16
        '
        'TBAdd2
        '
        Me.TBAdd2.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBAdd2.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBAdd2.Location = New System.Drawing.Point(570, 223)
        Me.TBAdd2.Name = "TBAdd2"
        Me.TBAdd2.Size = New System.Drawing.Size(310, 20)
        Me.TBAdd2.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(470, 252)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "City"
        '
        'TBCity
        '
        Me.TBCity.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBCity.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBCity.Location = New System.Drawing.Point(570, 249)
        Me.TBCity.Name = "TBCity"
        Me.TBCity.Size = New System.Drawing.Size(310, 20)
        Me.TBCity.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(470, 278)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Phone"
        '
        'TBPhone
        '
        Me.TBPhone.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBPhone.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBPhone.Location = New System.Drawing.Point(570, 275)
        Me.TBPhone.Name = "TBPhone"
        Me.TBPhone.Size = New System.Drawing.Size(310, 20)
        Me.TBPhone.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(470, 304)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "E-Mail"
        '
        'TBEmail
        '
        Me.TBEmail.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBEmail.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        Me.TBEmail.Location = New System.Drawing.Point(570, 301)
        Me.TBEmail.Name = "TBEmail"
        Me.TBEmail.Size = New System.Drawing.Size(310, 20)
        Me.TBEmail.TabIndex = 23
        '
        'LabelActno
        '
        Me.LabelActno.AutoSize = True
        Me.LabelActno.Location = New System.Drawing.Point(570, 330)
        Me.LabelActno.Name = "LabelActno"
        Me.LabelActno.TabIndex = 24
        Me.LabelActno.Text = "New Account"
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(580, 515)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(95, 30)
        Me.ButtonNew.TabIndex = 25
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(680, 515)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(95, 30)
        Me.ButtonSave.TabIndex = 26
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(780, 515)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(95, 30)
        Me.ButtonClose.TabIndex = 27
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_GLOpen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.LabelActno)
        Me.Controls.Add(Me.TBEmail)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TBPhone)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TBCity)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TBAdd2)
        Me.Controls.Add(Me.TBAdd1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComboBoxOnAc)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBoxAsset)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LabelGroup)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBoxFlag)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ComboBoxFY)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "Frm_GLOpen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GL Account Opening / Editing"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFY As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFlag As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelGroup As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAsset As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOnAc As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents TBAdd2 As JalroDex.TBNUmber
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TBPhone As JalroDex.TBNUmber
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TBEmail As JalroDex.TBNUmber
    Friend WithEvents LabelActno As System.Windows.Forms.Label
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
