<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ResOTACommnEdit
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
        Me.LabelNOR = New System.Windows.Forms.Label
        Me.LabelArrivalDate = New System.Windows.Forms.Label
        Me.LabelBookingDate = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelGuestName = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.LabelAdvance = New System.Windows.Forms.Label
        Me.GroupBoxOTA = New System.Windows.Forms.GroupBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.TBTCSAmt = New JalroDex.TBNUmber
        Me.TBGSTAmt = New JalroDex.TBNUmber
        Me.TBCommAmt = New JalroDex.TBNUmber
        Me.TBTCSRate = New JalroDex.TBNUmber
        Me.TBGSTRate = New JalroDex.TBNUmber
        Me.TBCommRate = New JalroDex.TBNUmber
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelNOD = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TBTDSAmt = New JalroDex.TBNUmber
        Me.TBTDSRate = New JalroDex.TBNUmber
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.GroupBoxOTA.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelNOR
        '
        Me.LabelNOR.BackColor = System.Drawing.Color.Transparent
        Me.LabelNOR.Location = New System.Drawing.Point(137, 154)
        Me.LabelNOR.Name = "LabelNOR"
        Me.LabelNOR.Size = New System.Drawing.Size(168, 15)
        Me.LabelNOR.TabIndex = 86
        Me.LabelNOR.Text = "test"
        Me.LabelNOR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelArrivalDate
        '
        Me.LabelArrivalDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelArrivalDate.Location = New System.Drawing.Point(137, 133)
        Me.LabelArrivalDate.Name = "LabelArrivalDate"
        Me.LabelArrivalDate.Size = New System.Drawing.Size(168, 15)
        Me.LabelArrivalDate.TabIndex = 85
        Me.LabelArrivalDate.Text = "test"
        Me.LabelArrivalDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBookingDate
        '
        Me.LabelBookingDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelBookingDate.Location = New System.Drawing.Point(137, 112)
        Me.LabelBookingDate.Name = "LabelBookingDate"
        Me.LabelBookingDate.Size = New System.Drawing.Size(168, 15)
        Me.LabelBookingDate.TabIndex = 84
        Me.LabelBookingDate.Text = "test"
        Me.LabelBookingDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(22, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 15)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "No.of Rooms to Arrive"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(22, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 15)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Arrival Date"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(22, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 15)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "Departure Date"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(22, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 15)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Guest Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelGuestName
        '
        Me.LabelGuestName.BackColor = System.Drawing.Color.Transparent
        Me.LabelGuestName.Location = New System.Drawing.Point(137, 91)
        Me.LabelGuestName.Name = "LabelGuestName"
        Me.LabelGuestName.Size = New System.Drawing.Size(168, 15)
        Me.LabelGuestName.TabIndex = 78
        Me.LabelGuestName.Text = "test"
        Me.LabelGuestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(22, 175)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(117, 15)
        Me.Label9.TabIndex = 83
        Me.Label9.Text = "Amount of Advance"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelAdvance
        '
        Me.LabelAdvance.BackColor = System.Drawing.Color.Transparent
        Me.LabelAdvance.Location = New System.Drawing.Point(137, 175)
        Me.LabelAdvance.Name = "LabelAdvance"
        Me.LabelAdvance.Size = New System.Drawing.Size(168, 15)
        Me.LabelAdvance.TabIndex = 87
        Me.LabelAdvance.Text = "test"
        Me.LabelAdvance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxOTA
        '
        Me.GroupBoxOTA.BackColor = System.Drawing.Color.Khaki
        Me.GroupBoxOTA.Controls.Add(Me.Label80)
        Me.GroupBoxOTA.Controls.Add(Me.Label81)
        Me.GroupBoxOTA.Controls.Add(Me.Label82)
        Me.GroupBoxOTA.Controls.Add(Me.TBTCSAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBGSTAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBCommAmt)
        Me.GroupBoxOTA.Controls.Add(Me.TBTCSRate)
        Me.GroupBoxOTA.Controls.Add(Me.TBGSTRate)
        Me.GroupBoxOTA.Controls.Add(Me.TBCommRate)
        Me.GroupBoxOTA.Controls.Add(Me.Label83)
        Me.GroupBoxOTA.Controls.Add(Me.Label84)
        Me.GroupBoxOTA.Controls.Add(Me.Label85)
        Me.GroupBoxOTA.Location = New System.Drawing.Point(241, 231)
        Me.GroupBoxOTA.Name = "GroupBoxOTA"
        Me.GroupBoxOTA.Size = New System.Drawing.Size(343, 67)
        Me.GroupBoxOTA.TabIndex = 96
        Me.GroupBoxOTA.TabStop = False
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Location = New System.Drawing.Point(204, 45)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(43, 13)
        Me.Label80.TabIndex = 83
        Me.Label80.Text = "Amount"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Location = New System.Drawing.Point(204, 25)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(43, 13)
        Me.Label81.TabIndex = 82
        Me.Label81.Text = "Amount"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Location = New System.Drawing.Point(204, 8)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(43, 13)
        Me.Label82.TabIndex = 81
        Me.Label82.Text = "Amount"
        '
        'TBTCSAmt
        '
        Me.TBTCSAmt.DecLen = CType(2, Short)
        Me.TBTCSAmt.Location = New System.Drawing.Point(250, 45)
        Me.TBTCSAmt.Name = "TBTCSAmt"
        Me.TBTCSAmt.NumOnly = JalroDex.TBNUmber.Numonly1.PrysonInt1
        Me.TBTCSAmt.Onchanged = False
        Me.TBTCSAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCSAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBTCSAmt.TabIndex = 80
        Me.TBTCSAmt.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase2
        '
        'TBGSTAmt
        '
        Me.TBGSTAmt.DecLen = CType(2, Short)
        Me.TBGSTAmt.Location = New System.Drawing.Point(250, 25)
        Me.TBGSTAmt.Name = "TBGSTAmt"
        Me.TBGSTAmt.NumOnly = JalroDex.TBNUmber.Numonly1.PrysonInt1
        Me.TBGSTAmt.Onchanged = False
        Me.TBGSTAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBGSTAmt.TabIndex = 79
        Me.TBGSTAmt.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase2
        '
        'TBCommAmt
        '
        Me.TBCommAmt.DecLen = CType(2, Short)
        Me.TBCommAmt.Location = New System.Drawing.Point(250, 5)
        Me.TBCommAmt.Name = "TBCommAmt"
        Me.TBCommAmt.NumOnly = JalroDex.TBNUmber.Numonly1.PrysonInt1
        Me.TBCommAmt.Onchanged = False
        Me.TBCommAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCommAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBCommAmt.TabIndex = 78
        Me.TBCommAmt.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase2
        '
        'TBTCSRate
        '
        Me.TBTCSRate.DecLen = CType(2, Short)
        Me.TBTCSRate.Location = New System.Drawing.Point(130, 45)
        Me.TBTCSRate.Name = "TBTCSRate"
        Me.TBTCSRate.NumOnly = JalroDex.TBNUmber.Numonly1.PrysonInt1
        Me.TBTCSRate.Onchanged = False
        Me.TBTCSRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTCSRate.Size = New System.Drawing.Size(63, 20)
        Me.TBTCSRate.TabIndex = 77
        Me.TBTCSRate.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase2
        '
        'TBGSTRate
        '
        Me.TBGSTRate.DecLen = CType(2, Short)
        Me.TBGSTRate.Location = New System.Drawing.Point(130, 25)
        Me.TBGSTRate.Name = "TBGSTRate"
        Me.TBGSTRate.NumOnly = JalroDex.TBNUmber.Numonly1.PrysonInt1
        Me.TBGSTRate.Onchanged = False
        Me.TBGSTRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBGSTRate.Size = New System.Drawing.Size(63, 20)
        Me.TBGSTRate.TabIndex = 76
        Me.TBGSTRate.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase2
        '
        'TBCommRate
        '
        Me.TBCommRate.DecLen = CType(2, Short)
        Me.TBCommRate.Location = New System.Drawing.Point(130, 5)
        Me.TBCommRate.Name = "TBCommRate"
        Me.TBCommRate.NumOnly = JalroDex.TBNUmber.Numonly1.PrysonInt1
        Me.TBCommRate.Onchanged = False
        Me.TBCommRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBCommRate.Size = New System.Drawing.Size(63, 20)
        Me.TBCommRate.TabIndex = 75
        Me.TBCommRate.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase2
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Location = New System.Drawing.Point(5, 48)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(119, 13)
        Me.Label83.TabIndex = 74
        Me.Label83.Text = "TCS on Commission %"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Location = New System.Drawing.Point(5, 28)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(119, 13)
        Me.Label84.TabIndex = 73
        Me.Label84.Text = "GST on Commission %"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Location = New System.Drawing.Point(5, 8)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(119, 13)
        Me.Label85.TabIndex = 72
        Me.Label85.Text = "OTA Commission %"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(536, 351)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 37)
        Me.Button1.TabIndex = 97
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(436, 351)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(94, 37)
        Me.Button2.TabIndex = 98
        Me.Button2.Text = "&Update"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(336, 351)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(94, 37)
        Me.Button3.TabIndex = 99
        Me.Button3.Text = "&Refresh"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(22, 197)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 15)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "No.of Days"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNOD
        '
        Me.LabelNOD.BackColor = System.Drawing.Color.Transparent
        Me.LabelNOD.Location = New System.Drawing.Point(137, 197)
        Me.LabelNOD.Name = "LabelNOD"
        Me.LabelNOD.Size = New System.Drawing.Size(168, 15)
        Me.LabelNOD.TabIndex = 101
        Me.LabelNOD.Text = "test"
        Me.LabelNOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(445, 297)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "Amount"
        '
        'TBTDSAmt
        '
        Me.TBTDSAmt.DecLen = CType(2, Short)
        Me.TBTDSAmt.Location = New System.Drawing.Point(491, 297)
        Me.TBTDSAmt.Name = "TBTDSAmt"
        Me.TBTDSAmt.NumOnly = JalroDex.TBNUmber.Numonly1.PrysonInt1
        Me.TBTDSAmt.Onchanged = False
        Me.TBTDSAmt.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTDSAmt.Size = New System.Drawing.Size(91, 20)
        Me.TBTDSAmt.TabIndex = 104
        Me.TBTDSAmt.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase2
        '
        'TBTDSRate
        '
        Me.TBTDSRate.DecLen = CType(2, Short)
        Me.TBTDSRate.Location = New System.Drawing.Point(371, 297)
        Me.TBTDSRate.Name = "TBTDSRate"
        Me.TBTDSRate.NumOnly = JalroDex.TBNUmber.Numonly1.PrysonInt1
        Me.TBTDSRate.Onchanged = False
        Me.TBTDSRate.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBTDSRate.Size = New System.Drawing.Size(63, 20)
        Me.TBTDSRate.TabIndex = 103
        Me.TBTDSRate.TextCase = JalroDex.TBNUmber.TextCase1.Lowercase2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(246, 300)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 13)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "TDS on Commission %"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(227, 351)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(94, 37)
        Me.Button4.TabIndex = 106
        Me.Button4.Text = "&Recalculate"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(65, 357)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox1.TabIndex = 107
        Me.CheckBox1.Text = "Rate from TA"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Frm_ResOTACommnEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Khaki
        Me.ClientSize = New System.Drawing.Size(642, 413)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBTDSAmt)
        Me.Controls.Add(Me.TBTDSRate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelNOD)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBoxOTA)
        Me.Controls.Add(Me.LabelNOR)
        Me.Controls.Add(Me.LabelArrivalDate)
        Me.Controls.Add(Me.LabelBookingDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LabelGuestName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LabelAdvance)
        Me.Name = "Frm_ResOTACommnEdit"
        Me.Text = "0"
        Me.GroupBoxOTA.ResumeLayout(False)
        Me.GroupBoxOTA.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelNOR As System.Windows.Forms.Label
    Friend WithEvents LabelArrivalDate As System.Windows.Forms.Label
    Friend WithEvents LabelBookingDate As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelGuestName As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LabelAdvance As System.Windows.Forms.Label
    Friend WithEvents GroupBoxOTA As System.Windows.Forms.GroupBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TBTCSAmt As JalroDex.TBNUmber
    Friend WithEvents TBGSTAmt As JalroDex.TBNUmber
    Friend WithEvents TBCommAmt As JalroDex.TBNUmber
    Friend WithEvents TBTCSRate As JalroDex.TBNUmber
    Friend WithEvents TBGSTRate As JalroDex.TBNUmber
    Friend WithEvents TBCommRate As JalroDex.TBNUmber
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelNOD As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBTDSAmt As JalroDex.TBNUmber
    Friend WithEvents TBTDSRate As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
