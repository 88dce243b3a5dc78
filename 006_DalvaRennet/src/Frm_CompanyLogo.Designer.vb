<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CompanyLogo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CompanyLogo))
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBoxCo = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        Me.ButtonLogo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonFooter = New System.Windows.Forms.Button()
        Me.ButtonSaveFooter = New System.Windows.Forms.Button()
        Me.OFD2 = New System.Windows.Forms.OpenFileDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(137, 502)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(163, 35)
        Me.ButtonUpdate.TabIndex = 136
        Me.ButtonUpdate.Text = "&Save"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonClose.Location = New System.Drawing.Point(907, 563)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(97, 54)
        Me.ButtonClose.TabIndex = 135
        Me.ButtonClose.Text = "&Exit"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(109, 117)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(270, 21)
        Me.Label12.TabIndex = 163
        Me.Label12.Text = "Select the Company to Edit Details"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxCo
        '
        Me.ComboBoxCo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxCo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCo.FormattingEnabled = True
        Me.ComboBoxCo.Location = New System.Drawing.Point(112, 141)
        Me.ComboBoxCo.Name = "ComboBoxCo"
        Me.ComboBoxCo.Size = New System.Drawing.Size(267, 23)
        Me.ComboBoxCo.TabIndex = 162
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(114, 216)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(186, 177)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 164
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(418, 216)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(408, 177)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 165
        Me.PictureBox2.TabStop = False
        '
        'ButtonLogo
        '
        Me.ButtonLogo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonLogo.Location = New System.Drawing.Point(137, 419)
        Me.ButtonLogo.Name = "ButtonLogo"
        Me.ButtonLogo.Size = New System.Drawing.Size(163, 35)
        Me.ButtonLogo.TabIndex = 166
        Me.ButtonLogo.Text = "Select Picture"
        Me.ButtonLogo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 457)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(288, 42)
        Me.Label1.TabIndex = 167
        Me.Label1.Text = "File Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(466, 457)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(288, 42)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "File Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonFooter
        '
        Me.ButtonFooter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonFooter.Location = New System.Drawing.Point(591, 419)
        Me.ButtonFooter.Name = "ButtonFooter"
        Me.ButtonFooter.Size = New System.Drawing.Size(163, 35)
        Me.ButtonFooter.TabIndex = 169
        Me.ButtonFooter.Text = "Select Picture"
        Me.ButtonFooter.UseVisualStyleBackColor = True
        '
        'ButtonSaveFooter
        '
        Me.ButtonSaveFooter.Image = CType(resources.GetObject("ButtonSaveFooter.Image"), System.Drawing.Image)
        Me.ButtonSaveFooter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonSaveFooter.Location = New System.Drawing.Point(591, 502)
        Me.ButtonSaveFooter.Name = "ButtonSaveFooter"
        Me.ButtonSaveFooter.Size = New System.Drawing.Size(163, 35)
        Me.ButtonSaveFooter.TabIndex = 168
        Me.ButtonSaveFooter.Text = "&Save"
        Me.ButtonSaveFooter.UseVisualStyleBackColor = True
        '
        'OFD2
        '
        Me.OFD2.FileName = "OFD2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(112, 395)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 30)
        Me.Label3.TabIndex = 171
        Me.Label3.Text = "Suggested Size 1000 X 1000 Pixels" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Must be Square  shaped." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(415, 396)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(305, 30)
        Me.Label4.TabIndex = 172
        Me.Label4.Text = "Suggested Size 2000 X 10175 Pixels" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Height can be below 2000 and width should be 10175 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Frm_CompanyLogo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonFooter)
        Me.Controls.Add(Me.ButtonSaveFooter)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonLogo)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComboBoxCo)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_CompanyLogo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Logo Setting for Companies"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCo As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButtonLogo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonFooter As System.Windows.Forms.Button
    Friend WithEvents ButtonSaveFooter As System.Windows.Forms.Button
    Friend WithEvents OFD2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
