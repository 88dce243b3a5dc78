<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ChalanEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ChalanEdit))
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ButtonUpdate1 = New System.Windows.Forms.Button()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TPFixed = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TBFixed1TARate = New JalroDex.TBNUmber()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TBFixed1GuestRate = New JalroDex.TBNUmber()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TPTimed = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TBTimed1DriverBataTA = New JalroDex.TBNUmber()
        Me.TBTimed1RateperHourTA = New JalroDex.TBNUmber()
        Me.TBTimed1RateperKMTA = New JalroDex.TBNUmber()
        Me.TBTimed1AmountTA = New JalroDex.TBNUmber()
        Me.TBTimed1MaxHrsTA = New JalroDex.TBNUmber()
        Me.TBTimed1MaxKMTA = New JalroDex.TBNUmber()
        Me.TBTimed1DriverBataGuest = New JalroDex.TBNUmber()
        Me.TBTimed1RateperHourGuest = New JalroDex.TBNUmber()
        Me.TBtimed1RateperKMGuest = New JalroDex.TBNUmber()
        Me.TBTimed1AmountGuest = New JalroDex.TBNUmber()
        Me.TBTimed1MaxHrsGuest = New JalroDex.TBNUmber()
        Me.TBTimed1MaxKMGuest = New JalroDex.TBNUmber()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TPPerKM = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TB3BataTA = New JalroDex.TBNUmber()
        Me.TB3RateperKMTA = New JalroDex.TBNUmber()
        Me.TB3TAMin = New JalroDex.TBNUmber()
        Me.TB3BataGuest = New JalroDex.TBNUmber()
        Me.TB3RateperKMGuest = New JalroDex.TBNUmber()
        Me.TB3GuestMin = New JalroDex.TBNUmber()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DTP1 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBoxRoom = New System.Windows.Forms.ComboBox()
        Me.CBRoomAccount = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBAddlInfo = New JalroDex.TBNUmber()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxCAT = New System.Windows.Forms.ComboBox()
        Me.TBCurrentCAT = New JalroDex.TBNUmber()
        Me.ComboBoxTA = New System.Windows.Forms.ComboBox()
        Me.CBNOTA = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ButtonUpdate2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB2Bata = New JalroDex.TBNUmber()
        Me.TB2FinalAMt = New JalroDex.TBNUmber()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LBLGuestName = New System.Windows.Forms.Label()
        Me.LBLRoomNumber = New System.Windows.Forms.Label()
        Me.LBLCloseDate = New System.Windows.Forms.Label()
        Me.LBLAmount = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TPFixed.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TPTimed.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TPPerKM.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.BackColor = System.Drawing.Color.OliveDrab
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate.Location = New System.Drawing.Point(437, 424)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(97, 40)
        Me.ButtonUpdate.TabIndex = 87
        Me.ButtonUpdate.Text = "&Refresh"
        Me.ButtonUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate.UseVisualStyleBackColor = False
        '
        'ButtonExit
        '
        Me.ButtonExit.BackColor = System.Drawing.Color.OliveDrab
        Me.ButtonExit.Image = CType(resources.GetObject("ButtonExit.Image"), System.Drawing.Image)
        Me.ButtonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonExit.Location = New System.Drawing.Point(540, 424)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(97, 40)
        Me.ButtonExit.TabIndex = 86
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(250, 30)
        Me.TabControl1.Location = New System.Drawing.Point(33, 73)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(585, 324)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 88
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.RosyBrown
        Me.TabPage1.Controls.Add(Me.ButtonUpdate1)
        Me.TabPage1.Controls.Add(Me.TabControl3)
        Me.TabPage1.Controls.Add(Me.DTP1)
        Me.TabPage1.Controls.Add(Me.ComboBoxRoom)
        Me.TabPage1.Controls.Add(Me.CBRoomAccount)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TBAddlInfo)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ComboBoxCAT)
        Me.TabPage1.Controls.Add(Me.TBCurrentCAT)
        Me.TabPage1.Controls.Add(Me.ComboBoxTA)
        Me.TabPage1.Controls.Add(Me.CBNOTA)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(577, 286)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Editing An Open Chalan"
        '
        'ButtonUpdate1
        '
        Me.ButtonUpdate1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonUpdate1.Image = CType(resources.GetObject("ButtonUpdate1.Image"), System.Drawing.Image)
        Me.ButtonUpdate1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate1.Location = New System.Drawing.Point(472, 231)
        Me.ButtonUpdate1.Name = "ButtonUpdate1"
        Me.ButtonUpdate1.Size = New System.Drawing.Size(97, 40)
        Me.ButtonUpdate1.TabIndex = 90
        Me.ButtonUpdate1.Text = "&Update"
        Me.ButtonUpdate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate1.UseVisualStyleBackColor = False
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TPFixed)
        Me.TabControl3.Controls.Add(Me.TPTimed)
        Me.TabControl3.Controls.Add(Me.TPPerKM)
        Me.TabControl3.ItemSize = New System.Drawing.Size(100, 30)
        Me.TabControl3.Location = New System.Drawing.Point(6, 27)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(318, 244)
        Me.TabControl3.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl3.TabIndex = 11
        Me.TabControl3.Visible = False
        '
        'TPFixed
        '
        Me.TPFixed.BackColor = System.Drawing.Color.Bisque
        Me.TPFixed.Controls.Add(Me.GroupBox5)
        Me.TPFixed.Controls.Add(Me.TBFixed1GuestRate)
        Me.TPFixed.Controls.Add(Me.Label13)
        Me.TPFixed.Location = New System.Drawing.Point(4, 34)
        Me.TPFixed.Name = "TPFixed"
        Me.TPFixed.Padding = New System.Windows.Forms.Padding(3)
        Me.TPFixed.Size = New System.Drawing.Size(310, 206)
        Me.TPFixed.TabIndex = 0
        Me.TPFixed.Text = "Fixed"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TBFixed1TARate)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 95)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(260, 42)
        Me.GroupBox5.TabIndex = 107
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Travel Agent Rate"
        '
        'TBFixed1TARate
        '
        Me.TBFixed1TARate.DecLen = CType(0, Short)
        Me.TBFixed1TARate.Location = New System.Drawing.Point(130, 12)
        Me.TBFixed1TARate.Name = "TBFixed1TARate"
        Me.TBFixed1TARate.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBFixed1TARate.Onchanged = False
        Me.TBFixed1TARate.Size = New System.Drawing.Size(106, 20)
        Me.TBFixed1TARate.TabIndex = 1
        Me.TBFixed1TARate.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 13)
        Me.Label14.TabIndex = 106
        Me.Label14.Text = "Travel Agent Amount"
        '
        'TBFixed1GuestRate
        '
        Me.TBFixed1GuestRate.BackColor = System.Drawing.Color.White
        Me.TBFixed1GuestRate.DecLen = CType(0, Short)
        Me.TBFixed1GuestRate.Location = New System.Drawing.Point(136, 60)
        Me.TBFixed1GuestRate.Name = "TBFixed1GuestRate"
        Me.TBFixed1GuestRate.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBFixed1GuestRate.Onchanged = False
        Me.TBFixed1GuestRate.Size = New System.Drawing.Size(106, 20)
        Me.TBFixed1GuestRate.TabIndex = 0
        Me.TBFixed1GuestRate.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(23, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 105
        Me.Label13.Text = "Client Rate"
        '
        'TPTimed
        '
        Me.TPTimed.BackColor = System.Drawing.Color.SeaGreen
        Me.TPTimed.Controls.Add(Me.GroupBox1)
        Me.TPTimed.Location = New System.Drawing.Point(4, 34)
        Me.TPTimed.Name = "TPTimed"
        Me.TPTimed.Padding = New System.Windows.Forms.Padding(3)
        Me.TPTimed.Size = New System.Drawing.Size(310, 206)
        Me.TPTimed.TabIndex = 1
        Me.TPTimed.Text = "Timed Tour"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightYellow
        Me.GroupBox1.Controls.Add(Me.TBTimed1DriverBataTA)
        Me.GroupBox1.Controls.Add(Me.TBTimed1RateperHourTA)
        Me.GroupBox1.Controls.Add(Me.TBTimed1RateperKMTA)
        Me.GroupBox1.Controls.Add(Me.TBTimed1AmountTA)
        Me.GroupBox1.Controls.Add(Me.TBTimed1MaxHrsTA)
        Me.GroupBox1.Controls.Add(Me.TBTimed1MaxKMTA)
        Me.GroupBox1.Controls.Add(Me.TBTimed1DriverBataGuest)
        Me.GroupBox1.Controls.Add(Me.TBTimed1RateperHourGuest)
        Me.GroupBox1.Controls.Add(Me.TBtimed1RateperKMGuest)
        Me.GroupBox1.Controls.Add(Me.TBTimed1AmountGuest)
        Me.GroupBox1.Controls.Add(Me.TBTimed1MaxHrsGuest)
        Me.GroupBox1.Controls.Add(Me.TBTimed1MaxKMGuest)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(298, 200)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rate for the Guest"
        '
        'TBTimed1DriverBataTA
        '
        Me.TBTimed1DriverBataTA.DecLen = CType(2, Short)
        Me.TBTimed1DriverBataTA.Location = New System.Drawing.Point(216, 166)
        Me.TBTimed1DriverBataTA.Name = "TBTimed1DriverBataTA"
        Me.TBTimed1DriverBataTA.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1DriverBataTA.Onchanged = False
        Me.TBTimed1DriverBataTA.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1DriverBataTA.TabIndex = 116
        Me.TBTimed1DriverBataTA.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBTimed1RateperHourTA
        '
        Me.TBTimed1RateperHourTA.DecLen = CType(2, Short)
        Me.TBTimed1RateperHourTA.Location = New System.Drawing.Point(216, 138)
        Me.TBTimed1RateperHourTA.Name = "TBTimed1RateperHourTA"
        Me.TBTimed1RateperHourTA.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1RateperHourTA.Onchanged = False
        Me.TBTimed1RateperHourTA.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1RateperHourTA.TabIndex = 115
        Me.TBTimed1RateperHourTA.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBTimed1RateperKMTA
        '
        Me.TBTimed1RateperKMTA.DecLen = CType(2, Short)
        Me.TBTimed1RateperKMTA.Location = New System.Drawing.Point(216, 110)
        Me.TBTimed1RateperKMTA.Name = "TBTimed1RateperKMTA"
        Me.TBTimed1RateperKMTA.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1RateperKMTA.Onchanged = False
        Me.TBTimed1RateperKMTA.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1RateperKMTA.TabIndex = 114
        Me.TBTimed1RateperKMTA.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBTimed1AmountTA
        '
        Me.TBTimed1AmountTA.DecLen = CType(2, Short)
        Me.TBTimed1AmountTA.Location = New System.Drawing.Point(216, 82)
        Me.TBTimed1AmountTA.Name = "TBTimed1AmountTA"
        Me.TBTimed1AmountTA.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1AmountTA.Onchanged = False
        Me.TBTimed1AmountTA.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1AmountTA.TabIndex = 113
        Me.TBTimed1AmountTA.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBTimed1MaxHrsTA
        '
        Me.TBTimed1MaxHrsTA.DecLen = CType(0, Short)
        Me.TBTimed1MaxHrsTA.Location = New System.Drawing.Point(216, 54)
        Me.TBTimed1MaxHrsTA.Name = "TBTimed1MaxHrsTA"
        Me.TBTimed1MaxHrsTA.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1MaxHrsTA.Onchanged = False
        Me.TBTimed1MaxHrsTA.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1MaxHrsTA.TabIndex = 112
        Me.TBTimed1MaxHrsTA.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBTimed1MaxKMTA
        '
        Me.TBTimed1MaxKMTA.DecLen = CType(0, Short)
        Me.TBTimed1MaxKMTA.Location = New System.Drawing.Point(216, 26)
        Me.TBTimed1MaxKMTA.Name = "TBTimed1MaxKMTA"
        Me.TBTimed1MaxKMTA.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1MaxKMTA.Onchanged = False
        Me.TBTimed1MaxKMTA.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1MaxKMTA.TabIndex = 111
        Me.TBTimed1MaxKMTA.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBTimed1DriverBataGuest
        '
        Me.TBTimed1DriverBataGuest.DecLen = CType(2, Short)
        Me.TBTimed1DriverBataGuest.Location = New System.Drawing.Point(145, 166)
        Me.TBTimed1DriverBataGuest.Name = "TBTimed1DriverBataGuest"
        Me.TBTimed1DriverBataGuest.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1DriverBataGuest.Onchanged = False
        Me.TBTimed1DriverBataGuest.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1DriverBataGuest.TabIndex = 5
        Me.TBTimed1DriverBataGuest.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBTimed1RateperHourGuest
        '
        Me.TBTimed1RateperHourGuest.DecLen = CType(2, Short)
        Me.TBTimed1RateperHourGuest.Location = New System.Drawing.Point(145, 138)
        Me.TBTimed1RateperHourGuest.Name = "TBTimed1RateperHourGuest"
        Me.TBTimed1RateperHourGuest.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1RateperHourGuest.Onchanged = False
        Me.TBTimed1RateperHourGuest.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1RateperHourGuest.TabIndex = 4
        Me.TBTimed1RateperHourGuest.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBtimed1RateperKMGuest
        '
        Me.TBtimed1RateperKMGuest.DecLen = CType(2, Short)
        Me.TBtimed1RateperKMGuest.Location = New System.Drawing.Point(145, 110)
        Me.TBtimed1RateperKMGuest.Name = "TBtimed1RateperKMGuest"
        Me.TBtimed1RateperKMGuest.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBtimed1RateperKMGuest.Onchanged = False
        Me.TBtimed1RateperKMGuest.Size = New System.Drawing.Size(65, 20)
        Me.TBtimed1RateperKMGuest.TabIndex = 3
        Me.TBtimed1RateperKMGuest.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBTimed1AmountGuest
        '
        Me.TBTimed1AmountGuest.DecLen = CType(2, Short)
        Me.TBTimed1AmountGuest.Location = New System.Drawing.Point(145, 82)
        Me.TBTimed1AmountGuest.Name = "TBTimed1AmountGuest"
        Me.TBTimed1AmountGuest.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1AmountGuest.Onchanged = False
        Me.TBTimed1AmountGuest.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1AmountGuest.TabIndex = 2
        Me.TBTimed1AmountGuest.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBTimed1MaxHrsGuest
        '
        Me.TBTimed1MaxHrsGuest.DecLen = CType(0, Short)
        Me.TBTimed1MaxHrsGuest.Location = New System.Drawing.Point(145, 54)
        Me.TBTimed1MaxHrsGuest.Name = "TBTimed1MaxHrsGuest"
        Me.TBTimed1MaxHrsGuest.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1MaxHrsGuest.Onchanged = False
        Me.TBTimed1MaxHrsGuest.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1MaxHrsGuest.TabIndex = 1
        Me.TBTimed1MaxHrsGuest.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TBTimed1MaxKMGuest
        '
        Me.TBTimed1MaxKMGuest.DecLen = CType(0, Short)
        Me.TBTimed1MaxKMGuest.Location = New System.Drawing.Point(145, 26)
        Me.TBTimed1MaxKMGuest.Name = "TBTimed1MaxKMGuest"
        Me.TBTimed1MaxKMGuest.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBTimed1MaxKMGuest.Onchanged = False
        Me.TBTimed1MaxKMGuest.Size = New System.Drawing.Size(65, 20)
        Me.TBTimed1MaxKMGuest.TabIndex = 0
        Me.TBTimed1MaxKMGuest.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(9, 169)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 13)
        Me.Label20.TabIndex = 110
        Me.Label20.Text = "6.Driver Bata for Night Stay"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(9, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(138, 13)
        Me.Label19.TabIndex = 109
        Me.Label19.Text = "5.Rate Per Hour Beyond (2)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(9, 113)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(131, 13)
        Me.Label18.TabIndex = 108
        Me.Label18.Text = "4.Rate Per KM Beyond (1)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(9, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 107
        Me.Label17.Text = "3.Amount"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(9, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(91, 13)
        Me.Label16.TabIndex = 106
        Me.Label16.Text = "2.Maximum Hours"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(9, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 13)
        Me.Label15.TabIndex = 105
        Me.Label15.Text = "1.Maximum Kilo Meters"
        '
        'TPPerKM
        '
        Me.TPPerKM.BackColor = System.Drawing.Color.LightYellow
        Me.TPPerKM.Controls.Add(Me.GroupBox3)
        Me.TPPerKM.Location = New System.Drawing.Point(4, 34)
        Me.TPPerKM.Name = "TPPerKM"
        Me.TPPerKM.Padding = New System.Windows.Forms.Padding(3)
        Me.TPPerKM.Size = New System.Drawing.Size(310, 206)
        Me.TPPerKM.TabIndex = 2
        Me.TPPerKM.Text = "Per KM Rate (Long Trip)"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox3.Controls.Add(Me.TB3BataTA)
        Me.GroupBox3.Controls.Add(Me.TB3RateperKMTA)
        Me.GroupBox3.Controls.Add(Me.TB3TAMin)
        Me.GroupBox3.Controls.Add(Me.TB3BataGuest)
        Me.GroupBox3.Controls.Add(Me.TB3RateperKMGuest)
        Me.GroupBox3.Controls.Add(Me.TB3GuestMin)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(297, 200)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rate for the Guest"
        '
        'TB3BataTA
        '
        Me.TB3BataTA.DecLen = CType(2, Short)
        Me.TB3BataTA.Location = New System.Drawing.Point(205, 137)
        Me.TB3BataTA.Name = "TB3BataTA"
        Me.TB3BataTA.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB3BataTA.Onchanged = False
        Me.TB3BataTA.Size = New System.Drawing.Size(65, 20)
        Me.TB3BataTA.TabIndex = 113
        Me.TB3BataTA.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TB3RateperKMTA
        '
        Me.TB3RateperKMTA.DecLen = CType(2, Short)
        Me.TB3RateperKMTA.Location = New System.Drawing.Point(205, 94)
        Me.TB3RateperKMTA.Name = "TB3RateperKMTA"
        Me.TB3RateperKMTA.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB3RateperKMTA.Onchanged = False
        Me.TB3RateperKMTA.Size = New System.Drawing.Size(65, 20)
        Me.TB3RateperKMTA.TabIndex = 112
        Me.TB3RateperKMTA.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TB3TAMin
        '
        Me.TB3TAMin.DecLen = CType(2, Short)
        Me.TB3TAMin.Location = New System.Drawing.Point(205, 52)
        Me.TB3TAMin.Name = "TB3TAMin"
        Me.TB3TAMin.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB3TAMin.Onchanged = False
        Me.TB3TAMin.Size = New System.Drawing.Size(65, 20)
        Me.TB3TAMin.TabIndex = 111
        Me.TB3TAMin.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TB3BataGuest
        '
        Me.TB3BataGuest.DecLen = CType(2, Short)
        Me.TB3BataGuest.Location = New System.Drawing.Point(134, 137)
        Me.TB3BataGuest.Name = "TB3BataGuest"
        Me.TB3BataGuest.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB3BataGuest.Onchanged = False
        Me.TB3BataGuest.Size = New System.Drawing.Size(65, 20)
        Me.TB3BataGuest.TabIndex = 2
        Me.TB3BataGuest.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TB3RateperKMGuest
        '
        Me.TB3RateperKMGuest.DecLen = CType(2, Short)
        Me.TB3RateperKMGuest.Location = New System.Drawing.Point(134, 94)
        Me.TB3RateperKMGuest.Name = "TB3RateperKMGuest"
        Me.TB3RateperKMGuest.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB3RateperKMGuest.Onchanged = False
        Me.TB3RateperKMGuest.Size = New System.Drawing.Size(65, 20)
        Me.TB3RateperKMGuest.TabIndex = 1
        Me.TB3RateperKMGuest.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TB3GuestMin
        '
        Me.TB3GuestMin.DecLen = CType(2, Short)
        Me.TB3GuestMin.Location = New System.Drawing.Point(134, 52)
        Me.TB3GuestMin.Name = "TB3GuestMin"
        Me.TB3GuestMin.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB3GuestMin.Onchanged = False
        Me.TB3GuestMin.Size = New System.Drawing.Size(65, 20)
        Me.TB3GuestMin.TabIndex = 0
        Me.TB3GuestMin.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(9, 140)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(127, 13)
        Me.Label27.TabIndex = 110
        Me.Label27.Text = "Driver Bata for Night Stay"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(9, 100)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(99, 13)
        Me.Label28.TabIndex = 109
        Me.Label28.Text = "Rate Per Kilo Meter"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(9, 55)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 13)
        Me.Label29.TabIndex = 108
        Me.Label29.Text = "Minimum Charges"
        '
        'DTP1
        '
        Me.DTP1.CustomFormat = "dd MMM yyyy HH:mm tt"
        Me.DTP1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1.Location = New System.Drawing.Point(6, 1)
        Me.DTP1.Name = "DTP1"
        Me.DTP1.Size = New System.Drawing.Size(185, 20)
        Me.DTP1.TabIndex = 10
        '
        'ComboBoxRoom
        '
        Me.ComboBoxRoom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxRoom.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRoom.BackColor = System.Drawing.Color.Yellow
        Me.ComboBoxRoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRoom.FormattingEnabled = True
        Me.ComboBoxRoom.Location = New System.Drawing.Point(330, 204)
        Me.ComboBoxRoom.Name = "ComboBoxRoom"
        Me.ComboBoxRoom.Size = New System.Drawing.Size(102, 21)
        Me.ComboBoxRoom.TabIndex = 9
        '
        'CBRoomAccount
        '
        Me.CBRoomAccount.AutoSize = True
        Me.CBRoomAccount.Location = New System.Drawing.Point(330, 181)
        Me.CBRoomAccount.Name = "CBRoomAccount"
        Me.CBRoomAccount.Size = New System.Drawing.Size(97, 17)
        Me.CBRoomAccount.TabIndex = 8
        Me.CBRoomAccount.Text = "Room Account"
        Me.CBRoomAccount.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(327, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Addl.Information"
        '
        'TBAddlInfo
        '
        Me.TBAddlInfo.DecLen = CType(0, Short)
        Me.TBAddlInfo.Location = New System.Drawing.Point(330, 155)
        Me.TBAddlInfo.Name = "TBAddlInfo"
        Me.TBAddlInfo.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBAddlInfo.Onchanged = False
        Me.TBAddlInfo.Size = New System.Drawing.Size(241, 20)
        Me.TBAddlInfo.TabIndex = 6
        Me.TBAddlInfo.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(327, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(179, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Select theNew Categoty and update"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(326, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Current Category"
        '
        'ComboBoxCAT
        '
        Me.ComboBoxCAT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxCAT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCAT.FormattingEnabled = True
        Me.ComboBoxCAT.Location = New System.Drawing.Point(330, 116)
        Me.ComboBoxCAT.Name = "ComboBoxCAT"
        Me.ComboBoxCAT.Size = New System.Drawing.Size(241, 21)
        Me.ComboBoxCAT.TabIndex = 3
        '
        'TBCurrentCAT
        '
        Me.TBCurrentCAT.DecLen = CType(0, Short)
        Me.TBCurrentCAT.Location = New System.Drawing.Point(330, 78)
        Me.TBCurrentCAT.Name = "TBCurrentCAT"
        Me.TBCurrentCAT.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TBCurrentCAT.Onchanged = False
        Me.TBCurrentCAT.Size = New System.Drawing.Size(241, 20)
        Me.TBCurrentCAT.TabIndex = 2
        Me.TBCurrentCAT.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'ComboBoxTA
        '
        Me.ComboBoxTA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxTA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTA.FormattingEnabled = True
        Me.ComboBoxTA.Location = New System.Drawing.Point(330, 40)
        Me.ComboBoxTA.Name = "ComboBoxTA"
        Me.ComboBoxTA.Size = New System.Drawing.Size(241, 21)
        Me.ComboBoxTA.TabIndex = 1
        '
        'CBNOTA
        '
        Me.CBNOTA.AutoSize = True
        Me.CBNOTA.Location = New System.Drawing.Point(328, 16)
        Me.CBNOTA.Name = "CBNOTA"
        Me.CBNOTA.Size = New System.Drawing.Size(104, 17)
        Me.CBNOTA.TabIndex = 0
        Me.CBNOTA.Text = "No Travel Agent"
        Me.CBNOTA.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.SteelBlue
        Me.TabPage2.Controls.Add(Me.ButtonUpdate2)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.TB2Bata)
        Me.TabPage2.Controls.Add(Me.TB2FinalAMt)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(577, 286)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Editing Travel Agent Amount On A Closed Chalan"
        '
        'ButtonUpdate2
        '
        Me.ButtonUpdate2.BackColor = System.Drawing.Color.Transparent
        Me.ButtonUpdate2.Image = CType(resources.GetObject("ButtonUpdate2.Image"), System.Drawing.Image)
        Me.ButtonUpdate2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUpdate2.Location = New System.Drawing.Point(472, 231)
        Me.ButtonUpdate2.Name = "ButtonUpdate2"
        Me.ButtonUpdate2.Size = New System.Drawing.Size(97, 40)
        Me.ButtonUpdate2.TabIndex = 89
        Me.ButtonUpdate2.Text = "&Update"
        Me.ButtonUpdate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUpdate2.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(238, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Bata"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(160, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Travel Agent Amount"
        '
        'TB2Bata
        '
        Me.TB2Bata.DecLen = CType(2, Short)
        Me.TB2Bata.Location = New System.Drawing.Point(283, 135)
        Me.TB2Bata.MaxLength = 14
        Me.TB2Bata.Name = "TB2Bata"
        Me.TB2Bata.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB2Bata.Onchanged = False
        Me.TB2Bata.Size = New System.Drawing.Size(98, 20)
        Me.TB2Bata.TabIndex = 3
        Me.TB2Bata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TB2Bata.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'TB2FinalAMt
        '
        Me.TB2FinalAMt.BackColor = System.Drawing.Color.White
        Me.TB2FinalAMt.DecLen = CType(2, Short)
        Me.TB2FinalAMt.Location = New System.Drawing.Point(283, 98)
        Me.TB2FinalAMt.MaxLength = 14
        Me.TB2FinalAMt.Name = "TB2FinalAMt"
        Me.TB2FinalAMt.NumOnly = JalroDex.TBNUmber.Numonly1.No
        Me.TB2FinalAMt.Onchanged = False
        Me.TB2FinalAMt.Size = New System.Drawing.Size(98, 20)
        Me.TB2FinalAMt.TabIndex = 2
        Me.TB2FinalAMt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TB2FinalAMt.TextCase = JalroDex.TBNUmber.TextCase1.Unchanged
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 20)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "Guest Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(3, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 20)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "Room Number"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 20)
        Me.Label8.TabIndex = 108
        Me.Label8.Text = "Chalan Close Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBLGuestName
        '
        Me.LBLGuestName.Location = New System.Drawing.Point(114, 6)
        Me.LBLGuestName.Name = "LBLGuestName"
        Me.LBLGuestName.Size = New System.Drawing.Size(199, 20)
        Me.LBLGuestName.TabIndex = 109
        Me.LBLGuestName.Text = "Guest Name"
        Me.LBLGuestName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLRoomNumber
        '
        Me.LBLRoomNumber.Location = New System.Drawing.Point(114, 26)
        Me.LBLRoomNumber.Name = "LBLRoomNumber"
        Me.LBLRoomNumber.Size = New System.Drawing.Size(199, 20)
        Me.LBLRoomNumber.TabIndex = 110
        Me.LBLRoomNumber.Text = "Guest Name"
        Me.LBLRoomNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLCloseDate
        '
        Me.LBLCloseDate.Location = New System.Drawing.Point(114, 46)
        Me.LBLCloseDate.Name = "LBLCloseDate"
        Me.LBLCloseDate.Size = New System.Drawing.Size(199, 20)
        Me.LBLCloseDate.TabIndex = 111
        Me.LBLCloseDate.Text = "Guest Name"
        Me.LBLCloseDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLAmount
        '
        Me.LBLAmount.Location = New System.Drawing.Point(319, 6)
        Me.LBLAmount.Name = "LBLAmount"
        Me.LBLAmount.Size = New System.Drawing.Size(89, 20)
        Me.LBLAmount.TabIndex = 112
        Me.LBLAmount.Text = "Guest Name"
        Me.LBLAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_ChalanEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.OliveDrab
        Me.ClientSize = New System.Drawing.Size(649, 476)
        Me.ControlBox = False
        Me.Controls.Add(Me.LBLAmount)
        Me.Controls.Add(Me.LBLCloseDate)
        Me.Controls.Add(Me.LBLRoomNumber)
        Me.Controls.Add(Me.LBLGuestName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.ButtonExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ChalanEdit"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Travel Desk - Edit Chalan"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TPFixed.ResumeLayout(False)
        Me.TPFixed.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TPTimed.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TPPerKM.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBoxRoom As System.Windows.Forms.ComboBox
    Friend WithEvents CBRoomAccount As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBAddlInfo As JalroDex.TBNUmber
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCAT As System.Windows.Forms.ComboBox
    Friend WithEvents TBCurrentCAT As JalroDex.TBNUmber
    Friend WithEvents ComboBoxTA As System.Windows.Forms.ComboBox
    Friend WithEvents CBNOTA As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonUpdate1 As System.Windows.Forms.Button
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TPFixed As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TBFixed1TARate As JalroDex.TBNUmber
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TBFixed1GuestRate As JalroDex.TBNUmber
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TPTimed As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TBTimed1DriverBataTA As JalroDex.TBNUmber
    Friend WithEvents TBTimed1RateperHourTA As JalroDex.TBNUmber
    Friend WithEvents TBTimed1RateperKMTA As JalroDex.TBNUmber
    Friend WithEvents TBTimed1AmountTA As JalroDex.TBNUmber
    Friend WithEvents TBTimed1MaxHrsTA As JalroDex.TBNUmber
    Friend WithEvents TBTimed1MaxKMTA As JalroDex.TBNUmber
    Friend WithEvents TBTimed1DriverBataGuest As JalroDex.TBNUmber
    Friend WithEvents TBTimed1RateperHourGuest As JalroDex.TBNUmber
    Friend WithEvents TBtimed1RateperKMGuest As JalroDex.TBNUmber
    Friend WithEvents TBTimed1AmountGuest As JalroDex.TBNUmber
    Friend WithEvents TBTimed1MaxHrsGuest As JalroDex.TBNUmber
    Friend WithEvents TBTimed1MaxKMGuest As JalroDex.TBNUmber
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TPPerKM As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TB3BataTA As JalroDex.TBNUmber
    Friend WithEvents TB3RateperKMTA As JalroDex.TBNUmber
    Friend WithEvents TB3TAMin As JalroDex.TBNUmber
    Friend WithEvents TB3BataGuest As JalroDex.TBNUmber
    Friend WithEvents TB3RateperKMGuest As JalroDex.TBNUmber
    Friend WithEvents TB3GuestMin As JalroDex.TBNUmber
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ButtonUpdate2 As System.Windows.Forms.Button
    Friend WithEvents TB2Bata As JalroDex.TBNUmber
    Friend WithEvents TB2FinalAMt As JalroDex.TBNUmber
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LBLGuestName As System.Windows.Forms.Label
    Friend WithEvents LBLRoomNumber As System.Windows.Forms.Label
    Friend WithEvents LBLCloseDate As System.Windows.Forms.Label
    Friend WithEvents LBLAmount As System.Windows.Forms.Label

End Class
