<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ResMarkArrived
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ResMarkArrived))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TbNumberAdvance = New JalroDex.TBNUmber()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.LabelGuestName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LabelBookingDate = New System.Windows.Forms.Label()
        Me.LabelArrivalDate = New System.Windows.Forms.Label()
        Me.LabelNOR = New System.Windows.Forms.Label()
        Me.LabelAdvance = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Location = New System.Drawing.Point(12, 175)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(350, 170)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Room No."
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Guest Name"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Room Type"
        Me.ColumnHeader4.Width = 140
        '
        'TbNumberAdvance
        '
        Me.TbNumberAdvance.DecLen = CType(0, Short)
        Me.TbNumberAdvance.Location = New System.Drawing.Point(382, 175)
        Me.TbNumberAdvance.Name = "TbNumberAdvance"
        Me.TbNumberAdvance.NumOnly = JalroDex.TBNUmber.Numonly1.Positive
        Me.TbNumberAdvance.Size = New System.Drawing.Size(114, 20)
        Me.TbNumberAdvance.TabIndex = 1
        Me.TbNumberAdvance.TextCase = JalroDex.TBNUmber.TextCase1.Normal
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(351, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Advance Amount To Adjust"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(230, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Select the Rooms to mark as Reserved Guest"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(431, 302)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(65, 25)
        Me.ButtonClose.TabIndex = 4
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(431, 268)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(65, 25)
        Me.ButtonUpdate.TabIndex = 5
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'LabelGuestName
        '
        Me.LabelGuestName.BackColor = System.Drawing.Color.Transparent
        Me.LabelGuestName.Location = New System.Drawing.Point(163, 9)
        Me.LabelGuestName.Name = "LabelGuestName"
        Me.LabelGuestName.Size = New System.Drawing.Size(240, 23)
        Me.LabelGuestName.TabIndex = 6
        Me.LabelGuestName.Text = "Select the Rooms to mark as Reserved Guest"
        Me.LabelGuestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(145, 23)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Guest Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(12, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 23)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Booking Date"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(12, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(145, 23)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Arrival Date"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(12, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(145, 23)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "No.of Rooms to Arrive"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(12, 101)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(145, 23)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Amount of Advance Pending"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelBookingDate
        '
        Me.LabelBookingDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelBookingDate.Location = New System.Drawing.Point(163, 32)
        Me.LabelBookingDate.Name = "LabelBookingDate"
        Me.LabelBookingDate.Size = New System.Drawing.Size(240, 23)
        Me.LabelBookingDate.TabIndex = 13
        Me.LabelBookingDate.Text = "Select the Rooms to mark as Reserved Guest"
        Me.LabelBookingDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelArrivalDate
        '
        Me.LabelArrivalDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelArrivalDate.Location = New System.Drawing.Point(163, 55)
        Me.LabelArrivalDate.Name = "LabelArrivalDate"
        Me.LabelArrivalDate.Size = New System.Drawing.Size(240, 23)
        Me.LabelArrivalDate.TabIndex = 14
        Me.LabelArrivalDate.Text = "Select the Rooms to mark as Reserved Guest"
        Me.LabelArrivalDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNOR
        '
        Me.LabelNOR.BackColor = System.Drawing.Color.Transparent
        Me.LabelNOR.Location = New System.Drawing.Point(163, 78)
        Me.LabelNOR.Name = "LabelNOR"
        Me.LabelNOR.Size = New System.Drawing.Size(240, 23)
        Me.LabelNOR.TabIndex = 15
        Me.LabelNOR.Text = "Select the Rooms to mark as Reserved Guest"
        Me.LabelNOR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAdvance
        '
        Me.LabelAdvance.BackColor = System.Drawing.Color.Transparent
        Me.LabelAdvance.Location = New System.Drawing.Point(163, 100)
        Me.LabelAdvance.Name = "LabelAdvance"
        Me.LabelAdvance.Size = New System.Drawing.Size(240, 23)
        Me.LabelAdvance.TabIndex = 16
        Me.LabelAdvance.Text = "Select the Rooms to mark as Reserved Guest"
        Me.LabelAdvance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_ResMarkArrived
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(505, 357)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelNOR)
        Me.Controls.Add(Me.LabelArrivalDate)
        Me.Controls.Add(Me.LabelBookingDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LabelGuestName)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TbNumberAdvance)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LabelAdvance)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ResMarkArrived"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mark Arrived Reservation Guests"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents TbNumberAdvance As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents LabelGuestName As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LabelBookingDate As System.Windows.Forms.Label
    Friend WithEvents LabelArrivalDate As System.Windows.Forms.Label
    Friend WithEvents LabelNOR As System.Windows.Forms.Label
    Friend WithEvents LabelAdvance As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
End Class
