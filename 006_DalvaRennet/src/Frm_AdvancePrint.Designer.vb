<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AdvancePrint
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
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.PbCombobox1 = New JalroDex.PBCombobox(Me.components)
        Me.ActiveDPNet1 = New JalroDex.ActiveDPNet()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.CBOPrinter = New JalroDex.PBCombobox(Me.components)
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(831, 548)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(126, 49)
        Me.ButtonExit.TabIndex = 0
        Me.ButtonExit.Text = "&Close"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'PbCombobox1
        '
        Me.PbCombobox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.PbCombobox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.PbCombobox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.PbCombobox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PbCombobox1.FormattingEnabled = True
        Me.PbCombobox1.Items.AddRange(New Object() {"Rent Advance Receipts", "Reservation Advance Receipt", "On Account Receipt"})
        Me.PbCombobox1.Location = New System.Drawing.Point(83, 97)
        Me.PbCombobox1.Name = "PbCombobox1"
        Me.PbCombobox1.Size = New System.Drawing.Size(308, 21)
        Me.PbCombobox1.TabIndex = 1
        '
        'ActiveDPNet1
        '
        Me.ActiveDPNet1.BackColor = System.Drawing.Color.Transparent
        Me.ActiveDPNet1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveDPNet1.Location = New System.Drawing.Point(475, 97)
        Me.ActiveDPNet1.Name = "ActiveDPNet1"
        Me.ActiveDPNet1.Size = New System.Drawing.Size(221, 48)
        Me.ActiveDPNet1.TabIndex = 2
        '
        'ButtonStart
        '
        Me.ButtonStart.Location = New System.Drawing.Point(478, 213)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(187, 47)
        Me.ButtonStart.TabIndex = 3
        Me.ButtonStart.Text = "Start Printing"
        Me.ButtonStart.UseVisualStyleBackColor = True
        '
        'CBOPrinter
        '
        Me.CBOPrinter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBOPrinter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBOPrinter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBOPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBOPrinter.FormattingEnabled = True
        Me.CBOPrinter.Location = New System.Drawing.Point(83, 153)
        Me.CBOPrinter.Name = "CBOPrinter"
        Me.CBOPrinter.Size = New System.Drawing.Size(308, 21)
        Me.CBOPrinter.TabIndex = 4
        '
        'Frm_AdvancePrint
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(998, 651)
        Me.Controls.Add(Me.CBOPrinter)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ActiveDPNet1)
        Me.Controls.Add(Me.PbCombobox1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Name = "Frm_AdvancePrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Frm_AdvancePrint"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents PbCombobox1 As JalroDex.PBCombobox
    Friend WithEvents ActiveDPNet1 As JalroDex.ActiveDPNet
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents CBOPrinter As JalroDex.PBCombobox
End Class
