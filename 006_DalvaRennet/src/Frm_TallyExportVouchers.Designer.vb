<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TallyExportVouchers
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
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBFolder = New JalroDex.TBNUmber()
        Me.ButtonBrowse = New System.Windows.Forms.Button()
        Me.ButtonExport = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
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
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.Location = New System.Drawing.Point(600, 5)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(380, 45)
        Me.ActiveDPNet1.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Folder"
        '
        'TBFolder
        '
        Me.TBFolder.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBFolder.TextCase = CType(1, JalroDex.TBNUmber.TextCase1)
        Me.TBFolder.Location = New System.Drawing.Point(75, 47)
        Me.TBFolder.Name = "TBFolder"
        Me.TBFolder.Size = New System.Drawing.Size(400, 20)
        Me.TBFolder.TabIndex = 6
        '
        'ButtonBrowse
        '
        Me.ButtonBrowse.Location = New System.Drawing.Point(480, 45)
        Me.ButtonBrowse.Name = "ButtonBrowse"
        Me.ButtonBrowse.Size = New System.Drawing.Size(40, 24)
        Me.ButtonBrowse.TabIndex = 7
        Me.ButtonBrowse.Text = "..."
        Me.ButtonBrowse.UseVisualStyleBackColor = True
        '
        'ButtonExport
        '
        Me.ButtonExport.Location = New System.Drawing.Point(780, 90)
        Me.ButtonExport.Name = "ButtonExport"
        Me.ButtonExport.Size = New System.Drawing.Size(95, 30)
        Me.ButtonExport.TabIndex = 8
        Me.ButtonExport.Text = "&Export"
        Me.ButtonExport.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(880, 90)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(95, 30)
        Me.ButtonClose.TabIndex = 9
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_TallyExportVouchers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 140)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonExport)
        Me.Controls.Add(Me.ButtonBrowse)
        Me.Controls.Add(Me.TBFolder)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ComboBoxFY)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxCompany)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "Frm_TallyExportVouchers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export to Tally - Vouchers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFY As System.Windows.Forms.ComboBox
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBFolder As JalroDex.TBNUmber
    Friend WithEvents ButtonBrowse As System.Windows.Forms.Button
    Friend WithEvents ButtonExport As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
