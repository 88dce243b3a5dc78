<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_StaahResRateTable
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
        Me.components = New System.ComponentModel.Container()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.PBRate = New JalroDex.PBCombobox(Me.components)
        Me.TBRent1 = New JalroDex.TBNUmber()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBRent2 = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBAddl = New JalroDex.TBNUmber()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(849, 654)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(90, 39)
        Me.ButtonClose.TabIndex = 6
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(375, 312)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(202, 52)
        Me.ActiveDPNet1.TabIndex = 1
        '
        'PBRate
        '
        Me.PBRate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PBRate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PBRate.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PBRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PBRate.FormattingEnabled = True
        Me.PBRate.Location = New System.Drawing.Point(375, 267)
        Me.PBRate.Name = "PBRate"
        Me.PBRate.Size = New System.Drawing.Size(251, 21)
        Me.PBRate.TabIndex = 0
        '
        'TBRent1
        '
        Me.TBRent1.DecLen = CType(0, Short)
        Me.TBRent1.Location = New System.Drawing.Point(380, 409)
        Me.TBRent1.Name = "TBRent1"
        Me.TBRent1.NumOnly = JalroDex.TBNUmber.Numonly1.Numbers
        Me.TBRent1.Onchanged = False
        Me.TBRent1.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRent1.Size = New System.Drawing.Size(128, 20)
        Me.TBRent1.TabIndex = 2
        Me.TBRent1.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(225, 275)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Select Rate Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(225, 336)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Select Period"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(225, 416)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Rent for Single"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(528, 504)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 41)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "&Update"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(225, 454)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Rent for Double"
        '
        'TBRent2
        '
        Me.TBRent2.DecLen = CType(0, Short)
        Me.TBRent2.Location = New System.Drawing.Point(380, 447)
        Me.TBRent2.Name = "TBRent2"
        Me.TBRent2.NumOnly = JalroDex.TBNUmber.Numonly1.Numbers
        Me.TBRent2.Onchanged = False
        Me.TBRent2.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRent2.Size = New System.Drawing.Size(128, 20)
        Me.TBRent2.TabIndex = 3
        Me.TBRent2.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(225, 495)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Additional PAX (per Adult)"
        '
        'TBAddl
        '
        Me.TBAddl.DecLen = CType(0, Short)
        Me.TBAddl.Location = New System.Drawing.Point(380, 488)
        Me.TBAddl.Name = "TBAddl"
        Me.TBAddl.NumOnly = JalroDex.TBNUmber.Numonly1.Numbers
        Me.TBAddl.Onchanged = False
        Me.TBAddl.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAddl.Size = New System.Drawing.Size(128, 20)
        Me.TBAddl.TabIndex = 4
        Me.TBAddl.TextCase = JalroDex.TBNUmber.TextCase1.UpperCase
        '
        'Frm_StaahResRateTable
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(998, 729)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBAddl)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBRent2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBRent1)
        Me.Controls.Add(Me.PBRate)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_StaahResRateTable"
        Me.Text = "Frm_StaahResRateTable"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents PBRate As JalroDex.PBCombobox
    Friend WithEvents TBRent1 As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBRent2 As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBAddl As JalroDex.TBNUmber
End Class
