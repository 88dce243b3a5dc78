<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_BNQDisp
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabelFunction = New System.Windows.Forms.Label
        Me.LabelStart = New System.Windows.Forms.Label
        Me.LabelEnd = New System.Windows.Forms.Label
        Me.LabelVenue = New System.Windows.Forms.Label
        Me.LabelBookingDate = New System.Windows.Forms.Label
        Me.LabelBillingDate = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.LabelContactPerson = New System.Windows.Forms.Label
        Me.LabelMOP = New System.Windows.Forms.Label
        Me.LabelBNO = New System.Windows.Forms.Label
        Me.LabelRate = New System.Windows.Forms.Label
        Me.LabelMIN = New System.Windows.Forms.Label
        Me.LabelMAX = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.LabelContactNumber = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.LabelCRNAME = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.LabelCancelledION = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.LabelCancelledBy = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.LabelReason = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.LabelMOPC = New System.Windows.Forms.Label
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.D1 = New System.Windows.Forms.DataGridView
        Me.D2 = New System.Windows.Forms.DataGridView
        Me.D3 = New System.Windows.Forms.DataGridView
        Me.D4 = New System.Windows.Forms.DataGridView
        Me.D5 = New System.Windows.Forms.DataGridView
        Me.D6 = New System.Windows.Forms.DataGridView
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(181, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(181, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(209, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(181, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(209, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Location = New System.Drawing.Point(181, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(209, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Location = New System.Drawing.Point(181, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(178, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Label5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Yellow
        Me.Label6.Location = New System.Drawing.Point(137, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 20)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkGray
        Me.Label7.ForeColor = System.Drawing.Color.Yellow
        Me.Label7.Location = New System.Drawing.Point(-8, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(186, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Function"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Yellow
        Me.Label8.Location = New System.Drawing.Point(17, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 17)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Name && Address"
        '
        'LabelFunction
        '
        Me.LabelFunction.BackColor = System.Drawing.Color.DarkGray
        Me.LabelFunction.ForeColor = System.Drawing.Color.Yellow
        Me.LabelFunction.Location = New System.Drawing.Point(181, 126)
        Me.LabelFunction.Name = "LabelFunction"
        Me.LabelFunction.Size = New System.Drawing.Size(187, 20)
        Me.LabelFunction.TabIndex = 8
        Me.LabelFunction.Text = "Label9"
        Me.LabelFunction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelStart
        '
        Me.LabelStart.BackColor = System.Drawing.Color.DarkGray
        Me.LabelStart.ForeColor = System.Drawing.Color.Yellow
        Me.LabelStart.Location = New System.Drawing.Point(181, 146)
        Me.LabelStart.Name = "LabelStart"
        Me.LabelStart.Size = New System.Drawing.Size(187, 20)
        Me.LabelStart.TabIndex = 9
        Me.LabelStart.Text = "Label10"
        Me.LabelStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelEnd
        '
        Me.LabelEnd.BackColor = System.Drawing.Color.DarkGray
        Me.LabelEnd.ForeColor = System.Drawing.Color.Yellow
        Me.LabelEnd.Location = New System.Drawing.Point(181, 166)
        Me.LabelEnd.Name = "LabelEnd"
        Me.LabelEnd.Size = New System.Drawing.Size(187, 20)
        Me.LabelEnd.TabIndex = 10
        Me.LabelEnd.Text = "Label11"
        Me.LabelEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelVenue
        '
        Me.LabelVenue.BackColor = System.Drawing.Color.DarkGray
        Me.LabelVenue.ForeColor = System.Drawing.Color.Yellow
        Me.LabelVenue.Location = New System.Drawing.Point(181, 186)
        Me.LabelVenue.Name = "LabelVenue"
        Me.LabelVenue.Size = New System.Drawing.Size(187, 20)
        Me.LabelVenue.TabIndex = 11
        Me.LabelVenue.Text = "Label12"
        Me.LabelVenue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBookingDate
        '
        Me.LabelBookingDate.BackColor = System.Drawing.Color.DarkGray
        Me.LabelBookingDate.ForeColor = System.Drawing.Color.Yellow
        Me.LabelBookingDate.Location = New System.Drawing.Point(181, 206)
        Me.LabelBookingDate.Name = "LabelBookingDate"
        Me.LabelBookingDate.Size = New System.Drawing.Size(187, 20)
        Me.LabelBookingDate.TabIndex = 12
        Me.LabelBookingDate.Text = "Label13"
        Me.LabelBookingDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBillingDate
        '
        Me.LabelBillingDate.ForeColor = System.Drawing.Color.Bisque
        Me.LabelBillingDate.Location = New System.Drawing.Point(186, 19)
        Me.LabelBillingDate.Name = "LabelBillingDate"
        Me.LabelBillingDate.Size = New System.Drawing.Size(209, 16)
        Me.LabelBillingDate.TabIndex = 13
        Me.LabelBillingDate.Text = "Label14"
        Me.LabelBillingDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.DarkGray
        Me.Label15.ForeColor = System.Drawing.Color.Yellow
        Me.Label15.Location = New System.Drawing.Point(-8, 146)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(186, 20)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Function Start Date && Time"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.DarkGray
        Me.Label16.ForeColor = System.Drawing.Color.Yellow
        Me.Label16.Location = New System.Drawing.Point(-8, 166)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(186, 20)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Function End Date && Time"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.DarkGray
        Me.Label17.ForeColor = System.Drawing.Color.Yellow
        Me.Label17.Location = New System.Drawing.Point(-8, 186)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(186, 20)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Function Venue"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.DarkGray
        Me.Label18.ForeColor = System.Drawing.Color.Yellow
        Me.Label18.Location = New System.Drawing.Point(-8, 206)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(186, 20)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "Date of Booking"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.Bisque
        Me.Label19.Location = New System.Drawing.Point(41, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(142, 16)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "Billed On"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Yellow
        Me.Label9.Location = New System.Drawing.Point(36, 232)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 20)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Contact Person"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Bisque
        Me.Label10.Location = New System.Drawing.Point(41, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 16)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Mode of Payment"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Bisque
        Me.Label11.Location = New System.Drawing.Point(41, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(142, 16)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Bill Number"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Bisque
        Me.Label12.Location = New System.Drawing.Point(409, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 16)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Rate"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Bisque
        Me.Label13.Location = New System.Drawing.Point(409, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(142, 16)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Maximum Pax"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelContactPerson
        '
        Me.LabelContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.LabelContactPerson.ForeColor = System.Drawing.Color.Yellow
        Me.LabelContactPerson.Location = New System.Drawing.Point(181, 232)
        Me.LabelContactPerson.Name = "LabelContactPerson"
        Me.LabelContactPerson.Size = New System.Drawing.Size(178, 20)
        Me.LabelContactPerson.TabIndex = 25
        Me.LabelContactPerson.Text = "Label14"
        Me.LabelContactPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMOP
        '
        Me.LabelMOP.ForeColor = System.Drawing.Color.Bisque
        Me.LabelMOP.Location = New System.Drawing.Point(186, 51)
        Me.LabelMOP.Name = "LabelMOP"
        Me.LabelMOP.Size = New System.Drawing.Size(209, 16)
        Me.LabelMOP.TabIndex = 24
        Me.LabelMOP.Text = "Label13"
        Me.LabelMOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBNO
        '
        Me.LabelBNO.ForeColor = System.Drawing.Color.Bisque
        Me.LabelBNO.Location = New System.Drawing.Point(186, 35)
        Me.LabelBNO.Name = "LabelBNO"
        Me.LabelBNO.Size = New System.Drawing.Size(209, 16)
        Me.LabelBNO.TabIndex = 23
        Me.LabelBNO.Text = "Label12"
        Me.LabelBNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRate
        '
        Me.LabelRate.ForeColor = System.Drawing.Color.Bisque
        Me.LabelRate.Location = New System.Drawing.Point(554, 58)
        Me.LabelRate.Name = "LabelRate"
        Me.LabelRate.Size = New System.Drawing.Size(209, 16)
        Me.LabelRate.TabIndex = 22
        Me.LabelRate.Text = "Label11"
        Me.LabelRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMIN
        '
        Me.LabelMIN.ForeColor = System.Drawing.Color.Bisque
        Me.LabelMIN.Location = New System.Drawing.Point(554, 42)
        Me.LabelMIN.Name = "LabelMIN"
        Me.LabelMIN.Size = New System.Drawing.Size(209, 16)
        Me.LabelMIN.TabIndex = 21
        Me.LabelMIN.Text = "Label10"
        Me.LabelMIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMAX
        '
        Me.LabelMAX.ForeColor = System.Drawing.Color.Bisque
        Me.LabelMAX.Location = New System.Drawing.Point(554, 26)
        Me.LabelMAX.Name = "LabelMAX"
        Me.LabelMAX.Size = New System.Drawing.Size(209, 16)
        Me.LabelMAX.TabIndex = 20
        Me.LabelMAX.Text = "Label9"
        Me.LabelMAX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.Bisque
        Me.Label25.Location = New System.Drawing.Point(409, 26)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(142, 16)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "Minimum Pax"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Yellow
        Me.Label14.Location = New System.Drawing.Point(36, 252)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(142, 20)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Contact Number"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelContactNumber
        '
        Me.LabelContactNumber.BackColor = System.Drawing.Color.Transparent
        Me.LabelContactNumber.ForeColor = System.Drawing.Color.Yellow
        Me.LabelContactNumber.Location = New System.Drawing.Point(181, 252)
        Me.LabelContactNumber.Name = "LabelContactNumber"
        Me.LabelContactNumber.Size = New System.Drawing.Size(178, 20)
        Me.LabelContactNumber.TabIndex = 31
        Me.LabelContactNumber.Text = "Label14"
        Me.LabelContactNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.Bisque
        Me.Label26.Location = New System.Drawing.Point(41, 67)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(142, 16)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "Payment Details"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCRNAME
        '
        Me.LabelCRNAME.ForeColor = System.Drawing.Color.Bisque
        Me.LabelCRNAME.Location = New System.Drawing.Point(186, 67)
        Me.LabelCRNAME.Name = "LabelCRNAME"
        Me.LabelCRNAME.Size = New System.Drawing.Size(209, 16)
        Me.LabelCRNAME.TabIndex = 33
        Me.LabelCRNAME.Text = "Label14"
        Me.LabelCRNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.Bisque
        Me.Label28.Location = New System.Drawing.Point(38, 15)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(142, 21)
        Me.Label28.TabIndex = 36
        Me.Label28.Text = "Cancelled On"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCancelledION
        '
        Me.LabelCancelledION.ForeColor = System.Drawing.Color.Bisque
        Me.LabelCancelledION.Location = New System.Drawing.Point(186, 15)
        Me.LabelCancelledION.Name = "LabelCancelledION"
        Me.LabelCancelledION.Size = New System.Drawing.Size(209, 21)
        Me.LabelCancelledION.TabIndex = 35
        Me.LabelCancelledION.Text = "Label14"
        Me.LabelCancelledION.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.ForeColor = System.Drawing.Color.Bisque
        Me.Label30.Location = New System.Drawing.Point(38, 36)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(142, 21)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "Cancelled By"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCancelledBy
        '
        Me.LabelCancelledBy.ForeColor = System.Drawing.Color.Bisque
        Me.LabelCancelledBy.Location = New System.Drawing.Point(186, 36)
        Me.LabelCancelledBy.Name = "LabelCancelledBy"
        Me.LabelCancelledBy.Size = New System.Drawing.Size(209, 21)
        Me.LabelCancelledBy.TabIndex = 37
        Me.LabelCancelledBy.Text = "Label14"
        Me.LabelCancelledBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.Color.Bisque
        Me.Label32.Location = New System.Drawing.Point(17, 57)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(163, 22)
        Me.Label32.TabIndex = 40
        Me.Label32.Text = "Reason For Cancellation"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelReason
        '
        Me.LabelReason.ForeColor = System.Drawing.Color.Bisque
        Me.LabelReason.Location = New System.Drawing.Point(186, 57)
        Me.LabelReason.Name = "LabelReason"
        Me.LabelReason.Size = New System.Drawing.Size(209, 22)
        Me.LabelReason.TabIndex = 39
        Me.LabelReason.Text = "Label14"
        Me.LabelReason.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.LabelMOPC)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.LabelReason)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.LabelCancelledBy)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.LabelCancelledION)
        Me.GroupBox1.Location = New System.Drawing.Point(368, 179)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(406, 108)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cancellation Details"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.LabelCRNAME)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.LabelMOP)
        Me.GroupBox2.Controls.Add(Me.LabelBNO)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.LabelBillingDate)
        Me.GroupBox2.Location = New System.Drawing.Point(368, 81)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(406, 98)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Billing Details"
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.Bisque
        Me.Label22.Location = New System.Drawing.Point(17, 79)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(163, 22)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "Advance Refund Mode"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelMOPC
        '
        Me.LabelMOPC.ForeColor = System.Drawing.Color.Bisque
        Me.LabelMOPC.Location = New System.Drawing.Point(186, 79)
        Me.LabelMOPC.Name = "LabelMOPC"
        Me.LabelMOPC.Size = New System.Drawing.Size(209, 22)
        Me.LabelMOPC.TabIndex = 41
        Me.LabelMOPC.Text = "Label14"
        Me.LabelMOPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(4, 318)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.Size = New System.Drawing.Size(365, 170)
        Me.DGV1.TabIndex = 44
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.ItemSize = New System.Drawing.Size(66, 21)
        Me.TabControl1.Location = New System.Drawing.Point(371, 295)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(402, 192)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 45
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.D1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(394, 163)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Starter"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.D2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(394, 163)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Appetizers"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.D3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(394, 163)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Main course"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.D4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(394, 163)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Desserts"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.D5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(394, 163)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Other Requirements"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.D6)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(394, 163)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Other Instructions"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'D1
        '
        Me.D1.AllowUserToAddRows = False
        Me.D1.AllowUserToDeleteRows = False
        Me.D1.AllowUserToResizeRows = False
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.D1.Location = New System.Drawing.Point(3, 3)
        Me.D1.MultiSelect = False
        Me.D1.Name = "D1"
        Me.D1.ReadOnly = True
        Me.D1.Size = New System.Drawing.Size(388, 157)
        Me.D1.TabIndex = 45
        '
        'D2
        '
        Me.D2.AllowUserToAddRows = False
        Me.D2.AllowUserToDeleteRows = False
        Me.D2.AllowUserToResizeRows = False
        Me.D2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.D2.Location = New System.Drawing.Point(3, 3)
        Me.D2.MultiSelect = False
        Me.D2.Name = "D2"
        Me.D2.ReadOnly = True
        Me.D2.Size = New System.Drawing.Size(388, 157)
        Me.D2.TabIndex = 46
        '
        'D3
        '
        Me.D3.AllowUserToAddRows = False
        Me.D3.AllowUserToDeleteRows = False
        Me.D3.AllowUserToResizeRows = False
        Me.D3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.D3.Location = New System.Drawing.Point(3, 3)
        Me.D3.MultiSelect = False
        Me.D3.Name = "D3"
        Me.D3.ReadOnly = True
        Me.D3.Size = New System.Drawing.Size(388, 157)
        Me.D3.TabIndex = 46
        '
        'D4
        '
        Me.D4.AllowUserToAddRows = False
        Me.D4.AllowUserToDeleteRows = False
        Me.D4.AllowUserToResizeRows = False
        Me.D4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.D4.Location = New System.Drawing.Point(3, 3)
        Me.D4.MultiSelect = False
        Me.D4.Name = "D4"
        Me.D4.ReadOnly = True
        Me.D4.Size = New System.Drawing.Size(388, 157)
        Me.D4.TabIndex = 46
        '
        'D5
        '
        Me.D5.AllowUserToAddRows = False
        Me.D5.AllowUserToDeleteRows = False
        Me.D5.AllowUserToResizeRows = False
        Me.D5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.D5.Location = New System.Drawing.Point(3, 3)
        Me.D5.MultiSelect = False
        Me.D5.Name = "D5"
        Me.D5.ReadOnly = True
        Me.D5.Size = New System.Drawing.Size(388, 157)
        Me.D5.TabIndex = 46
        '
        'D6
        '
        Me.D6.AllowUserToAddRows = False
        Me.D6.AllowUserToDeleteRows = False
        Me.D6.AllowUserToResizeRows = False
        Me.D6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.D6.Location = New System.Drawing.Point(3, 3)
        Me.D6.MultiSelect = False
        Me.D6.Name = "D6"
        Me.D6.ReadOnly = True
        Me.D6.Size = New System.Drawing.Size(388, 157)
        Me.D6.TabIndex = 46
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Yellow
        Me.Label20.Location = New System.Drawing.Point(3, 295)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(142, 20)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "Advance Details"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Bisque
        Me.Label21.Location = New System.Drawing.Point(651, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(124, 25)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "Label9"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_BNQDisp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.CadetBlue
        Me.ClientSize = New System.Drawing.Size(775, 489)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.LabelContactNumber)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.LabelContactPerson)
        Me.Controls.Add(Me.LabelRate)
        Me.Controls.Add(Me.LabelMIN)
        Me.Controls.Add(Me.LabelMAX)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.LabelBookingDate)
        Me.Controls.Add(Me.LabelVenue)
        Me.Controls.Add(Me.LabelEnd)
        Me.Controls.Add(Me.LabelStart)
        Me.Controls.Add(Me.LabelFunction)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_BNQDisp"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_BNQDisp"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelFunction As System.Windows.Forms.Label
    Friend WithEvents LabelStart As System.Windows.Forms.Label
    Friend WithEvents LabelEnd As System.Windows.Forms.Label
    Friend WithEvents LabelVenue As System.Windows.Forms.Label
    Friend WithEvents LabelBookingDate As System.Windows.Forms.Label
    Friend WithEvents LabelBillingDate As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelContactPerson As System.Windows.Forms.Label
    Friend WithEvents LabelMOP As System.Windows.Forms.Label
    Friend WithEvents LabelBNO As System.Windows.Forms.Label
    Friend WithEvents LabelRate As System.Windows.Forms.Label
    Friend WithEvents LabelMIN As System.Windows.Forms.Label
    Friend WithEvents LabelMAX As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LabelContactNumber As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LabelCRNAME As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LabelCancelledION As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents LabelCancelledBy As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents LabelReason As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LabelMOPC As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents D2 As System.Windows.Forms.DataGridView
    Friend WithEvents D3 As System.Windows.Forms.DataGridView
    Friend WithEvents D4 As System.Windows.Forms.DataGridView
    Friend WithEvents D5 As System.Windows.Forms.DataGridView
    Friend WithEvents D6 As System.Windows.Forms.DataGridView
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
