<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TA_EditItinerary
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TBName = New JalroDex.TBNUmber
        Me.Label2 = New System.Windows.Forms.Label
        Me.TBAdd1 = New JalroDex.TBNUmber
        Me.TBAdd2 = New JalroDex.TBNUmber
        Me.TBAdd3 = New JalroDex.TBNUmber
        Me.Label3 = New System.Windows.Forms.Label
        Me.TBCity = New JalroDex.TBNUmber
        Me.Label4 = New System.Windows.Forms.Label
        Me.TBState = New JalroDex.TBNUmber
        Me.Label5 = New System.Windows.Forms.Label
        Me.TBPin = New JalroDex.TBNUmber
        Me.Label6 = New System.Windows.Forms.Label
        Me.DTPStart = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.DTPEnd = New System.Windows.Forms.DateTimePicker
        Me.ButtonUpdate = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.Text = "Name"
        Me.Label1.AutoSize = True
        '
        'TBName
        '
        Me.TBName.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBName.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBName.MaxLength = 100
        Me.TBName.Location = New System.Drawing.Point(110, 12)
        Me.TBName.Name = "TBName"
        Me.TBName.Size = New System.Drawing.Size(330, 20)
        Me.TBName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.Text = "Address"
        Me.Label2.AutoSize = True
        '
        'TBAdd1
        '
        Me.TBAdd1.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBAdd1.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBAdd1.MaxLength = 100
        Me.TBAdd1.Location = New System.Drawing.Point(110, 38)
        Me.TBAdd1.Name = "TBAdd1"
        Me.TBAdd1.Size = New System.Drawing.Size(330, 20)
        Me.TBAdd1.TabIndex = 1
        '
        'TBAdd2
        '
        Me.TBAdd2.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBAdd2.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBAdd2.MaxLength = 100
        Me.TBAdd2.Location = New System.Drawing.Point(110, 64)
        Me.TBAdd2.Name = "TBAdd2"
        Me.TBAdd2.Size = New System.Drawing.Size(330, 20)
        Me.TBAdd2.TabIndex = 2
        '
        'TBAdd3
        '
        Me.TBAdd3.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBAdd3.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBAdd3.MaxLength = 100
        Me.TBAdd3.Location = New System.Drawing.Point(110, 90)
        Me.TBAdd3.Name = "TBAdd3"
        Me.TBAdd3.Size = New System.Drawing.Size(330, 20)
        Me.TBAdd3.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.Text = "City"
        Me.Label3.AutoSize = True
        '
        'TBCity
        '
        Me.TBCity.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBCity.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBCity.MaxLength = 100
        Me.TBCity.Location = New System.Drawing.Point(110, 116)
        Me.TBCity.Name = "TBCity"
        Me.TBCity.Size = New System.Drawing.Size(330, 20)
        Me.TBCity.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.Text = "State"
        Me.Label4.AutoSize = True
        '
        'TBState
        '
        Me.TBState.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBState.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBState.MaxLength = 100
        Me.TBState.Location = New System.Drawing.Point(110, 142)
        Me.TBState.Name = "TBState"
        Me.TBState.Size = New System.Drawing.Size(200, 20)
        Me.TBState.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.Text = "PIN"
        Me.Label5.AutoSize = True
        '
        'TBPin
        '
        Me.TBPin.NumOnly = JalroDex.TBNUmber.Numonly1.AcceptAllChars
        Me.TBPin.TextCase = JalroDex.TBNUmber.TextCase1.MixedMode
        Me.TBPin.MaxLength = 10
        Me.TBPin.Location = New System.Drawing.Point(110, 168)
        Me.TBPin.Name = "TBPin"
        Me.TBPin.Size = New System.Drawing.Size(100, 20)
        Me.TBPin.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.Text = "Tour Start"
        Me.Label6.AutoSize = True
        '
        'DTPStart
        '
        Me.DTPStart.CustomFormat = "dd MMM yyyy HH:mm"
        Me.DTPStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPStart.Location = New System.Drawing.Point(110, 194)
        Me.DTPStart.Name = "DTPStart"
        Me.DTPStart.Size = New System.Drawing.Size(150, 20)
        Me.DTPStart.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 223)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.Text = "Tour End"
        Me.Label7.AutoSize = True
        '
        'DTPEnd
        '
        Me.DTPEnd.CustomFormat = "dd MMM yyyy HH:mm"
        Me.DTPEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPEnd.Location = New System.Drawing.Point(110, 220)
        Me.DTPEnd.Name = "DTPEnd"
        Me.DTPEnd.Size = New System.Drawing.Size(150, 20)
        Me.DTPEnd.TabIndex = 8
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(276, 285)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(79, 33)
        Me.ButtonUpdate.TabIndex = 9
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(361, 285)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 33)
        Me.ButtonExit.TabIndex = 10
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Frm_TA_EditItinerary
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(460, 330)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.DTPEnd)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DTPStart)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TBPin)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TBState)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBCity)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBAdd3)
        Me.Controls.Add(Me.TBAdd2)
        Me.Controls.Add(Me.TBAdd1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TA_EditItinerary"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Itinerary"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents TBAdd2 As JalroDex.TBNUmber
    Friend WithEvents TBAdd3 As JalroDex.TBNUmber
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TBState As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBPin As JalroDex.TBNUmber
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DTPStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DTPEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
