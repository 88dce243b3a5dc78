<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formtest1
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
        Me.TbNumber1 = New JalroDex.TBNUmber()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TbNumber2 = New JalroDex.TBNUmber()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.KitPayment1 = New JalroDex.KITPayment()
        Me.SuspendLayout()
        '
        'TbNumber1
        '
        Me.TbNumber1.DecLen = CType(0, Short)
        Me.TbNumber1.Location = New System.Drawing.Point(183, 60)
        Me.TbNumber1.Name = "TbNumber1"
        Me.TbNumber1.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TbNumber1.Onchanged = False
        Me.TbNumber1.Size = New System.Drawing.Size(223, 20)
        Me.TbNumber1.TabIndex = 1
        Me.TbNumber1.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(559, 329)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 36)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TbNumber2
        '
        Me.TbNumber2.DecLen = CType(0, Short)
        Me.TbNumber2.Location = New System.Drawing.Point(183, 345)
        Me.TbNumber2.Name = "TbNumber2"
        Me.TbNumber2.NumOnly = JalroDex.TBNUmber.Numonly1.Number
        Me.TbNumber2.Onchanged = False
        Me.TbNumber2.Size = New System.Drawing.Size(222, 20)
        Me.TbNumber2.TabIndex = 3
        Me.TbNumber2.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(572, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(572, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(572, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Label3"
        '
        'KitPayment1
        '
        Me.KitPayment1.BTN = Nothing
        Me.KitPayment1.CNSTRKP = Nothing
        Me.KitPayment1.CRName = Nothing
        Me.KitPayment1.CRNum = Nothing
        Me.KitPayment1.CRType = Nothing
        Me.KitPayment1.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KitPayment1.GLACTNO = 0
        Me.KitPayment1.GLForm = Nothing
        Me.KitPayment1.Location = New System.Drawing.Point(92, 103)
        Me.KitPayment1.Margin = New System.Windows.Forms.Padding(4)
        Me.KitPayment1.mFY = 0
        Me.KitPayment1.mGNO = 0
        Me.KitPayment1.MOP = 0
        Me.KitPayment1.mRNo = 0
        Me.KitPayment1.Name = "KitPayment1"
        Me.KitPayment1.OBJ = Nothing
        Me.KitPayment1.Size = New System.Drawing.Size(448, 226)
        Me.KitPayment1.TabIndex = 7
        '
        'Formtest1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(675, 417)
        Me.Controls.Add(Me.KitPayment1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TbNumber2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TbNumber1)
        Me.KeyPreview = True
        Me.Name = "Formtest1"
        Me.Text = "Formtest1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TbNumber1 As JalroDex.TBNUmber
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TbNumber2 As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents KitPayment1 As JalroDex.KITPayment
End Class
