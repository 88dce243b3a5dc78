<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_EPBXWarning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_EPBXWarning))
        Me.WMP = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.CellPBLIST1 = New DalvaRen.net.CellPBLIST()
        Me.CellPBLIST2 = New DalvaRen.net.CellPBLIST()
        CType(Me.WMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WMP
        '
        Me.WMP.Enabled = True
        Me.WMP.Location = New System.Drawing.Point(74, 149)
        Me.WMP.Name = "WMP"
        Me.WMP.OcxState = CType(resources.GetObject("WMP.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WMP.Size = New System.Drawing.Size(213, 45)
        Me.WMP.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1500
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(369, 234)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "EPBX Interface not running"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gray
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.Location = New System.Drawing.Point(293, 180)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 30)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Timer2
        '
        '
        'Timer3
        '
        '
        'CellPBLIST1
        '
        Me.CellPBLIST1.BackColor = System.Drawing.Color.Maroon
        Me.CellPBLIST1.CNSTR = Nothing
        Me.CellPBLIST1.DPMember = Nothing
        Me.CellPBLIST1.EditingControlDataGridView = Nothing
        Me.CellPBLIST1.EditingControlFormattedValue = ""
        Me.CellPBLIST1.EditingControlRowIndex = 0
        Me.CellPBLIST1.EditingControlValueChanged = False
        Me.CellPBLIST1.ListItemsCount = 0
        Me.CellPBLIST1.Location = New System.Drawing.Point(245, 216)
        Me.CellPBLIST1.Name = "CellPBLIST1"
        Me.CellPBLIST1.Size = New System.Drawing.Size(198, 200)
        Me.CellPBLIST1.SQL = Nothing
        Me.CellPBLIST1.TabIndex = 3
        Me.CellPBLIST1.VALMember = Nothing
        '
        'CellPBLIST2
        '
        Me.CellPBLIST2.BackColor = System.Drawing.Color.Maroon
        Me.CellPBLIST2.CNSTR = Nothing
        Me.CellPBLIST2.DPMember = Nothing
        Me.CellPBLIST2.EditingControlDataGridView = Nothing
        Me.CellPBLIST2.EditingControlFormattedValue = ""
        Me.CellPBLIST2.EditingControlRowIndex = 0
        Me.CellPBLIST2.EditingControlValueChanged = False
        Me.CellPBLIST2.ListItemsCount = 0
        Me.CellPBLIST2.Location = New System.Drawing.Point(258, 202)
        Me.CellPBLIST2.Name = "CellPBLIST2"
        Me.CellPBLIST2.Size = New System.Drawing.Size(198, 200)
        Me.CellPBLIST2.SQL = Nothing
        Me.CellPBLIST2.TabIndex = 4
        Me.CellPBLIST2.VALMember = Nothing
        '
        'Frm_EPBXWarning
        '
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(369, 234)
        Me.Controls.Add(Me.CellPBLIST2)
        Me.Controls.Add(Me.CellPBLIST1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.WMP)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_EPBXWarning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.WMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WMP As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents CellPBLIST1 As DalvaRen.net.CellPBLIST
    Friend WithEvents CellPBLIST2 As DalvaRen.net.CellPBLIST
End Class
