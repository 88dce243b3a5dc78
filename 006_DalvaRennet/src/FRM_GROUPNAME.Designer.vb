<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GroupName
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelRoomNo = New System.Windows.Forms.Label()
        Me.LabelGuestName = New System.Windows.Forms.Label()
        Me.LabelGroupName = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComboBoxGrpName = New System.Windows.Forms.ComboBox()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(24, 15)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Room No."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(24, 43)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 29)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Guest Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(24, 71)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 29)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Current Group Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRoomNo
        '
        Me.LabelRoomNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelRoomNo.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LabelRoomNo.Location = New System.Drawing.Point(168, 15)
        Me.LabelRoomNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelRoomNo.Name = "LabelRoomNo"
        Me.LabelRoomNo.Size = New System.Drawing.Size(140, 29)
        Me.LabelRoomNo.TabIndex = 3
        Me.LabelRoomNo.Text = "Room No."
        Me.LabelRoomNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelGuestName
        '
        Me.LabelGuestName.BackColor = System.Drawing.Color.Transparent
        Me.LabelGuestName.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LabelGuestName.Location = New System.Drawing.Point(168, 43)
        Me.LabelGuestName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelGuestName.Name = "LabelGuestName"
        Me.LabelGuestName.Size = New System.Drawing.Size(140, 29)
        Me.LabelGuestName.TabIndex = 4
        Me.LabelGuestName.Text = "Room No."
        Me.LabelGuestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelGroupName
        '
        Me.LabelGroupName.BackColor = System.Drawing.Color.Transparent
        Me.LabelGroupName.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LabelGroupName.Location = New System.Drawing.Point(168, 71)
        Me.LabelGroupName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelGroupName.Name = "LabelGroupName"
        Me.LabelGroupName.Size = New System.Drawing.Size(140, 29)
        Me.LabelGroupName.TabIndex = 5
        Me.LabelGroupName.Text = "Room No."
        Me.LabelGroupName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'ComboBoxGrpName
        '
        Me.ComboBoxGrpName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.ComboBoxGrpName.FormattingEnabled = True
        Me.ComboBoxGrpName.Location = New System.Drawing.Point(94, 113)
        Me.ComboBoxGrpName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ComboBoxGrpName.Name = "ComboBoxGrpName"
        Me.ComboBoxGrpName.Size = New System.Drawing.Size(252, 183)
        Me.ComboBoxGrpName.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.ComboBoxGrpName, "1. Select Group Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2. Select Blank Line for No Group" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3. Type A New Group Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(326, 320)
        Me.ButtonUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(88, 29)
        Me.ButtonUpdate.TabIndex = 7
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(228, 320)
        Me.ButtonCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(88, 29)
        Me.ButtonCancel.TabIndex = 8
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'Frm_GroupName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.YellowGreen
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(434, 351)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ComboBoxGrpName)
        Me.Controls.Add(Me.LabelGroupName)
        Me.Controls.Add(Me.LabelGuestName)
        Me.Controls.Add(Me.LabelRoomNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "Frm_GroupName"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Changing Group Name"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelRoomNo As System.Windows.Forms.Label
    Friend WithEvents LabelGuestName As System.Windows.Forms.Label
    Friend WithEvents LabelGroupName As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ComboBoxGrpName As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
