<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GroupRed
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_GroupRed))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.CheckBoxDelete = New System.Windows.Forms.CheckBox()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ButtonExecute = New System.Windows.Forms.Button()
        Me.CheckBoxALL = New System.Windows.Forms.CheckBox()
        Me.LabelGroupName = New System.Windows.Forms.Label()
        Me.LabelCID = New System.Windows.Forms.Label()
        Me.LabelCOD = New System.Windows.Forms.Label()
        Me.LabelNOR = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(345, 322)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'CheckBoxDelete
        '
        Me.CheckBoxDelete.AutoSize = True
        Me.CheckBoxDelete.Enabled = False
        Me.CheckBoxDelete.Location = New System.Drawing.Point(351, 290)
        Me.CheckBoxDelete.Name = "CheckBoxDelete"
        Me.CheckBoxDelete.Size = New System.Drawing.Size(107, 17)
        Me.CheckBoxDelete.TabIndex = 1
        Me.CheckBoxDelete.Text = "Physical Deletion"
        Me.CheckBoxDelete.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonExit.Location = New System.Drawing.Point(499, 250)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(60, 58)
        Me.ButtonExit.TabIndex = 2
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ButtonExecute
        '
        Me.ButtonExecute.Image = CType(resources.GetObject("ButtonExecute.Image"), System.Drawing.Image)
        Me.ButtonExecute.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonExecute.Location = New System.Drawing.Point(499, 186)
        Me.ButtonExecute.Name = "ButtonExecute"
        Me.ButtonExecute.Size = New System.Drawing.Size(60, 58)
        Me.ButtonExecute.TabIndex = 3
        Me.ButtonExecute.Text = "&Execute"
        Me.ButtonExecute.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonExecute.UseVisualStyleBackColor = True
        '
        'CheckBoxALL
        '
        Me.CheckBoxALL.AutoSize = True
        Me.CheckBoxALL.Location = New System.Drawing.Point(351, 268)
        Me.CheckBoxALL.Name = "CheckBoxALL"
        Me.CheckBoxALL.Size = New System.Drawing.Size(120, 17)
        Me.CheckBoxALL.TabIndex = 4
        Me.CheckBoxALL.Text = "Check/Uncheck All"
        Me.CheckBoxALL.UseVisualStyleBackColor = True
        '
        'LabelGroupName
        '
        Me.LabelGroupName.BackColor = System.Drawing.Color.Transparent
        Me.LabelGroupName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGroupName.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelGroupName.Location = New System.Drawing.Point(361, 21)
        Me.LabelGroupName.Name = "LabelGroupName"
        Me.LabelGroupName.Size = New System.Drawing.Size(197, 22)
        Me.LabelGroupName.TabIndex = 5
        Me.LabelGroupName.Text = "Label1"
        '
        'LabelCID
        '
        Me.LabelCID.BackColor = System.Drawing.Color.Transparent
        Me.LabelCID.Location = New System.Drawing.Point(362, 43)
        Me.LabelCID.Name = "LabelCID"
        Me.LabelCID.Size = New System.Drawing.Size(197, 22)
        Me.LabelCID.TabIndex = 6
        Me.LabelCID.Text = "Label1"
        '
        'LabelCOD
        '
        Me.LabelCOD.BackColor = System.Drawing.Color.Transparent
        Me.LabelCOD.Location = New System.Drawing.Point(362, 65)
        Me.LabelCOD.Name = "LabelCOD"
        Me.LabelCOD.Size = New System.Drawing.Size(197, 22)
        Me.LabelCOD.TabIndex = 7
        Me.LabelCOD.Text = "Label1"
        '
        'LabelNOR
        '
        Me.LabelNOR.BackColor = System.Drawing.Color.Transparent
        Me.LabelNOR.Location = New System.Drawing.Point(362, 87)
        Me.LabelNOR.Name = "LabelNOR"
        Me.LabelNOR.Size = New System.Drawing.Size(197, 22)
        Me.LabelNOR.TabIndex = 8
        Me.LabelNOR.Text = "Label1"
        Me.LabelNOR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_GroupRed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 322)
        Me.Controls.Add(Me.LabelNOR)
        Me.Controls.Add(Me.LabelCOD)
        Me.Controls.Add(Me.LabelCID)
        Me.Controls.Add(Me.LabelGroupName)
        Me.Controls.Add(Me.CheckBoxALL)
        Me.Controls.Add(Me.ButtonExecute)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.CheckBoxDelete)
        Me.Controls.Add(Me.ListView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_GroupRed"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Group Bills"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents CheckBoxDelete As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonExecute As System.Windows.Forms.Button
    Friend WithEvents CheckBoxALL As System.Windows.Forms.CheckBox
    Friend WithEvents LabelGroupName As System.Windows.Forms.Label
    Friend WithEvents LabelCID As System.Windows.Forms.Label
    Friend WithEvents LabelCOD As System.Windows.Forms.Label
    Friend WithEvents LabelNOR As System.Windows.Forms.Label
End Class
