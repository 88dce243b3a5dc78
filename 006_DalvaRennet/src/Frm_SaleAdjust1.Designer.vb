<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SaleAdjust1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleAdjust1))
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.ButtonRetrieve = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonStimulate = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.TB3 = New JalroDex.TBNUmber()
        Me.Tb2 = New JalroDex.TBNUmber()
        Me.TB1 = New JalroDex.TBNUmber()
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.OLName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ComboBoxRestCO = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB4 = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RT1 = New System.Windows.Forms.RichTextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(903, 567)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(93, 43)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(23, 138)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(319, 383)
        Me.DGV1.TabIndex = 3
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToOrderColumns = True
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Location = New System.Drawing.Point(479, 138)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(319, 383)
        Me.DGV2.TabIndex = 4
        '
        'ButtonRetrieve
        '
        Me.ButtonRetrieve.Location = New System.Drawing.Point(348, 102)
        Me.ButtonRetrieve.Name = "ButtonRetrieve"
        Me.ButtonRetrieve.Size = New System.Drawing.Size(66, 30)
        Me.ButtonRetrieve.TabIndex = 5
        Me.ButtonRetrieve.Text = "&Retrieve"
        Me.ButtonRetrieve.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(237, 531)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Sale Amount Original"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(455, 535)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Percentage"
        '
        'ButtonStimulate
        '
        Me.ButtonStimulate.Enabled = False
        Me.ButtonStimulate.Location = New System.Drawing.Point(596, 528)
        Me.ButtonStimulate.Name = "ButtonStimulate"
        Me.ButtonStimulate.Size = New System.Drawing.Size(70, 27)
        Me.ButtonStimulate.TabIndex = 10
        Me.ButtonStimulate.Text = "&Stimulate"
        Me.ButtonStimulate.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(688, 531)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Sale Amount After Adj"
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(814, 495)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(109, 42)
        Me.ButtonUpdate.TabIndex = 13
        Me.ButtonUpdate.Text = "&Update Changes"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'TB3
        '
        Me.TB3.DecLen = CType(2, Short)
        Me.TB3.Location = New System.Drawing.Point(672, 546)
        Me.TB3.Name = "TB3"
        Me.TB3.NumOnly = JalroDex.TBNUmber.Numonly1.yes
        Me.TB3.Onchanged = False
        Me.TB3.ReadOnly = True
        Me.TB3.Size = New System.Drawing.Size(126, 20)
        Me.TB3.TabIndex = 11
        Me.TB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TB3.TextCase = JalroDex.TBNUmber.TextCase1.NormalCase
        '
        'Tb2
        '
        Me.Tb2.DecLen = CType(2, Short)
        Me.Tb2.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb2.Location = New System.Drawing.Point(523, 527)
        Me.Tb2.MaxLength = 5
        Me.Tb2.Name = "Tb2"
        Me.Tb2.NumOnly = JalroDex.TBNUmber.Numonly1.yes
        Me.Tb2.Onchanged = False
        Me.Tb2.Size = New System.Drawing.Size(67, 29)
        Me.Tb2.TabIndex = 8
        Me.Tb2.Text = "30"
        Me.Tb2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tb2.TextCase = JalroDex.TBNUmber.TextCase1.NormalCase
        '
        'TB1
        '
        Me.TB1.DecLen = CType(2, Short)
        Me.TB1.Location = New System.Drawing.Point(176, 547)
        Me.TB1.Name = "TB1"
        Me.TB1.NumOnly = JalroDex.TBNUmber.Numonly1.yes
        Me.TB1.Onchanged = False
        Me.TB1.ReadOnly = True
        Me.TB1.Size = New System.Drawing.Size(166, 20)
        Me.TB1.TabIndex = 6
        Me.TB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TB1.TextCase = JalroDex.TBNUmber.TextCase1.NormalCase
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(347, 7)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(206, 53)
        Me.ActiveDPNet1.TabIndex = 2
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OLName})
        Me.ListView1.Location = New System.Drawing.Point(23, 36)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(318, 96)
        Me.ListView1.TabIndex = 14
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'OLName
        '
        Me.OLName.Width = 270
        '
        'ComboBoxRestCO
        '
        Me.ComboBoxRestCO.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxRestCO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRestCO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRestCO.FormattingEnabled = True
        Me.ComboBoxRestCO.Location = New System.Drawing.Point(23, 4)
        Me.ComboBoxRestCO.Name = "ComboBoxRestCO"
        Me.ComboBoxRestCO.Size = New System.Drawing.Size(317, 21)
        Me.ComboBoxRestCO.TabIndex = 15
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(804, 566)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 43)
        Me.Button2.TabIndex = 157
        Me.Button2.Text = "&Report"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(688, 571)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 158
        Me.Label4.Text = "Difference"
        '
        'TB4
        '
        Me.TB4.DecLen = CType(2, Short)
        Me.TB4.Location = New System.Drawing.Point(672, 589)
        Me.TB4.Name = "TB4"
        Me.TB4.NumOnly = JalroDex.TBNUmber.Numonly1.yes
        Me.TB4.Onchanged = False
        Me.TB4.ReadOnly = True
        Me.TB4.Size = New System.Drawing.Size(126, 20)
        Me.TB4.TabIndex = 159
        Me.TB4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TB4.TextCase = JalroDex.TBNUmber.TextCase1.NormalCase
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(831, 36)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 67)
        Me.Button1.TabIndex = 160
        Me.Button1.Text = "Remove Service Charges"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RT1
        '
        Me.RT1.Location = New System.Drawing.Point(107, 144)
        Me.RT1.Name = "RT1"
        Me.RT1.ReadOnly = True
        Me.RT1.Size = New System.Drawing.Size(716, 345)
        Me.RT1.TabIndex = 161
        Me.RT1.Text = ""
        Me.RT1.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(833, 112)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(131, 26)
        Me.Button3.TabIndex = 162
        Me.Button3.Text = "Error Report"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Frm_SaleAdjust1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.RT1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TB4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ComboBoxRestCO)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TB3)
        Me.Controls.Add(Me.ButtonStimulate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Tb2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TB1)
        Me.Controls.Add(Me.ButtonRetrieve)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.ButtonExit)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleAdjust1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Frm_SaleAdjust1"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonRetrieve As System.Windows.Forms.Button
    Friend WithEvents TB1 As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Tb2 As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonStimulate As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TB3 As JalroDex.TBNUmber
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ComboBoxRestCO As System.Windows.Forms.ComboBox
    Friend WithEvents OLName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TB4 As JalroDex.TBNUmber
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RT1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
