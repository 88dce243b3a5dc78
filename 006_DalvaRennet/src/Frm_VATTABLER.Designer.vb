<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_VATTABLER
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
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ComboBoxOutlets = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV1 = New JalroDex.MyDGV()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBoxVAT = New System.Windows.Forms.ComboBox()
        Me.ButtonNEW = New System.Windows.Forms.Button()
        Me.ButtonSAVE = New System.Windows.Forms.Button()
        Me.ButtonEDIT = New System.Windows.Forms.Button()
        Me.ButtonUPDATE = New System.Windows.Forms.Button()
        Me.ButtonCANCEL = New System.Windows.Forms.Button()
        Me.ButtonREFRESH = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(741, 509)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(145, 42)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&E x i t"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ComboBoxOutlets
        '
        Me.ComboBoxOutlets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOutlets.FormattingEnabled = True
        Me.ComboBoxOutlets.Location = New System.Drawing.Point(672, 72)
        Me.ComboBoxOutlets.Name = "ComboBoxOutlets"
        Me.ComboBoxOutlets.Size = New System.Drawing.Size(214, 21)
        Me.ComboBoxOutlets.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(669, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Outlet"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.DecLen = CType(0, Short)
        Me.DGV1.Location = New System.Drawing.Point(395, 161)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.NumOnly = CType(0, Short)
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(491, 302)
        Me.DGV1.TabIndex = 85
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(481, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(404, 29)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Service - B : VAT Applicable Setting"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(491, 135)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(158, 20)
        Me.DateTimePicker1.TabIndex = 87
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker2.Enabled = False
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(655, 135)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(158, 20)
        Me.DateTimePicker2.TabIndex = 88
        '
        'ComboBoxVAT
        '
        Me.ComboBoxVAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxVAT.Enabled = False
        Me.ComboBoxVAT.FormattingEnabled = True
        Me.ComboBoxVAT.Items.AddRange(New Object() {"No", "Yes"})
        Me.ComboBoxVAT.Location = New System.Drawing.Point(814, 134)
        Me.ComboBoxVAT.Name = "ComboBoxVAT"
        Me.ComboBoxVAT.Size = New System.Drawing.Size(72, 21)
        Me.ComboBoxVAT.TabIndex = 89
        '
        'ButtonNEW
        '
        Me.ButtonNEW.Location = New System.Drawing.Point(453, 469)
        Me.ButtonNEW.Name = "ButtonNEW"
        Me.ButtonNEW.Size = New System.Drawing.Size(72, 34)
        Me.ButtonNEW.TabIndex = 90
        Me.ButtonNEW.Text = "&New"
        Me.ButtonNEW.UseVisualStyleBackColor = True
        '
        'ButtonSAVE
        '
        Me.ButtonSAVE.Location = New System.Drawing.Point(525, 469)
        Me.ButtonSAVE.Name = "ButtonSAVE"
        Me.ButtonSAVE.Size = New System.Drawing.Size(72, 34)
        Me.ButtonSAVE.TabIndex = 91
        Me.ButtonSAVE.Text = "&Save"
        Me.ButtonSAVE.UseVisualStyleBackColor = True
        '
        'ButtonEDIT
        '
        Me.ButtonEDIT.Location = New System.Drawing.Point(597, 469)
        Me.ButtonEDIT.Name = "ButtonEDIT"
        Me.ButtonEDIT.Size = New System.Drawing.Size(72, 34)
        Me.ButtonEDIT.TabIndex = 92
        Me.ButtonEDIT.Text = "&Edit"
        Me.ButtonEDIT.UseVisualStyleBackColor = True
        '
        'ButtonUPDATE
        '
        Me.ButtonUPDATE.Location = New System.Drawing.Point(669, 469)
        Me.ButtonUPDATE.Name = "ButtonUPDATE"
        Me.ButtonUPDATE.Size = New System.Drawing.Size(72, 34)
        Me.ButtonUPDATE.TabIndex = 93
        Me.ButtonUPDATE.Text = "&Update"
        Me.ButtonUPDATE.UseVisualStyleBackColor = True
        '
        'ButtonCANCEL
        '
        Me.ButtonCANCEL.Location = New System.Drawing.Point(741, 469)
        Me.ButtonCANCEL.Name = "ButtonCANCEL"
        Me.ButtonCANCEL.Size = New System.Drawing.Size(72, 34)
        Me.ButtonCANCEL.TabIndex = 94
        Me.ButtonCANCEL.Text = "&Cancel"
        Me.ButtonCANCEL.UseVisualStyleBackColor = True
        '
        'ButtonREFRESH
        '
        Me.ButtonREFRESH.Location = New System.Drawing.Point(813, 469)
        Me.ButtonREFRESH.Name = "ButtonREFRESH"
        Me.ButtonREFRESH.Size = New System.Drawing.Size(72, 34)
        Me.ButtonREFRESH.TabIndex = 95
        Me.ButtonREFRESH.Text = "&Refresh"
        Me.ButtonREFRESH.UseVisualStyleBackColor = True
        '
        'Frm_VATTABLER
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(998, 671)
        Me.Controls.Add(Me.ButtonREFRESH)
        Me.Controls.Add(Me.ButtonCANCEL)
        Me.Controls.Add(Me.ButtonUPDATE)
        Me.Controls.Add(Me.ButtonEDIT)
        Me.Controls.Add(Me.ButtonSAVE)
        Me.Controls.Add(Me.ButtonNEW)
        Me.Controls.Add(Me.ComboBoxVAT)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxOutlets)
        Me.Controls.Add(Me.ButtonExit)
        Me.Name = "Frm_VATTABLER"
        Me.Text = "Frm_VATTABLER"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ComboBoxOutlets As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As JalroDex.MyDGV
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBoxVAT As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonNEW As System.Windows.Forms.Button
    Friend WithEvents ButtonSAVE As System.Windows.Forms.Button
    Friend WithEvents ButtonEDIT As System.Windows.Forms.Button
    Friend WithEvents ButtonUPDATE As System.Windows.Forms.Button
    Friend WithEvents ButtonCANCEL As System.Windows.Forms.Button
    Friend WithEvents ButtonREFRESH As System.Windows.Forms.Button
End Class
