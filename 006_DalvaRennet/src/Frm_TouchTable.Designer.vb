<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TouchTable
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
        Me.LVOutlet = New System.Windows.Forms.ListView()
        Me.LVTables = New System.Windows.Forms.ListView()
        Me.LVGroup = New System.Windows.Forms.ListView()
        Me.LVClass = New System.Windows.Forms.ListView()
        Me.LVSubClass = New System.Windows.Forms.ListView()
        Me.LVItems = New System.Windows.Forms.ListView()
        Me.LVKOT = New System.Windows.Forms.ListView()
        Me.ButtonSearch = New System.Windows.Forms.Button()
        Me.ButtonFinal = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LVOutlet
        '
        Me.LVOutlet.View = System.Windows.Forms.View.List
        Me.LVOutlet.HideSelection = False
        Me.LVOutlet.MultiSelect = False
        Me.LVOutlet.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LVOutlet.Location = New System.Drawing.Point(10, 10)
        Me.LVOutlet.Name = "LVOutlet"
        Me.LVOutlet.Size = New System.Drawing.Size(230, 150)
        Me.LVOutlet.TabIndex = 0
        Me.LVOutlet.UseCompatibleStateImageBehavior = False
        '
        'LVTables
        '
        Me.LVTables.View = System.Windows.Forms.View.List
        Me.LVTables.HideSelection = False
        Me.LVTables.MultiSelect = False
        Me.LVTables.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LVTables.Location = New System.Drawing.Point(10, 170)
        Me.LVTables.Name = "LVTables"
        Me.LVTables.Size = New System.Drawing.Size(230, 470)
        Me.LVTables.TabIndex = 1
        Me.LVTables.UseCompatibleStateImageBehavior = False
        '
        'LVGroup
        '
        Me.LVGroup.View = System.Windows.Forms.View.List
        Me.LVGroup.HideSelection = False
        Me.LVGroup.MultiSelect = False
        Me.LVGroup.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LVGroup.Location = New System.Drawing.Point(250, 10)
        Me.LVGroup.Name = "LVGroup"
        Me.LVGroup.Size = New System.Drawing.Size(230, 300)
        Me.LVGroup.TabIndex = 2
        Me.LVGroup.UseCompatibleStateImageBehavior = False
        '
        'LVClass
        '
        Me.LVClass.View = System.Windows.Forms.View.List
        Me.LVClass.HideSelection = False
        Me.LVClass.MultiSelect = False
        Me.LVClass.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LVClass.Location = New System.Drawing.Point(250, 320)
        Me.LVClass.Name = "LVClass"
        Me.LVClass.Size = New System.Drawing.Size(230, 320)
        Me.LVClass.TabIndex = 3
        Me.LVClass.UseCompatibleStateImageBehavior = False
        '
        'LVSubClass
        '
        Me.LVSubClass.View = System.Windows.Forms.View.List
        Me.LVSubClass.HideSelection = False
        Me.LVSubClass.MultiSelect = False
        Me.LVSubClass.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LVSubClass.Location = New System.Drawing.Point(490, 10)
        Me.LVSubClass.Name = "LVSubClass"
        Me.LVSubClass.Size = New System.Drawing.Size(230, 300)
        Me.LVSubClass.TabIndex = 4
        Me.LVSubClass.UseCompatibleStateImageBehavior = False
        '
        'LVItems
        '
        Me.LVItems.View = System.Windows.Forms.View.List
        Me.LVItems.HideSelection = False
        Me.LVItems.MultiSelect = False
        Me.LVItems.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LVItems.Location = New System.Drawing.Point(490, 320)
        Me.LVItems.Name = "LVItems"
        Me.LVItems.Size = New System.Drawing.Size(230, 320)
        Me.LVItems.TabIndex = 5
        Me.LVItems.UseCompatibleStateImageBehavior = False
        '
        'LVKOT
        '
        Me.LVKOT.View = System.Windows.Forms.View.Details
        Me.LVKOT.FullRowSelect = True
        Me.LVKOT.Location = New System.Drawing.Point(730, 10)
        Me.LVKOT.Name = "LVKOT"
        Me.LVKOT.Size = New System.Drawing.Size(260, 560)
        Me.LVKOT.TabIndex = 6
        Me.LVKOT.UseCompatibleStateImageBehavior = False
        '
        'ButtonSearch
        '
        Me.ButtonSearch.Location = New System.Drawing.Point(730, 580)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(125, 50)
        Me.ButtonSearch.TabIndex = 7
        Me.ButtonSearch.Text = "&Search"
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'ButtonFinal
        '
        Me.ButtonFinal.Location = New System.Drawing.Point(865, 580)
        Me.ButtonFinal.Name = "ButtonFinal"
        Me.ButtonFinal.Size = New System.Drawing.Size(125, 50)
        Me.ButtonFinal.TabIndex = 8
        Me.ButtonFinal.Text = "&Bill"
        Me.ButtonFinal.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(865, 640)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(125, 50)
        Me.ButtonClose.TabIndex = 9
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Frm_TouchTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonFinal)
        Me.Controls.Add(Me.ButtonSearch)
        Me.Controls.Add(Me.LVKOT)
        Me.Controls.Add(Me.LVItems)
        Me.Controls.Add(Me.LVSubClass)
        Me.Controls.Add(Me.LVClass)
        Me.Controls.Add(Me.LVGroup)
        Me.Controls.Add(Me.LVTables)
        Me.Controls.Add(Me.LVOutlet)
        Me.Name = "Frm_TouchTable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Touch Screen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LVOutlet As System.Windows.Forms.ListView
    Friend WithEvents LVTables As System.Windows.Forms.ListView
    Friend WithEvents LVGroup As System.Windows.Forms.ListView
    Friend WithEvents LVClass As System.Windows.Forms.ListView
    Friend WithEvents LVSubClass As System.Windows.Forms.ListView
    Friend WithEvents LVItems As System.Windows.Forms.ListView
    Friend WithEvents LVKOT As System.Windows.Forms.ListView
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents ButtonFinal As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
