<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TouchME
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TouchME))
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(905, 669)
        Me.ButtonClose.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(104, 47)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(346, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "JalleLin Touch Screen Interface"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ball 2.jpg")
        Me.ImageList1.Images.SetKeyName(1, "sale 2.jpg")
        Me.ImageList1.Images.SetKeyName(2, "sale1.jpg")
        Me.ImageList1.Images.SetKeyName(3, "cons 1.jpg")
        Me.ImageList1.Images.SetKeyName(4, "category.jpg")
        Me.ImageList1.Images.SetKeyName(5, "lotus.jpg")
        Me.ImageList1.Images.SetKeyName(6, "guest info.jpg")
        Me.ImageList1.Images.SetKeyName(7, "clients.jpg")
        Me.ImageList1.Images.SetKeyName(8, "star.jpg")
        Me.ImageList1.Images.SetKeyName(9, "lighting bulb.jpg")
        Me.ImageList1.Images.SetKeyName(10, "five mouse.jpg")
        Me.ImageList1.Images.SetKeyName(11, "three balls.jpg")
        Me.ImageList1.Images.SetKeyName(12, "design 7.jpg")
        Me.ImageList1.Images.SetKeyName(13, "leaf.jpg")
        Me.ImageList1.Images.SetKeyName(14, "design 3.jpg")
        Me.ImageList1.Images.SetKeyName(15, "orbit 2.jpg")
        Me.ImageList1.Images.SetKeyName(16, "doller.jpg")
        Me.ImageList1.Images.SetKeyName(17, "waiter 2.jpg")
        Me.ImageList1.Images.SetKeyName(18, "hands.jpg")
        Me.ImageList1.Images.SetKeyName(19, "orbit.jpg")
        Me.ImageList1.Images.SetKeyName(20, "butterfly.jpg")
        Me.ImageList1.Images.SetKeyName(21, "home.jpg")
        Me.ImageList1.Images.SetKeyName(22, "design 2.jpg")
        Me.ImageList1.Images.SetKeyName(23, "laptop.jpg")
        Me.ImageList1.Images.SetKeyName(24, "bucket.jpg")
        Me.ImageList1.Images.SetKeyName(25, "baloon.jpg")
        Me.ImageList1.Images.SetKeyName(26, "twitter bird.jpg")
        Me.ImageList1.Images.SetKeyName(27, "hotel.jpg")
        Me.ImageList1.Images.SetKeyName(28, "design.jpg")
        Me.ImageList1.Images.SetKeyName(29, "car.jpg")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(862, 187)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 60)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Table Service"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(862, 270)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 60)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Room Service"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gold
        Me.Label4.Location = New System.Drawing.Point(862, 357)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 60)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Door Delivary"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.Alignment = System.Windows.Forms.ListViewAlignment.[Default]
        Me.ListView1.AllowColumnReorder = True
        Me.ListView1.BackColor = System.Drawing.Color.OliveDrab
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.HideSelection = False
        Me.ListView1.HotTracking = True
        Me.ListView1.HoverSelection = True
        Me.ListView1.LabelWrap = False
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(34, 120)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(900, 500)
        Me.ListView1.TabIndex = 7
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Tile
        '
        'Frm_TouchME
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.OliveDrab
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TouchME"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Frm_TouchME"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
End Class
