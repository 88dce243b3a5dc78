<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_sectionManager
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TBName = New JalroDex.TBNUmber()
        Me.TBAdd1 = New JalroDex.TBNUmber()
        Me.TBAdd2 = New JalroDex.TBNUmber()
        Me.TBAdd3 = New JalroDex.TBNUmber()
        Me.TBCity = New JalroDex.TBNUmber()
        Me.TBPIN = New JalroDex.TBNUmber()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonEdit = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.PbtbListState = New JalroDex.PBTBList()
        Me.TBCountry = New JalroDex.TBNUmber()
        Me.TBPhones = New JalroDex.TBNUmber()
        Me.TBEMail = New JalroDex.TBNUmber()
        Me.TBWebSite = New JalroDex.TBNUmber()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(880, 543)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(87, 39)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(93, 174)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV1.Size = New System.Drawing.Size(318, 291)
        Me.DGV1.TabIndex = 1
        '
        'TBName
        '
        Me.TBName.BackColor = System.Drawing.Color.Gainsboro
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Location = New System.Drawing.Point(422, 174)
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeE
        Me.TBName.Onchanged = False
        Me.TBName.ReadOnly = True
        Me.TBName.Size = New System.Drawing.Size(338, 20)
        Me.TBName.TabIndex = 2
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBAdd1
        '
        Me.TBAdd1.BackColor = System.Drawing.Color.Gainsboro
        Me.TBAdd1.DecLen = CType(0, Short)
        Me.TBAdd1.Location = New System.Drawing.Point(422, 202)
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeE
        Me.TBAdd1.Onchanged = False
        Me.TBAdd1.ReadOnly = True
        Me.TBAdd1.Size = New System.Drawing.Size(338, 20)
        Me.TBAdd1.TabIndex = 3
        Me.TBAdd1.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBAdd2
        '
        Me.TBAdd2.BackColor = System.Drawing.Color.Gainsboro
        Me.TBAdd2.DecLen = CType(0, Short)
        Me.TBAdd2.Location = New System.Drawing.Point(422, 230)
        Me.TBAdd2.Name = "TBAdd2"
        Me.TBAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeE
        Me.TBAdd2.Onchanged = False
        Me.TBAdd2.ReadOnly = True
        Me.TBAdd2.Size = New System.Drawing.Size(338, 20)
        Me.TBAdd2.TabIndex = 4
        Me.TBAdd2.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBAdd3
        '
        Me.TBAdd3.BackColor = System.Drawing.Color.Gainsboro
        Me.TBAdd3.DecLen = CType(0, Short)
        Me.TBAdd3.Location = New System.Drawing.Point(422, 258)
        Me.TBAdd3.Name = "TBAdd3"
        Me.TBAdd3.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeE
        Me.TBAdd3.Onchanged = False
        Me.TBAdd3.ReadOnly = True
        Me.TBAdd3.Size = New System.Drawing.Size(338, 20)
        Me.TBAdd3.TabIndex = 5
        Me.TBAdd3.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBCity
        '
        Me.TBCity.BackColor = System.Drawing.Color.Gainsboro
        Me.TBCity.DecLen = CType(0, Short)
        Me.TBCity.Location = New System.Drawing.Point(422, 286)
        Me.TBCity.Name = "TBCity"
        Me.TBCity.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeE
        Me.TBCity.Onchanged = False
        Me.TBCity.ReadOnly = True
        Me.TBCity.Size = New System.Drawing.Size(338, 20)
        Me.TBCity.TabIndex = 6
        Me.TBCity.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBPIN
        '
        Me.TBPIN.BackColor = System.Drawing.Color.Gainsboro
        Me.TBPIN.DecLen = CType(0, Short)
        Me.TBPIN.Location = New System.Drawing.Point(422, 314)
        Me.TBPIN.Name = "TBPIN"
        Me.TBPIN.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeE
        Me.TBPIN.Onchanged = False
        Me.TBPIN.ReadOnly = True
        Me.TBPIN.Size = New System.Drawing.Size(338, 20)
        Me.TBPIN.TabIndex = 7
        Me.TBPIN.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(358, 471)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(53, 52)
        Me.ButtonRefresh.TabIndex = 31
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(305, 471)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(53, 52)
        Me.ButtonCancel.TabIndex = 30
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(252, 471)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(53, 52)
        Me.ButtonUpdate.TabIndex = 29
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(199, 471)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(53, 52)
        Me.ButtonEdit.TabIndex = 28
        Me.ButtonEdit.Text = "&Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(146, 471)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(53, 52)
        Me.ButtonSave.TabIndex = 27
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(93, 471)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(53, 52)
        Me.ButtonNew.TabIndex = 26
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'PbtbListState
        '
        Me.PbtbListState.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.PbtbListState.CNSTR = Nothing
        Me.PbtbListState.DPMember = Nothing
        Me.PbtbListState.ListItemsCount = 0
        Me.PbtbListState.Location = New System.Drawing.Point(423, 342)
        Me.PbtbListState.Name = "PbtbListState"
        Me.PbtbListState.SHLSTBOX = False
        Me.PbtbListState.Size = New System.Drawing.Size(336, 19)
        Me.PbtbListState.SQL = Nothing
        Me.PbtbListState.TabIndex = 32
        Me.PbtbListState.VALMember = Nothing
        '
        'TBCountry
        '
        Me.TBCountry.BackColor = System.Drawing.Color.Gainsboro
        Me.TBCountry.DecLen = CType(0, Short)
        Me.TBCountry.Location = New System.Drawing.Point(423, 367)
        Me.TBCountry.Name = "TBCountry"
        Me.TBCountry.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeE
        Me.TBCountry.Onchanged = False
        Me.TBCountry.ReadOnly = True
        Me.TBCountry.Size = New System.Drawing.Size(338, 20)
        Me.TBCountry.TabIndex = 33
        Me.TBCountry.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBPhones
        '
        Me.TBPhones.BackColor = System.Drawing.Color.Gainsboro
        Me.TBPhones.DecLen = CType(0, Short)
        Me.TBPhones.Location = New System.Drawing.Point(422, 393)
        Me.TBPhones.Name = "TBPhones"
        Me.TBPhones.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeE
        Me.TBPhones.Onchanged = False
        Me.TBPhones.ReadOnly = True
        Me.TBPhones.Size = New System.Drawing.Size(338, 20)
        Me.TBPhones.TabIndex = 34
        Me.TBPhones.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBEMail
        '
        Me.TBEMail.BackColor = System.Drawing.Color.Gainsboro
        Me.TBEMail.DecLen = CType(0, Short)
        Me.TBEMail.Location = New System.Drawing.Point(423, 419)
        Me.TBEMail.Name = "TBEMail"
        Me.TBEMail.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeE
        Me.TBEMail.Onchanged = False
        Me.TBEMail.ReadOnly = True
        Me.TBEMail.Size = New System.Drawing.Size(338, 20)
        Me.TBEMail.TabIndex = 35
        Me.TBEMail.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBWebSite
        '
        Me.TBWebSite.BackColor = System.Drawing.Color.Gainsboro
        Me.TBWebSite.DecLen = CType(0, Short)
        Me.TBWebSite.Location = New System.Drawing.Point(423, 445)
        Me.TBWebSite.Name = "TBWebSite"
        Me.TBWebSite.NumOnly = JalroDex.TBNUmber.Numonly1.AlphaNumeE
        Me.TBWebSite.Onchanged = False
        Me.TBWebSite.ReadOnly = True
        Me.TBWebSite.Size = New System.Drawing.Size(338, 20)
        Me.TBWebSite.TabIndex = 36
        Me.TBWebSite.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(772, 342)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(195, 186)
        Me.ListBox1.TabIndex = 37
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(95, 535)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(126, 17)
        Me.CheckBox1.TabIndex = 38
        Me.CheckBox1.Text = "Preserve Last Details"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Frm_sectionManager
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 675)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TBWebSite)
        Me.Controls.Add(Me.TBEMail)
        Me.Controls.Add(Me.TBPhones)
        Me.Controls.Add(Me.TBCountry)
        Me.Controls.Add(Me.PbtbListState)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonNew)
        Me.Controls.Add(Me.TBPIN)
        Me.Controls.Add(Me.TBCity)
        Me.Controls.Add(Me.TBAdd3)
        Me.Controls.Add(Me.TBAdd2)
        Me.Controls.Add(Me.TBAdd1)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Name = "Frm_sectionManager"
        Me.Text = "."
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents TBAdd2 As JalroDex.TBNUmber
    Friend WithEvents TBAdd3 As JalroDex.TBNUmber
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents TBPIN As JalroDex.TBNUmber
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents PbtbListState As JalroDex.PBTBList
    Friend WithEvents TBCountry As JalroDex.TBNUmber
    Friend WithEvents TBPhones As JalroDex.TBNUmber
    Friend WithEvents TBEMail As JalroDex.TBNUmber
    Friend WithEvents TBWebSite As JalroDex.TBNUmber
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
