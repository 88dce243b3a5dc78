<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Mailer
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
        Me.CLB1 = New System.Windows.Forms.CheckedListBox()
        Me.ButtonAll = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBSubject = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RTBBody = New System.Windows.Forms.RichTextBox()
        Me.ButtonSend = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CLB1
        '
        Me.CLB1.Location = New System.Drawing.Point(12, 12)
        Me.CLB1.Name = "CLB1"
        Me.CLB1.CheckOnClick = True
        Me.CLB1.Size = New System.Drawing.Size(260, 380)
        Me.CLB1.TabIndex = 0
        '
        'ButtonAll
        '
        Me.ButtonAll.Location = New System.Drawing.Point(12, 400)
        Me.ButtonAll.Name = "ButtonAll"
        Me.ButtonAll.Size = New System.Drawing.Size(90, 25)
        Me.ButtonAll.TabIndex = 1
        Me.ButtonAll.Text = "Select &All"
        Me.ButtonAll.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(285, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Subject"
        '
        'TBSubject
        '
        Me.TBSubject.DecLen = CType(0, Short)
        Me.TBSubject.Location = New System.Drawing.Point(285, 30)
        Me.TBSubject.Name = "TBSubject"
        Me.TBSubject.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBSubject.Onchanged = False
        Me.TBSubject.MaxLength = 200
        Me.TBSubject.Size = New System.Drawing.Size(390, 20)
        Me.TBSubject.TabIndex = 3
        Me.TBSubject.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(285, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Message"
        '
        'RTBBody
        '
        Me.RTBBody.Location = New System.Drawing.Point(285, 76)
        Me.RTBBody.Name = "RTBBody"
        Me.RTBBody.Size = New System.Drawing.Size(390, 316)
        Me.RTBBody.TabIndex = 5
        '
        'ButtonSend
        '
        Me.ButtonSend.Location = New System.Drawing.Point(509, 400)
        Me.ButtonSend.Name = "ButtonSend"
        Me.ButtonSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSend.Size = New System.Drawing.Size(80, 25)
        Me.ButtonSend.TabIndex = 6
        Me.ButtonSend.Text = "&Send"
        Me.ButtonSend.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(595, 400)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 7
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_Mailer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 435)
        Me.Controls.Add(Me.CLB1)
        Me.Controls.Add(Me.ButtonAll)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBSubject)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RTBBody)
        Me.Controls.Add(Me.ButtonSend)
        Me.Controls.Add(Me.ButtonClose)
        Me.Name = "Frm_Mailer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mailer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CLB1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents ButtonAll As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBSubject As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RTBBody As System.Windows.Forms.RichTextBox
    Friend WithEvents ButtonSend As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
