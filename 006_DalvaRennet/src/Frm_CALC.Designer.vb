<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CALC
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
        Me.TBExpr = New System.Windows.Forms.TextBox()
        Me.LabelResult = New System.Windows.Forms.Label()
        Me.ListBoxTape = New System.Windows.Forms.ListBox()
        Me.ButtonEquals = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TBExpr
        '
        Me.TBExpr.Location = New System.Drawing.Point(12, 12)
        Me.TBExpr.Name = "TBExpr"
        Me.TBExpr.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.TBExpr.Size = New System.Drawing.Size(260, 26)
        Me.TBExpr.TabIndex = 0
        '
        'LabelResult
        '
        Me.LabelResult.AutoSize = True
        Me.LabelResult.Location = New System.Drawing.Point(12, 45)
        Me.LabelResult.Name = "LabelResult"
        Me.LabelResult.AutoSize = False
        Me.LabelResult.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelResult.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelResult.Size = New System.Drawing.Size(260, 24)
        Me.LabelResult.TabIndex = 1
        '
        'ListBoxTape
        '
        Me.ListBoxTape.Location = New System.Drawing.Point(12, 75)
        Me.ListBoxTape.Name = "ListBoxTape"
        Me.ListBoxTape.Size = New System.Drawing.Size(260, 150)
        Me.ListBoxTape.TabIndex = 2
        '
        'ButtonEquals
        '
        Me.ButtonEquals.Location = New System.Drawing.Point(12, 232)
        Me.ButtonEquals.Name = "ButtonEquals"
        Me.ButtonEquals.Size = New System.Drawing.Size(80, 25)
        Me.ButtonEquals.TabIndex = 3
        Me.ButtonEquals.Text = "&="
        Me.ButtonEquals.UseVisualStyleBackColor = True
        '
        'ButtonClear
        '
        Me.ButtonClear.Location = New System.Drawing.Point(102, 232)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClear.TabIndex = 4
        Me.ButtonClear.Text = "C&lear"
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(192, 232)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 5
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_CALC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(285, 268)
        Me.Controls.Add(Me.TBExpr)
        Me.Controls.Add(Me.LabelResult)
        Me.Controls.Add(Me.ListBoxTape)
        Me.Controls.Add(Me.ButtonEquals)
        Me.Controls.Add(Me.ButtonClear)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_CALC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TBExpr As System.Windows.Forms.TextBox
    Friend WithEvents LabelResult As System.Windows.Forms.Label
    Friend WithEvents ListBoxTape As System.Windows.Forms.ListBox
    Friend WithEvents ButtonEquals As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
