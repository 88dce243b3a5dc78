<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_BillPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_BillPrint))
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBoxSplit = New System.Windows.Forms.CheckBox()
        Me.CheckBoxConsolidation = New System.Windows.Forms.CheckBox()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ComboBoxCO = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonSFD = New System.Windows.Forms.Button()
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TBPDF = New JalroDex.TBNUmber()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxPDF = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GSTFormat = New System.Windows.Forms.RadioButton()
        Me.LTFormat = New System.Windows.Forms.RadioButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBoxGL = New System.Windows.Forms.GroupBox()
        Me.ComboBoxGL = New System.Windows.Forms.ComboBox()
        Me.CheckBoxGL1 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxGL.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonClose.Location = New System.Drawing.Point(943, 536)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(61, 65)
        Me.ButtonClose.TabIndex = 10
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(201, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Select Period"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(201, 211)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Select Company"
        '
        'CheckBoxSplit
        '
        Me.CheckBoxSplit.AutoSize = True
        Me.CheckBoxSplit.Location = New System.Drawing.Point(10, 19)
        Me.CheckBoxSplit.Name = "CheckBoxSplit"
        Me.CheckBoxSplit.Size = New System.Drawing.Size(91, 17)
        Me.CheckBoxSplit.TabIndex = 15
        Me.CheckBoxSplit.Text = "Print Split Bills"
        Me.CheckBoxSplit.UseVisualStyleBackColor = True
        '
        'CheckBoxConsolidation
        '
        Me.CheckBoxConsolidation.AutoSize = True
        Me.CheckBoxConsolidation.Location = New System.Drawing.Point(10, 42)
        Me.CheckBoxConsolidation.Name = "CheckBoxConsolidation"
        Me.CheckBoxConsolidation.Size = New System.Drawing.Size(201, 17)
        Me.CheckBoxConsolidation.TabIndex = 16
        Me.CheckBoxConsolidation.Text = "Do not Print Consolidation in Main Bill"
        Me.CheckBoxConsolidation.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Image = CType(resources.GetObject("ButtonPrint.Image"), System.Drawing.Image)
        Me.ButtonPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPrint.Location = New System.Drawing.Point(876, 536)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(61, 65)
        Me.ButtonPrint.TabIndex = 17
        Me.ButtonPrint.Text = "&Start"
        Me.ButtonPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'ComboBoxCO
        '
        Me.ComboBoxCO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCO.FormattingEnabled = True
        Me.ComboBoxCO.Location = New System.Drawing.Point(205, 232)
        Me.ComboBoxCO.Name = "ComboBoxCO"
        Me.ComboBoxCO.Size = New System.Drawing.Size(282, 21)
        Me.ComboBoxCO.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(3, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(657, 15)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Files Added"
        '
        'ButtonSFD
        '
        Me.ButtonSFD.Location = New System.Drawing.Point(639, 2)
        Me.ButtonSFD.Name = "ButtonSFD"
        Me.ButtonSFD.Size = New System.Drawing.Size(33, 23)
        Me.ButtonSFD.TabIndex = 22
        Me.ButtonSFD.Text = "..."
        Me.ButtonSFD.UseVisualStyleBackColor = True
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(6, 43)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(623, 13)
        Me.PB1.TabIndex = 23
        '
        'TBPDF
        '
        Me.TBPDF.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TBPDF.DecLen = CType(0, Short)
        Me.TBPDF.Location = New System.Drawing.Point(4, 2)
        Me.TBPDF.Name = "TBPDF"
        Me.TBPDF.NumOnly = JalroDex.TBNUmber.Numonly1.STRING_ALL
        Me.TBPDF.Onchanged = False
        Me.TBPDF.ReadOnly = True
        Me.TBPDF.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPDF.Size = New System.Drawing.Size(623, 20)
        Me.TBPDF.TabIndex = 20
        Me.TBPDF.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(204, 152)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(248, 49)
        Me.ActiveDPNet1.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(612, 62)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 31)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "&Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Honeydew
        Me.GroupBox1.Controls.Add(Me.PB1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.ButtonSFD)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TBPDF)
        Me.GroupBox1.Location = New System.Drawing.Point(200, 396)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(679, 104)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'ComboBoxPDF
        '
        Me.ComboBoxPDF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPDF.FormattingEnabled = True
        Me.ComboBoxPDF.Items.AddRange(New Object() {"Default Printer", "Store in Single PDF file"})
        Me.ComboBoxPDF.Location = New System.Drawing.Point(352, 40)
        Me.ComboBoxPDF.Name = "ComboBoxPDF"
        Me.ComboBoxPDF.Size = New System.Drawing.Size(282, 21)
        Me.ComboBoxPDF.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(349, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Output To"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox2.Controls.Add(Me.ComboBoxPDF)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.CheckBoxConsolidation)
        Me.GroupBox2.Controls.Add(Me.CheckBoxSplit)
        Me.GroupBox2.Location = New System.Drawing.Point(195, 305)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(665, 72)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Prefrences"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(203, 515)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(483, 60)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "NOTICE : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Your default setting for Bill format is New Format." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To get the PDF to be saved then ""CutePDF"" must be your Default Printer which please note" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label5.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GSTFormat)
        Me.GroupBox3.Controls.Add(Me.LTFormat)
        Me.GroupBox3.Location = New System.Drawing.Point(531, 190)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(144, 63)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bill Format"
        '
        'GSTFormat
        '
        Me.GSTFormat.AutoSize = True
        Me.GSTFormat.Location = New System.Drawing.Point(16, 40)
        Me.GSTFormat.Name = "GSTFormat"
        Me.GSTFormat.Size = New System.Drawing.Size(82, 17)
        Me.GSTFormat.TabIndex = 1
        Me.GSTFormat.TabStop = True
        Me.GSTFormat.Text = "GST Format"
        Me.GSTFormat.UseVisualStyleBackColor = True
        '
        'LTFormat
        '
        Me.LTFormat.AutoSize = True
        Me.LTFormat.Location = New System.Drawing.Point(16, 17)
        Me.LTFormat.Name = "LTFormat"
        Me.LTFormat.Size = New System.Drawing.Size(73, 17)
        Me.LTFormat.TabIndex = 0
        Me.LTFormat.TabStop = True
        Me.LTFormat.Text = "LT Format"
        Me.LTFormat.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"All Bills", "Cash Bill", "Credit Card", "DD/CHeque", "GL Account", "Other Room Account"})
        Me.ComboBox1.Location = New System.Drawing.Point(204, 278)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(282, 21)
        Me.ComboBox1.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(203, 262)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(147, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Select Payment Mode to Print"
        '
        'GroupBoxGL
        '
        Me.GroupBoxGL.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBoxGL.Controls.Add(Me.ComboBoxGL)
        Me.GroupBoxGL.Controls.Add(Me.CheckBoxGL1)
        Me.GroupBoxGL.Location = New System.Drawing.Point(533, 255)
        Me.GroupBoxGL.Name = "GroupBoxGL"
        Me.GroupBoxGL.Size = New System.Drawing.Size(419, 50)
        Me.GroupBoxGL.TabIndex = 33
        Me.GroupBoxGL.TabStop = False
        Me.GroupBoxGL.Text = "GL Account"
        Me.GroupBoxGL.Visible = False
        '
        'ComboBoxGL
        '
        Me.ComboBoxGL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGL.FormattingEnabled = True
        Me.ComboBoxGL.Location = New System.Drawing.Point(105, 16)
        Me.ComboBoxGL.Name = "ComboBoxGL"
        Me.ComboBoxGL.Size = New System.Drawing.Size(282, 21)
        Me.ComboBoxGL.TabIndex = 19
        Me.ComboBoxGL.Visible = False
        '
        'CheckBoxGL1
        '
        Me.CheckBoxGL1.AutoSize = True
        Me.CheckBoxGL1.Location = New System.Drawing.Point(13, 18)
        Me.CheckBoxGL1.Name = "CheckBoxGL1"
        Me.CheckBoxGL1.Size = New System.Drawing.Size(77, 17)
        Me.CheckBoxGL1.TabIndex = 0
        Me.CheckBoxGL1.Text = "Single A/C"
        Me.CheckBoxGL1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(755, 546)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(31, 28)
        Me.Button2.TabIndex = 34
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(885, 384)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Label7"
        '
        'Frm_BillPrint
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBoxGL)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ComboBoxCO)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_BillPrint"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Bill Printing - Continuous"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBoxGL.ResumeLayout(False)
        Me.GroupBoxGL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSplit As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxConsolidation As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ComboBoxCO As System.Windows.Forms.ComboBox
    Friend WithEvents TBPDF As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonSFD As System.Windows.Forms.Button
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents FBD1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxPDF As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GSTFormat As System.Windows.Forms.RadioButton
    Friend WithEvents LTFormat As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxGL As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxGL As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxGL1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
