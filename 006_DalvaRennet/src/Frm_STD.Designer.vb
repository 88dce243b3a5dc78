<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_STD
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonRun = New System.Windows.Forms.Button()
        Me.RBCode = New System.Windows.Forms.RadioButton()
        Me.RBStation = New System.Windows.Forms.RadioButton()
        Me.ButtonNew = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ButtonRunQuery = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TBSTDCode_1 = New JalroDex.TBNUmber()
        Me.TBRate_2 = New JalroDex.TBNUmber()
        Me.TBRate_1 = New JalroDex.TBNUmber()
        Me.TBCountry = New JalroDex.TBNUmber()
        Me.TBRate2 = New JalroDex.TBNUmber()
        Me.TBRate1 = New JalroDex.TBNUmber()
        Me.TBCity = New JalroDex.TBNUmber()
        Me.TBSTDCode = New JalroDex.TBNUmber()
        Me.TBSearch = New JalroDex.TBNUmber()
        Me.LabelMsg = New System.Windows.Forms.Label()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(882, 3)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(84, 30)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Grid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Grid1.Location = New System.Drawing.Point(0, 0)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Grid1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.Size = New System.Drawing.Size(451, 510)
        Me.Grid1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightYellow
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.ButtonNew)
        Me.Panel1.Controls.Add(Me.ButtonRefresh)
        Me.Panel1.Controls.Add(Me.ButtonExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 510)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 166)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonRun)
        Me.GroupBox1.Controls.Add(Me.TBSearch)
        Me.GroupBox1.Controls.Add(Me.RBCode)
        Me.GroupBox1.Controls.Add(Me.RBStation)
        Me.GroupBox1.Location = New System.Drawing.Point(192, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(258, 104)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Specific Records"
        '
        'ButtonRun
        '
        Me.ButtonRun.Location = New System.Drawing.Point(168, 68)
        Me.ButtonRun.Name = "ButtonRun"
        Me.ButtonRun.Size = New System.Drawing.Size(84, 30)
        Me.ButtonRun.TabIndex = 6
        Me.ButtonRun.Text = "&Run"
        Me.ButtonRun.UseVisualStyleBackColor = True
        '
        'RBCode
        '
        Me.RBCode.AutoSize = True
        Me.RBCode.Location = New System.Drawing.Point(119, 19)
        Me.RBCode.Name = "RBCode"
        Me.RBCode.Size = New System.Drawing.Size(74, 17)
        Me.RBCode.TabIndex = 4
        Me.RBCode.Text = "Code-wise"
        Me.RBCode.UseVisualStyleBackColor = True
        '
        'RBStation
        '
        Me.RBStation.AutoSize = True
        Me.RBStation.Checked = True
        Me.RBStation.Location = New System.Drawing.Point(23, 19)
        Me.RBStation.Name = "RBStation"
        Me.RBStation.Size = New System.Drawing.Size(82, 17)
        Me.RBStation.TabIndex = 3
        Me.RBStation.TabStop = True
        Me.RBStation.Text = "Station-wise"
        Me.RBStation.UseVisualStyleBackColor = True
        '
        'ButtonNew
        '
        Me.ButtonNew.Location = New System.Drawing.Point(102, 6)
        Me.ButtonNew.Name = "ButtonNew"
        Me.ButtonNew.Size = New System.Drawing.Size(84, 30)
        Me.ButtonNew.TabIndex = 2
        Me.ButtonNew.Text = "&New"
        Me.ButtonNew.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Location = New System.Drawing.Point(12, 6)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(84, 30)
        Me.ButtonRefresh.TabIndex = 1
        Me.ButtonRefresh.Text = "&Refresh"
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.GroupBox2.Controls.Add(Me.LabelMsg)
        Me.GroupBox2.Controls.Add(Me.ButtonCancel)
        Me.GroupBox2.Controls.Add(Me.ButtonUpdate)
        Me.GroupBox2.Controls.Add(Me.TBCountry)
        Me.GroupBox2.Controls.Add(Me.TBRate2)
        Me.GroupBox2.Controls.Add(Me.TBRate1)
        Me.GroupBox2.Controls.Add(Me.TBCity)
        Me.GroupBox2.Controls.Add(Me.TBSTDCode)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(466, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(456, 176)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(346, 114)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(83, 28)
        Me.ButtonCancel.TabIndex = 12
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(346, 77)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(83, 28)
        Me.ButtonUpdate.TabIndex = 11
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 21)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Country"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 21)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Pulse Rate 2"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Pulse Rate 1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "City Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "STD/ISD Code"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Ivory
        Me.GroupBox3.Controls.Add(Me.ButtonRunQuery)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.TBSTDCode_1)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.TBRate_2)
        Me.GroupBox3.Controls.Add(Me.TBRate_1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(468, 217)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(454, 129)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bulk Modification of Rates"
        '
        'ButtonRunQuery
        '
        Me.ButtonRunQuery.Location = New System.Drawing.Point(306, 71)
        Me.ButtonRunQuery.Name = "ButtonRunQuery"
        Me.ButtonRunQuery.Size = New System.Drawing.Size(83, 28)
        Me.ButtonRunQuery.TabIndex = 13
        Me.ButtonRunQuery.Text = "&Run Query"
        Me.ButtonRunQuery.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.DarkRed
        Me.Label9.Location = New System.Drawing.Point(18, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(282, 21)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Please understand the result before using this option"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(18, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(175, 21)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Where the Code Number starts with"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(206, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 21)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "and the Rate2 With"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(18, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 21)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Update the Rate1 With"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBSTDCode_1
        '
        Me.TBSTDCode_1.DecLen = CType(0, Short)
        Me.TBSTDCode_1.Location = New System.Drawing.Point(199, 76)
        Me.TBSTDCode_1.MaxLength = 12
        Me.TBSTDCode_1.Name = "TBSTDCode_1"
        Me.TBSTDCode_1.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBSTDCode_1.Onchanged = False
        Me.TBSTDCode_1.Size = New System.Drawing.Size(93, 20)
        Me.TBSTDCode_1.TabIndex = 11
        Me.TBSTDCode_1.TextCase = JalroDex.TBNUmber.TextCase1.Mixed
        '
        'TBRate_2
        '
        Me.TBRate_2.DecLen = CType(0, Short)
        Me.TBRate_2.Location = New System.Drawing.Point(306, 36)
        Me.TBRate_2.MaxLength = 3
        Me.TBRate_2.Name = "TBRate_2"
        Me.TBRate_2.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBRate_2.Onchanged = False
        Me.TBRate_2.Size = New System.Drawing.Size(70, 20)
        Me.TBRate_2.TabIndex = 9
        Me.TBRate_2.TextCase = JalroDex.TBNUmber.TextCase1.Mixed
        '
        'TBRate_1
        '
        Me.TBRate_1.DecLen = CType(0, Short)
        Me.TBRate_1.Location = New System.Drawing.Point(136, 36)
        Me.TBRate_1.MaxLength = 3
        Me.TBRate_1.Name = "TBRate_1"
        Me.TBRate_1.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBRate_1.Onchanged = False
        Me.TBRate_1.Size = New System.Drawing.Size(70, 20)
        Me.TBRate_1.TabIndex = 8
        Me.TBRate_1.TextCase = JalroDex.TBNUmber.TextCase1.Mixed
        '
        'TBCountry
        '
        Me.TBCountry.DecLen = CType(0, Short)
        Me.TBCountry.Location = New System.Drawing.Point(109, 125)
        Me.TBCountry.MaxLength = 50
        Me.TBCountry.Name = "TBCountry"
        Me.TBCountry.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBCountry.Onchanged = False
        Me.TBCountry.Size = New System.Drawing.Size(202, 20)
        Me.TBCountry.TabIndex = 10
        Me.TBCountry.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBRate2
        '
        Me.TBRate2.DecLen = CType(0, Short)
        Me.TBRate2.Location = New System.Drawing.Point(109, 100)
        Me.TBRate2.MaxLength = 3
        Me.TBRate2.Name = "TBRate2"
        Me.TBRate2.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBRate2.Onchanged = False
        Me.TBRate2.Size = New System.Drawing.Size(202, 20)
        Me.TBRate2.TabIndex = 8
        Me.TBRate2.TextCase = JalroDex.TBNUmber.TextCase1.Mixed
        '
        'TBRate1
        '
        Me.TBRate1.DecLen = CType(0, Short)
        Me.TBRate1.Location = New System.Drawing.Point(109, 75)
        Me.TBRate1.MaxLength = 3
        Me.TBRate1.Name = "TBRate1"
        Me.TBRate1.NumOnly = JalroDex.TBNUmber.Numonly1.Int
        Me.TBRate1.Onchanged = False
        Me.TBRate1.Size = New System.Drawing.Size(202, 20)
        Me.TBRate1.TabIndex = 7
        Me.TBRate1.TextCase = JalroDex.TBNUmber.TextCase1.Mixed
        '
        'TBCity
        '
        Me.TBCity.DecLen = CType(0, Short)
        Me.TBCity.Location = New System.Drawing.Point(109, 50)
        Me.TBCity.MaxLength = 50
        Me.TBCity.Name = "TBCity"
        Me.TBCity.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBCity.Onchanged = False
        Me.TBCity.Size = New System.Drawing.Size(202, 20)
        Me.TBCity.TabIndex = 6
        Me.TBCity.TextCase = JalroDex.TBNUmber.TextCase1.Upper
        '
        'TBSTDCode
        '
        Me.TBSTDCode.DecLen = CType(0, Short)
        Me.TBSTDCode.Location = New System.Drawing.Point(109, 25)
        Me.TBSTDCode.MaxLength = 12
        Me.TBSTDCode.Name = "TBSTDCode"
        Me.TBSTDCode.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBSTDCode.Onchanged = False
        Me.TBSTDCode.Size = New System.Drawing.Size(202, 20)
        Me.TBSTDCode.TabIndex = 5
        Me.TBSTDCode.TextCase = JalroDex.TBNUmber.TextCase1.Mixed
        '
        'TBSearch
        '
        Me.TBSearch.DecLen = CType(0, Short)
        Me.TBSearch.Location = New System.Drawing.Point(15, 47)
        Me.TBSearch.Name = "TBSearch"
        Me.TBSearch.NumOnly = JalroDex.TBNUmber.Numonly1.Text
        Me.TBSearch.Onchanged = False
        Me.TBSearch.Size = New System.Drawing.Size(237, 20)
        Me.TBSearch.TabIndex = 5
        Me.TBSearch.TextCase = JalroDex.TBNUmber.TextCase1.Mixed
        '
        'LabelMsg
        '
        Me.LabelMsg.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelMsg.Location = New System.Drawing.Point(132, 152)
        Me.LabelMsg.Name = "LabelMsg"
        Me.LabelMsg.Size = New System.Drawing.Size(318, 21)
        Me.LabelMsg.TabIndex = 13
        Me.LabelMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_STD
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(1008, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_STD"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "STD/ISD Master - Rate Setting"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRun As System.Windows.Forms.Button
    Friend WithEvents TBSearch As JalroDex.TBNUmber
    Friend WithEvents RBCode As System.Windows.Forms.RadioButton
    Friend WithEvents RBStation As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents TBCountry As JalroDex.TBNUmber
    Friend WithEvents TBRate2 As JalroDex.TBNUmber
    Friend WithEvents TBRate1 As JalroDex.TBNUmber
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents TBSTDCode As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonRunQuery As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBSTDCode_1 As JalroDex.TBNUmber
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TBRate_2 As JalroDex.TBNUmber
    Friend WithEvents TBRate_1 As JalroDex.TBNUmber
    Friend WithEvents LabelMsg As System.Windows.Forms.Label
End Class
