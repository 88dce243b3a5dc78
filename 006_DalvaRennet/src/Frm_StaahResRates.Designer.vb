<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_StaahResRates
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TBRateID = New JalroDex.TBNUmber()
        Me.BNew = New System.Windows.Forms.Button()
        Me.BSave = New System.Windows.Forms.Button()
        Me.BEdit = New System.Windows.Forms.Button()
        Me.BUpdate = New System.Windows.Forms.Button()
        Me.BCancel = New System.Windows.Forms.Button()
        Me.BRefresh = New System.Windows.Forms.Button()
        Me.CBRoomType = New JalroDex.PBCombobox(Me.components)
        Me.TBName = New JalroDex.TBNUmber()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(897, 567)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 38)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(190, 55)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(639, 454)
        Me.DGV1.TabIndex = 0
        '
        'TBRateID
        '
        Me.TBRateID.DecLen = CType(0, Short)
        Me.TBRateID.Enabled = False
        Me.TBRateID.Location = New System.Drawing.Point(729, 516)
        Me.TBRateID.Name = "TBRateID"
        Me.TBRateID.NumOnly = JalroDex.TBNUmber.Numonly1.BothNo
        Me.TBRateID.Onchanged = False
        Me.TBRateID.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBRateID.Size = New System.Drawing.Size(100, 20)
        Me.TBRateID.TabIndex = 10
        Me.TBRateID.TextCase = JalroDex.TBNUmber.TextCase1.NoneCase
        '
        'BNew
        '
        Me.BNew.Enabled = False
        Me.BNew.Location = New System.Drawing.Point(198, 542)
        Me.BNew.Name = "BNew"
        Me.BNew.Size = New System.Drawing.Size(75, 23)
        Me.BNew.TabIndex = 2
        Me.BNew.Text = "&New"
        Me.BNew.UseVisualStyleBackColor = True
        '
        'BSave
        '
        Me.BSave.Enabled = False
        Me.BSave.Location = New System.Drawing.Point(305, 542)
        Me.BSave.Name = "BSave"
        Me.BSave.Size = New System.Drawing.Size(75, 23)
        Me.BSave.TabIndex = 3
        Me.BSave.Text = "&Save"
        Me.BSave.UseVisualStyleBackColor = True
        '
        'BEdit
        '
        Me.BEdit.Enabled = False
        Me.BEdit.Location = New System.Drawing.Point(412, 542)
        Me.BEdit.Name = "BEdit"
        Me.BEdit.Size = New System.Drawing.Size(75, 23)
        Me.BEdit.TabIndex = 4
        Me.BEdit.Text = "&Edit"
        Me.BEdit.UseVisualStyleBackColor = True
        '
        'BUpdate
        '
        Me.BUpdate.Enabled = False
        Me.BUpdate.Location = New System.Drawing.Point(519, 542)
        Me.BUpdate.Name = "BUpdate"
        Me.BUpdate.Size = New System.Drawing.Size(75, 23)
        Me.BUpdate.TabIndex = 5
        Me.BUpdate.Text = "&Update"
        Me.BUpdate.UseVisualStyleBackColor = True
        '
        'BCancel
        '
        Me.BCancel.Enabled = False
        Me.BCancel.Location = New System.Drawing.Point(626, 542)
        Me.BCancel.Name = "BCancel"
        Me.BCancel.Size = New System.Drawing.Size(75, 23)
        Me.BCancel.TabIndex = 6
        Me.BCancel.Text = "&Cancel"
        Me.BCancel.UseVisualStyleBackColor = True
        '
        'BRefresh
        '
        Me.BRefresh.Enabled = False
        Me.BRefresh.Location = New System.Drawing.Point(739, 542)
        Me.BRefresh.Name = "BRefresh"
        Me.BRefresh.Size = New System.Drawing.Size(75, 23)
        Me.BRefresh.TabIndex = 7
        Me.BRefresh.Text = "&Refresh"
        Me.BRefresh.UseVisualStyleBackColor = True
        '
        'CBRoomType
        '
        Me.CBRoomType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBRoomType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBRoomType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBRoomType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBRoomType.Enabled = False
        Me.CBRoomType.FormattingEnabled = True
        Me.CBRoomType.Location = New System.Drawing.Point(539, 515)
        Me.CBRoomType.Name = "CBRoomType"
        Me.CBRoomType.Size = New System.Drawing.Size(184, 21)
        Me.CBRoomType.TabIndex = 9
        '
        'TBName
        '
        Me.TBName.DecLen = CType(0, Short)
        Me.TBName.Enabled = False
        Me.TBName.Location = New System.Drawing.Point(190, 516)
        Me.TBName.Name = "TBName"
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.BothNo
        Me.TBName.Onchanged = False
        Me.TBName.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBName.Size = New System.Drawing.Size(343, 20)
        Me.TBName.TabIndex = 8
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.BothCase
        '
        'Frm_StaahResRates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 675)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.CBRoomType)
        Me.Controls.Add(Me.BRefresh)
        Me.Controls.Add(Me.BCancel)
        Me.Controls.Add(Me.BUpdate)
        Me.Controls.Add(Me.BEdit)
        Me.Controls.Add(Me.BSave)
        Me.Controls.Add(Me.BNew)
        Me.Controls.Add(Me.TBRateID)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Frm_StaahResRates"
        Me.Text = "Frm_StaahResRates"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TBRateID As JalroDex.TBNUmber
    Friend WithEvents BNew As System.Windows.Forms.Button
    Friend WithEvents BSave As System.Windows.Forms.Button
    Friend WithEvents BEdit As System.Windows.Forms.Button
    Friend WithEvents BUpdate As System.Windows.Forms.Button
    Friend WithEvents BCancel As System.Windows.Forms.Button
    Friend WithEvents BRefresh As System.Windows.Forms.Button
    Friend WithEvents CBRoomType As JalroDex.PBCombobox
    Friend WithEvents TBName As JalroDex.TBNUmber
End Class
