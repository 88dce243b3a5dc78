<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_einvoiceheader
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBSource = New JalroDex.TBNUmber()
        Me.TBGSTIN = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBUSERNAME = New JalroDex.TBNUmber()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBPassword = New JalroDex.TBNUmber()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBCustomerID = New JalroDex.TBNUmber()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TBAPIID = New JalroDex.TBNUmber()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBAPISecret = New JalroDex.TBNUmber()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBEncryption = New JalroDex.TBNUmber()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.TBFormat = New JalroDex.TBNUmber()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBType = New JalroDex.TBNUmber()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Combobox1 = New JalroDex.PBCombobox(Me.components)
        Me.PbCombobox1 = New JalroDex.PBCombobox(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Buttonedit = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(299, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Source"
        '
        'TBSource
        '
        Me.TBSource.DecLen = CType(0, Short)
        Me.TBSource.Location = New System.Drawing.Point(346, 18)
        Me.TBSource.Name = "TBSource"
        Me.TBSource.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBSource.Onchanged = False
        Me.TBSource.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBSource.Size = New System.Drawing.Size(245, 20)
        Me.TBSource.TabIndex = 2
        Me.TBSource.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBGSTIN
        '
        Me.TBGSTIN.DecLen = CType(0, Short)
        Me.TBGSTIN.Location = New System.Drawing.Point(346, 51)
        Me.TBGSTIN.Name = "TBGSTIN"
        Me.TBGSTIN.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBGSTIN.Onchanged = False
        Me.TBGSTIN.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTIN.Size = New System.Drawing.Size(245, 20)
        Me.TBGSTIN.TabIndex = 3
        Me.TBGSTIN.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(300, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "GSTIN"
        '
        'TBUSERNAME
        '
        Me.TBUSERNAME.DecLen = CType(0, Short)
        Me.TBUSERNAME.Location = New System.Drawing.Point(346, 84)
        Me.TBUSERNAME.Name = "TBUSERNAME"
        Me.TBUSERNAME.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBUSERNAME.Onchanged = False
        Me.TBUSERNAME.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBUSERNAME.Size = New System.Drawing.Size(245, 20)
        Me.TBUSERNAME.TabIndex = 4
        Me.TBUSERNAME.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(280, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "User Name"
        '
        'TBPassword
        '
        Me.TBPassword.DecLen = CType(0, Short)
        Me.TBPassword.Location = New System.Drawing.Point(346, 117)
        Me.TBPassword.Name = "TBPassword"
        Me.TBPassword.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBPassword.Onchanged = False
        Me.TBPassword.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBPassword.Size = New System.Drawing.Size(245, 20)
        Me.TBPassword.TabIndex = 5
        Me.TBPassword.TextCase = JalroDex.TBNUmber.TextCase1.AsTyped
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(287, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Password"
        '
        'TBCustomerID
        '
        Me.TBCustomerID.DecLen = CType(0, Short)
        Me.TBCustomerID.Location = New System.Drawing.Point(346, 150)
        Me.TBCustomerID.Name = "TBCustomerID"
        Me.TBCustomerID.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBCustomerID.Onchanged = False
        Me.TBCustomerID.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCustomerID.Size = New System.Drawing.Size(245, 20)
        Me.TBCustomerID.TabIndex = 6
        Me.TBCustomerID.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(275, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Customer ID"
        '
        'TBAPIID
        '
        Me.TBAPIID.DecLen = CType(0, Short)
        Me.TBAPIID.Location = New System.Drawing.Point(346, 183)
        Me.TBAPIID.Name = "TBAPIID"
        Me.TBAPIID.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBAPIID.Onchanged = False
        Me.TBAPIID.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAPIID.Size = New System.Drawing.Size(245, 20)
        Me.TBAPIID.TabIndex = 7
        Me.TBAPIID.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(302, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "API ID"
        '
        'TBAPISecret
        '
        Me.TBAPISecret.DecLen = CType(0, Short)
        Me.TBAPISecret.Location = New System.Drawing.Point(346, 216)
        Me.TBAPISecret.Name = "TBAPISecret"
        Me.TBAPISecret.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBAPISecret.Onchanged = False
        Me.TBAPISecret.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBAPISecret.Size = New System.Drawing.Size(245, 20)
        Me.TBAPISecret.TabIndex = 8
        Me.TBAPISecret.TextCase = JalroDex.TBNUmber.TextCase1.AsTyped
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(282, 219)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "API Secret"
        '
        'TBEncryption
        '
        Me.TBEncryption.DecLen = CType(0, Short)
        Me.TBEncryption.Location = New System.Drawing.Point(346, 249)
        Me.TBEncryption.Name = "TBEncryption"
        Me.TBEncryption.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBEncryption.Onchanged = False
        Me.TBEncryption.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEncryption.Size = New System.Drawing.Size(245, 20)
        Me.TBEncryption.TabIndex = 9
        Me.TBEncryption.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(283, 252)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Encryption"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(595, 350)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 45)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(343, 350)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(56, 45)
        Me.ButtonUpdate.TabIndex = 14
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(215, 350)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(56, 45)
        Me.ButtonRefresh.TabIndex = 12
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        Me.ButtonRefresh.Visible = False
        '
        'TBFormat
        '
        Me.TBFormat.DecLen = CType(0, Short)
        Me.TBFormat.Location = New System.Drawing.Point(346, 277)
        Me.TBFormat.Name = "TBFormat"
        Me.TBFormat.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBFormat.Onchanged = False
        Me.TBFormat.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBFormat.Size = New System.Drawing.Size(245, 20)
        Me.TBFormat.TabIndex = 10
        Me.TBFormat.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(301, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Format"
        '
        'TBType
        '
        Me.TBType.DecLen = CType(0, Short)
        Me.TBType.Location = New System.Drawing.Point(346, 303)
        Me.TBType.Name = "TBType"
        Me.TBType.NumOnly = JalroDex.TBNUmber.Numonly1.AllChars
        Me.TBType.Onchanged = False
        Me.TBType.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBType.Size = New System.Drawing.Size(245, 20)
        Me.TBType.TabIndex = 11
        Me.TBType.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(309, 306)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Type"
        '
        'Combobox1
        '
        Me.Combobox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Combobox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Combobox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Combobox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combobox1.FormattingEnabled = True
        Me.Combobox1.Items.AddRange(New Object() {"Test API", "Production", "QRCode Test", "QRCOde Production"})
        Me.Combobox1.Location = New System.Drawing.Point(28, 66)
        Me.Combobox1.Name = "Combobox1"
        Me.Combobox1.Size = New System.Drawing.Size(214, 21)
        Me.Combobox1.TabIndex = 1
        '
        'PbCombobox1
        '
        Me.PbCombobox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PbCombobox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PbCombobox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PbCombobox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PbCombobox1.FormattingEnabled = True
        Me.PbCombobox1.Location = New System.Drawing.Point(28, 21)
        Me.PbCombobox1.Name = "PbCombobox1"
        Me.PbCombobox1.Size = New System.Drawing.Size(214, 21)
        Me.PbCombobox1.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(25, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Select Company"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(25, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Select Header Type"
        '
        'Buttonedit
        '
        Me.Buttonedit.Location = New System.Drawing.Point(279, 350)
        Me.Buttonedit.Name = "Buttonedit"
        Me.Buttonedit.Size = New System.Drawing.Size(56, 45)
        Me.Buttonedit.TabIndex = 13
        Me.Buttonedit.Text = "&Edit"
        Me.Buttonedit.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(407, 350)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(56, 45)
        Me.ButtonNew.TabIndex = 15
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(471, 350)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(56, 45)
        Me.ButtonSave.TabIndex = 16
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(533, 350)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(56, 45)
        Me.ButtonCancel.TabIndex = 17
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'Frm_einvoiceheader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 419)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.Buttonedit)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PbCombobox1)
        Me.Controls.Add(Me.Combobox1)
        Me.Controls.Add(Me.TBType)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TBFormat)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TBEncryption)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TBAPISecret)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TBAPIID)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TBCustomerID)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBPassword)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBUSERNAME)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBGSTIN)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBSource)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_einvoiceheader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_einvoiceheader"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBSource As JalroDex.TBNUmber
    Friend WithEvents TBGSTIN As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBUSERNAME As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBPassword As JalroDex.TBNUmber
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBCustomerID As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBAPIID As JalroDex.TBNUmber
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBAPISecret As JalroDex.TBNUmber
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBEncryption As JalroDex.TBNUmber
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents TBFormat As JalroDex.TBNUmber
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBType As JalroDex.TBNUmber
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Combobox1 As JalroDex.PBCombobox
    Friend WithEvents PbCombobox1 As JalroDex.PBCombobox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Buttonedit As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
