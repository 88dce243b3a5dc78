<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CoDate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CoDate))
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelGrpname = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LabelEDT = New System.Windows.Forms.Label()
        Me.LabelCID = New System.Windows.Forms.Label()
        Me.LabelGuestName = New System.Windows.Forms.Label()
        Me.LabelRno = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonReset = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.ForeColor = System.Drawing.Color.Firebrick
        Me.CheckBox1.Location = New System.Drawing.Point(191, 115)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(258, 43)
        Me.CheckBox1.TabIndex = 31
        Me.CheckBox1.Text = "This Room belongs to Group XXXXX. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you want to make the changes for entire gr" & _
    "oup " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "please check this box"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(209, 89)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(148, 20)
        Me.DateTimePicker1.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(-1, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(202, 16)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Enter Expected Departure Date && Time"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelGrpname
        '
        Me.LabelGrpname.BackColor = System.Drawing.Color.Transparent
        Me.LabelGrpname.Location = New System.Drawing.Point(334, 25)
        Me.LabelGrpname.Name = "LabelGrpname"
        Me.LabelGrpname.Size = New System.Drawing.Size(104, 16)
        Me.LabelGrpname.TabIndex = 28
        Me.LabelGrpname.Text = "Current CI-Time"
        Me.LabelGrpname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(334, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 16)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Current CI-Time"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelEDT
        '
        Me.LabelEDT.BackColor = System.Drawing.Color.Transparent
        Me.LabelEDT.Location = New System.Drawing.Point(108, 48)
        Me.LabelEDT.Name = "LabelEDT"
        Me.LabelEDT.Size = New System.Drawing.Size(164, 16)
        Me.LabelEDT.TabIndex = 26
        Me.LabelEDT.Text = "Current CI-Time"
        Me.LabelEDT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCID
        '
        Me.LabelCID.BackColor = System.Drawing.Color.Transparent
        Me.LabelCID.Location = New System.Drawing.Point(108, 32)
        Me.LabelCID.Name = "LabelCID"
        Me.LabelCID.Size = New System.Drawing.Size(164, 16)
        Me.LabelCID.TabIndex = 25
        Me.LabelCID.Text = "Current CI-Time"
        Me.LabelCID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelGuestName
        '
        Me.LabelGuestName.BackColor = System.Drawing.Color.Transparent
        Me.LabelGuestName.Location = New System.Drawing.Point(108, 16)
        Me.LabelGuestName.Name = "LabelGuestName"
        Me.LabelGuestName.Size = New System.Drawing.Size(164, 16)
        Me.LabelGuestName.TabIndex = 24
        Me.LabelGuestName.Text = "v"
        Me.LabelGuestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRno
        '
        Me.LabelRno.BackColor = System.Drawing.Color.Transparent
        Me.LabelRno.Location = New System.Drawing.Point(108, 0)
        Me.LabelRno.Name = "LabelRno"
        Me.LabelRno.Size = New System.Drawing.Size(164, 16)
        Me.LabelRno.TabIndex = 23
        Me.LabelRno.Text = "Current CI-Time"
        Me.LabelRno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(4, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Exp.DepartureTime"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(4, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Current CI-Time"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(4, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Guest Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonReset
        '
        Me.ButtonReset.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ButtonReset.Location = New System.Drawing.Point(274, 174)
        Me.ButtonReset.Name = "ButtonReset"
        Me.ButtonReset.Size = New System.Drawing.Size(52, 24)
        Me.ButtonReset.TabIndex = 19
        Me.ButtonReset.Text = "&Reset"
        Me.ButtonReset.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ButtonUpdate.Location = New System.Drawing.Point(330, 174)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(52, 24)
        Me.ButtonUpdate.TabIndex = 18
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ButtonClose.Location = New System.Drawing.Point(386, 174)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(52, 24)
        Me.ButtonClose.TabIndex = 17
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Room No"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_CoDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(450, 210)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LabelGrpname)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LabelEDT)
        Me.Controls.Add(Me.LabelCID)
        Me.Controls.Add(Me.LabelGuestName)
        Me.Controls.Add(Me.LabelRno)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonReset)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_CoDate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Expected Departure Date"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LabelGrpname As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LabelEDT As System.Windows.Forms.Label
    Friend WithEvents LabelCID As System.Windows.Forms.Label
    Friend WithEvents LabelGuestName As System.Windows.Forms.Label
    Friend WithEvents LabelRno As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
