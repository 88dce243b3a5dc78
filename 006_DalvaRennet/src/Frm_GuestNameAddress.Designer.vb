<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GuestNameAddress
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.Labeladd1 = New System.Windows.Forms.Label()
        Me.Labeladd2 = New System.Windows.Forms.Label()
        Me.Labelcity = New System.Windows.Forms.Label()
        Me.Labelstate = New System.Windows.Forms.Label()
        Me.Labelphone = New System.Windows.Forms.Label()
        Me.Labelemail = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.PaleGreen
        Me.Label1.Location = New System.Drawing.Point(4, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.PaleGreen
        Me.Label2.Location = New System.Drawing.Point(4, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Add1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.PaleGreen
        Me.Label3.Location = New System.Drawing.Point(4, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 25)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Add2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.PaleGreen
        Me.Label4.Location = New System.Drawing.Point(4, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 25)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "City"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.PaleGreen
        Me.Label5.Location = New System.Drawing.Point(4, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 25)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "State"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.PaleGreen
        Me.Label6.Location = New System.Drawing.Point(4, 174)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 25)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Phone"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.PaleGreen
        Me.Label7.Location = New System.Drawing.Point(4, 207)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(132, 25)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "EMail"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelName
        '
        Me.LabelName.BackColor = System.Drawing.Color.PeachPuff
        Me.LabelName.Location = New System.Drawing.Point(142, 9)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(317, 25)
        Me.LabelName.TabIndex = 7
        Me.LabelName.Text = "Label8"
        Me.LabelName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labeladd1
        '
        Me.Labeladd1.BackColor = System.Drawing.Color.PeachPuff
        Me.Labeladd1.Location = New System.Drawing.Point(142, 42)
        Me.Labeladd1.Name = "Labeladd1"
        Me.Labeladd1.Size = New System.Drawing.Size(317, 25)
        Me.Labeladd1.TabIndex = 8
        Me.Labeladd1.Text = "Label9"
        Me.Labeladd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labeladd2
        '
        Me.Labeladd2.BackColor = System.Drawing.Color.PeachPuff
        Me.Labeladd2.Location = New System.Drawing.Point(142, 75)
        Me.Labeladd2.Name = "Labeladd2"
        Me.Labeladd2.Size = New System.Drawing.Size(317, 25)
        Me.Labeladd2.TabIndex = 9
        Me.Labeladd2.Text = "Label10"
        Me.Labeladd2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelcity
        '
        Me.Labelcity.BackColor = System.Drawing.Color.PeachPuff
        Me.Labelcity.Location = New System.Drawing.Point(142, 108)
        Me.Labelcity.Name = "Labelcity"
        Me.Labelcity.Size = New System.Drawing.Size(317, 25)
        Me.Labelcity.TabIndex = 10
        Me.Labelcity.Text = "Label11"
        Me.Labelcity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelstate
        '
        Me.Labelstate.BackColor = System.Drawing.Color.PeachPuff
        Me.Labelstate.Location = New System.Drawing.Point(142, 141)
        Me.Labelstate.Name = "Labelstate"
        Me.Labelstate.Size = New System.Drawing.Size(317, 25)
        Me.Labelstate.TabIndex = 11
        Me.Labelstate.Text = "Label12"
        Me.Labelstate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelphone
        '
        Me.Labelphone.BackColor = System.Drawing.Color.PeachPuff
        Me.Labelphone.Location = New System.Drawing.Point(142, 174)
        Me.Labelphone.Name = "Labelphone"
        Me.Labelphone.Size = New System.Drawing.Size(317, 25)
        Me.Labelphone.TabIndex = 12
        Me.Labelphone.Text = "Label13"
        Me.Labelphone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelemail
        '
        Me.Labelemail.BackColor = System.Drawing.Color.PeachPuff
        Me.Labelemail.Location = New System.Drawing.Point(142, 207)
        Me.Labelemail.Name = "Labelemail"
        Me.Labelemail.Size = New System.Drawing.Size(317, 25)
        Me.Labelemail.TabIndex = 13
        Me.Labelemail.Text = "Label14"
        Me.Labelemail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_GuestNameAddress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Yellow
        Me.ClientSize = New System.Drawing.Size(469, 242)
        Me.Controls.Add(Me.Labelemail)
        Me.Controls.Add(Me.Labelphone)
        Me.Controls.Add(Me.Labelstate)
        Me.Controls.Add(Me.Labelcity)
        Me.Controls.Add(Me.Labeladd2)
        Me.Controls.Add(Me.Labeladd1)
        Me.Controls.Add(Me.LabelName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_GuestNameAddress"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_GuestNameAddress"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents Labeladd1 As System.Windows.Forms.Label
    Friend WithEvents Labeladd2 As System.Windows.Forms.Label
    Friend WithEvents Labelcity As System.Windows.Forms.Label
    Friend WithEvents Labelstate As System.Windows.Forms.Label
    Friend WithEvents Labelphone As System.Windows.Forms.Label
    Friend WithEvents Labelemail As System.Windows.Forms.Label
End Class
