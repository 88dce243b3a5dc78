<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PBList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.LSTWords = New System.Windows.Forms.ListBox
        Me.txtSelection = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'LSTWords
        '
        Me.LSTWords.FormattingEnabled = True
        Me.LSTWords.Location = New System.Drawing.Point(0, 27)
        Me.LSTWords.Name = "LSTWords"
        Me.LSTWords.ScrollAlwaysVisible = True
        Me.LSTWords.Size = New System.Drawing.Size(195, 173)
        Me.LSTWords.TabIndex = 2
        '
        'txtSelection
        '
        Me.txtSelection.Location = New System.Drawing.Point(0, 0)
        Me.txtSelection.Name = "txtSelection"
        Me.txtSelection.Size = New System.Drawing.Size(193, 20)
        Me.txtSelection.TabIndex = 1
        '
        'PBList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Maroon
        Me.Controls.Add(Me.txtSelection)
        Me.Controls.Add(Me.LSTWords)
        Me.Name = "PBList"
        Me.Size = New System.Drawing.Size(198, 200)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents LSTWords As System.Windows.Forms.ListBox
    Public WithEvents txtSelection As System.Windows.Forms.TextBox
End Class
