<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MCB
    Inherits System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'MCB
        '
        Me.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Size = New System.Drawing.Size(106, 21)
        Me.ResumeLayout(False)

    End Sub

End Class
