<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TravelDeskAccountSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TravelDeskAccountSetting))
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PBSale1 = New JalroDex.PBTBList()
        Me.LBSale1 = New System.Windows.Forms.ListBox()
        Me.PBPurchase1 = New JalroDex.PBTBList()
        Me.LBPurchase1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PBSale2 = New JalroDex.PBTBList()
        Me.LBSale2 = New System.Windows.Forms.ListBox()
        Me.PBPurchase2 = New JalroDex.PBTBList()
        Me.LBPurchase2 = New System.Windows.Forms.ListBox()
        Me.PBSale5 = New JalroDex.PBTBList()
        Me.LBSale5 = New System.Windows.Forms.ListBox()
        Me.PBPurchase5 = New JalroDex.PBTBList()
        Me.LBPurchase5 = New System.Windows.Forms.ListBox()
        Me.PBSale6 = New JalroDex.PBTBList()
        Me.LBSale6 = New System.Windows.Forms.ListBox()
        Me.PBPurchase6 = New JalroDex.PBTBList()
        Me.LBPurchase6 = New System.Windows.Forms.ListBox()
        Me.PBSale3 = New JalroDex.PBTBList()
        Me.LBSale3 = New System.Windows.Forms.ListBox()
        Me.PBPurchase3 = New JalroDex.PBTBList()
        Me.LBPurchase3 = New System.Windows.Forms.ListBox()
        Me.PBSale4 = New JalroDex.PBTBList()
        Me.LBSale4 = New System.Windows.Forms.ListBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.PBPR3 = New JalroDex.PBTBList()
        Me.LBPR3 = New System.Windows.Forms.ListBox()
        Me.PBSR3 = New JalroDex.PBTBList()
        Me.LBSR3 = New System.Windows.Forms.ListBox()
        Me.PBPR6 = New JalroDex.PBTBList()
        Me.LBPR6 = New System.Windows.Forms.ListBox()
        Me.PBSR6 = New JalroDex.PBTBList()
        Me.LBSR6 = New System.Windows.Forms.ListBox()
        Me.PBPR5 = New JalroDex.PBTBList()
        Me.LBPR5 = New System.Windows.Forms.ListBox()
        Me.PBSR5 = New JalroDex.PBTBList()
        Me.LBSR5 = New System.Windows.Forms.ListBox()
        Me.PBPR2 = New JalroDex.PBTBList()
        Me.LBPR2 = New System.Windows.Forms.ListBox()
        Me.PBSR2 = New JalroDex.PBTBList()
        Me.LBSR2 = New System.Windows.Forms.ListBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PBSTR = New JalroDex.PBTBList()
        Me.LBSTR = New System.Windows.Forms.ListBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PBST = New JalroDex.PBTBList()
        Me.LBST = New System.Windows.Forms.ListBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.BRSales1 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PBCP = New JalroDex.PBTBList()
        Me.LBCP = New System.Windows.Forms.ListBox()
        Me.PBCR = New JalroDex.PBTBList()
        Me.LBCR = New System.Windows.Forms.ListBox()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(907, 513)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(89, 57)
        Me.ButtonExit.TabIndex = 23
        Me.ButtonExit.Text = "&Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(84, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Sales A/C - Cars 1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PBSale1
        '
        Me.PBSale1.CNSTR = Nothing
        Me.PBSale1.DPMember = Nothing
        Me.PBSale1.ListItemsCount = 0
        Me.PBSale1.Location = New System.Drawing.Point(297, 76)
        Me.PBSale1.LSTWords = Me.LBSale1
        Me.PBSale1.Name = "PBSale1"
        Me.PBSale1.SHLSTBOX = True
        Me.PBSale1.Size = New System.Drawing.Size(250, 18)
        Me.PBSale1.SQL = Nothing
        Me.PBSale1.TabIndex = 1
        Me.PBSale1.VALMember = Nothing
        '
        'LBSale1
        '
        Me.LBSale1.FormattingEnabled = True
        Me.LBSale1.Location = New System.Drawing.Point(600, 75)
        Me.LBSale1.Name = "LBSale1"
        Me.LBSale1.Size = New System.Drawing.Size(273, 199)
        Me.LBSale1.TabIndex = 23
        Me.LBSale1.Visible = False
        '
        'PBPurchase1
        '
        Me.PBPurchase1.CNSTR = Nothing
        Me.PBPurchase1.DPMember = Nothing
        Me.PBPurchase1.ListItemsCount = 0
        Me.PBPurchase1.Location = New System.Drawing.Point(297, 94)
        Me.PBPurchase1.LSTWords = Me.LBPurchase1
        Me.PBPurchase1.Name = "PBPurchase1"
        Me.PBPurchase1.SHLSTBOX = True
        Me.PBPurchase1.Size = New System.Drawing.Size(250, 18)
        Me.PBPurchase1.SQL = Nothing
        Me.PBPurchase1.TabIndex = 2
        Me.PBPurchase1.VALMember = Nothing
        '
        'LBPurchase1
        '
        Me.LBPurchase1.FormattingEnabled = True
        Me.LBPurchase1.Location = New System.Drawing.Point(600, 75)
        Me.LBPurchase1.Name = "LBPurchase1"
        Me.LBPurchase1.Size = New System.Drawing.Size(273, 199)
        Me.LBPurchase1.TabIndex = 24
        Me.LBPurchase1.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(84, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(201, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Purchase A/C - Cars 1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(84, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Sales A/C - Flight Tickets 2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(84, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(201, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Purchase A/C - Flight Tickets 2"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(84, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(201, 18)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Sales A/C - Train Tickets 5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(84, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(201, 18)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Purchase A/C - Train Tickets 5"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(84, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(201, 18)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Sales A/C - Bus Tickets 6"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(84, 202)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(201, 18)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Purchase A/C - Bus Tickets 6"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(84, 220)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(201, 18)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Sales A/C - Hotels 3"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(84, 238)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(201, 18)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Purchase A/C - Hotels 3"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(84, 256)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(201, 18)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Sales Account - Tour Package 4"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PBSale2
        '
        Me.PBSale2.CNSTR = Nothing
        Me.PBSale2.DPMember = Nothing
        Me.PBSale2.ListItemsCount = 0
        Me.PBSale2.Location = New System.Drawing.Point(297, 112)
        Me.PBSale2.LSTWords = Me.LBSale2
        Me.PBSale2.Name = "PBSale2"
        Me.PBSale2.SHLSTBOX = True
        Me.PBSale2.Size = New System.Drawing.Size(250, 18)
        Me.PBSale2.SQL = Nothing
        Me.PBSale2.TabIndex = 3
        Me.PBSale2.VALMember = Nothing
        '
        'LBSale2
        '
        Me.LBSale2.FormattingEnabled = True
        Me.LBSale2.Location = New System.Drawing.Point(600, 75)
        Me.LBSale2.Name = "LBSale2"
        Me.LBSale2.Size = New System.Drawing.Size(273, 199)
        Me.LBSale2.TabIndex = 25
        Me.LBSale2.Visible = False
        '
        'PBPurchase2
        '
        Me.PBPurchase2.CNSTR = Nothing
        Me.PBPurchase2.DPMember = Nothing
        Me.PBPurchase2.ListItemsCount = 0
        Me.PBPurchase2.Location = New System.Drawing.Point(297, 130)
        Me.PBPurchase2.LSTWords = Me.LBPurchase2
        Me.PBPurchase2.Name = "PBPurchase2"
        Me.PBPurchase2.SHLSTBOX = True
        Me.PBPurchase2.Size = New System.Drawing.Size(250, 18)
        Me.PBPurchase2.SQL = Nothing
        Me.PBPurchase2.TabIndex = 4
        Me.PBPurchase2.VALMember = Nothing
        '
        'LBPurchase2
        '
        Me.LBPurchase2.FormattingEnabled = True
        Me.LBPurchase2.Location = New System.Drawing.Point(600, 75)
        Me.LBPurchase2.Name = "LBPurchase2"
        Me.LBPurchase2.Size = New System.Drawing.Size(273, 199)
        Me.LBPurchase2.TabIndex = 26
        Me.LBPurchase2.Visible = False
        '
        'PBSale5
        '
        Me.PBSale5.CNSTR = Nothing
        Me.PBSale5.DPMember = Nothing
        Me.PBSale5.ListItemsCount = 0
        Me.PBSale5.Location = New System.Drawing.Point(297, 148)
        Me.PBSale5.LSTWords = Me.LBSale5
        Me.PBSale5.Name = "PBSale5"
        Me.PBSale5.SHLSTBOX = True
        Me.PBSale5.Size = New System.Drawing.Size(250, 18)
        Me.PBSale5.SQL = Nothing
        Me.PBSale5.TabIndex = 5
        Me.PBSale5.VALMember = Nothing
        '
        'LBSale5
        '
        Me.LBSale5.FormattingEnabled = True
        Me.LBSale5.Location = New System.Drawing.Point(600, 75)
        Me.LBSale5.Name = "LBSale5"
        Me.LBSale5.Size = New System.Drawing.Size(273, 199)
        Me.LBSale5.TabIndex = 30
        Me.LBSale5.Visible = False
        '
        'PBPurchase5
        '
        Me.PBPurchase5.CNSTR = Nothing
        Me.PBPurchase5.DPMember = Nothing
        Me.PBPurchase5.ListItemsCount = 0
        Me.PBPurchase5.Location = New System.Drawing.Point(297, 166)
        Me.PBPurchase5.LSTWords = Me.LBPurchase5
        Me.PBPurchase5.Name = "PBPurchase5"
        Me.PBPurchase5.SHLSTBOX = True
        Me.PBPurchase5.Size = New System.Drawing.Size(250, 18)
        Me.PBPurchase5.SQL = Nothing
        Me.PBPurchase5.TabIndex = 6
        Me.PBPurchase5.VALMember = Nothing
        '
        'LBPurchase5
        '
        Me.LBPurchase5.FormattingEnabled = True
        Me.LBPurchase5.Location = New System.Drawing.Point(600, 75)
        Me.LBPurchase5.Name = "LBPurchase5"
        Me.LBPurchase5.Size = New System.Drawing.Size(273, 199)
        Me.LBPurchase5.TabIndex = 31
        Me.LBPurchase5.Visible = False
        '
        'PBSale6
        '
        Me.PBSale6.CNSTR = Nothing
        Me.PBSale6.DPMember = Nothing
        Me.PBSale6.ListItemsCount = 0
        Me.PBSale6.Location = New System.Drawing.Point(297, 184)
        Me.PBSale6.LSTWords = Me.LBSale6
        Me.PBSale6.Name = "PBSale6"
        Me.PBSale6.SHLSTBOX = True
        Me.PBSale6.Size = New System.Drawing.Size(250, 18)
        Me.PBSale6.SQL = Nothing
        Me.PBSale6.TabIndex = 7
        Me.PBSale6.VALMember = Nothing
        '
        'LBSale6
        '
        Me.LBSale6.FormattingEnabled = True
        Me.LBSale6.Location = New System.Drawing.Point(600, 75)
        Me.LBSale6.Name = "LBSale6"
        Me.LBSale6.Size = New System.Drawing.Size(273, 199)
        Me.LBSale6.TabIndex = 32
        Me.LBSale6.Visible = False
        '
        'PBPurchase6
        '
        Me.PBPurchase6.CNSTR = Nothing
        Me.PBPurchase6.DPMember = Nothing
        Me.PBPurchase6.ListItemsCount = 0
        Me.PBPurchase6.Location = New System.Drawing.Point(297, 202)
        Me.PBPurchase6.LSTWords = Me.LBPurchase6
        Me.PBPurchase6.Name = "PBPurchase6"
        Me.PBPurchase6.SHLSTBOX = True
        Me.PBPurchase6.Size = New System.Drawing.Size(250, 18)
        Me.PBPurchase6.SQL = Nothing
        Me.PBPurchase6.TabIndex = 8
        Me.PBPurchase6.VALMember = Nothing
        '
        'LBPurchase6
        '
        Me.LBPurchase6.FormattingEnabled = True
        Me.LBPurchase6.Location = New System.Drawing.Point(600, 75)
        Me.LBPurchase6.Name = "LBPurchase6"
        Me.LBPurchase6.Size = New System.Drawing.Size(273, 199)
        Me.LBPurchase6.TabIndex = 12
        Me.LBPurchase6.Visible = False
        '
        'PBSale3
        '
        Me.PBSale3.CNSTR = Nothing
        Me.PBSale3.DPMember = Nothing
        Me.PBSale3.ListItemsCount = 0
        Me.PBSale3.Location = New System.Drawing.Point(297, 220)
        Me.PBSale3.LSTWords = Me.LBSale3
        Me.PBSale3.Name = "PBSale3"
        Me.PBSale3.SHLSTBOX = True
        Me.PBSale3.Size = New System.Drawing.Size(250, 18)
        Me.PBSale3.SQL = Nothing
        Me.PBSale3.TabIndex = 9
        Me.PBSale3.VALMember = Nothing
        '
        'LBSale3
        '
        Me.LBSale3.FormattingEnabled = True
        Me.LBSale3.Location = New System.Drawing.Point(600, 75)
        Me.LBSale3.Name = "LBSale3"
        Me.LBSale3.Size = New System.Drawing.Size(273, 199)
        Me.LBSale3.TabIndex = 27
        Me.LBSale3.Visible = False
        '
        'PBPurchase3
        '
        Me.PBPurchase3.CNSTR = Nothing
        Me.PBPurchase3.DPMember = Nothing
        Me.PBPurchase3.ListItemsCount = 0
        Me.PBPurchase3.Location = New System.Drawing.Point(297, 238)
        Me.PBPurchase3.LSTWords = Me.LBPurchase3
        Me.PBPurchase3.Name = "PBPurchase3"
        Me.PBPurchase3.SHLSTBOX = True
        Me.PBPurchase3.Size = New System.Drawing.Size(250, 18)
        Me.PBPurchase3.SQL = Nothing
        Me.PBPurchase3.TabIndex = 10
        Me.PBPurchase3.VALMember = Nothing
        '
        'LBPurchase3
        '
        Me.LBPurchase3.FormattingEnabled = True
        Me.LBPurchase3.Location = New System.Drawing.Point(600, 75)
        Me.LBPurchase3.Name = "LBPurchase3"
        Me.LBPurchase3.Size = New System.Drawing.Size(273, 199)
        Me.LBPurchase3.TabIndex = 28
        Me.LBPurchase3.Visible = False
        '
        'PBSale4
        '
        Me.PBSale4.CNSTR = Nothing
        Me.PBSale4.DPMember = Nothing
        Me.PBSale4.ListItemsCount = 0
        Me.PBSale4.Location = New System.Drawing.Point(297, 256)
        Me.PBSale4.LSTWords = Me.LBSale4
        Me.PBSale4.Name = "PBSale4"
        Me.PBSale4.SHLSTBOX = True
        Me.PBSale4.Size = New System.Drawing.Size(250, 18)
        Me.PBSale4.SQL = Nothing
        Me.PBSale4.TabIndex = 11
        Me.PBSale4.VALMember = Nothing
        '
        'LBSale4
        '
        Me.LBSale4.FormattingEnabled = True
        Me.LBSale4.Location = New System.Drawing.Point(600, 75)
        Me.LBSale4.Name = "LBSale4"
        Me.LBSale4.Size = New System.Drawing.Size(273, 199)
        Me.LBSale4.TabIndex = 29
        Me.LBSale4.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(301, 19)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(255, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(128, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(157, 19)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Select TT Outlet"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Location = New System.Drawing.Point(812, 513)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(89, 57)
        Me.ButtonUpdate.TabIndex = 22
        Me.ButtonUpdate.Text = "&Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'PBPR3
        '
        Me.PBPR3.CNSTR = Nothing
        Me.PBPR3.DPMember = Nothing
        Me.PBPR3.ListItemsCount = 0
        Me.PBPR3.Location = New System.Drawing.Point(297, 440)
        Me.PBPR3.LSTWords = Me.LBPR3
        Me.PBPR3.Name = "PBPR3"
        Me.PBPR3.SHLSTBOX = True
        Me.PBPR3.Size = New System.Drawing.Size(250, 18)
        Me.PBPR3.SQL = Nothing
        Me.PBPR3.TabIndex = 20
        Me.PBPR3.VALMember = Nothing
        '
        'LBPR3
        '
        Me.LBPR3.FormattingEnabled = True
        Me.LBPR3.Location = New System.Drawing.Point(600, 299)
        Me.LBPR3.Name = "LBPR3"
        Me.LBPR3.Size = New System.Drawing.Size(273, 199)
        Me.LBPR3.TabIndex = 63
        Me.LBPR3.Visible = False
        '
        'PBSR3
        '
        Me.PBSR3.CNSTR = Nothing
        Me.PBSR3.DPMember = Nothing
        Me.PBSR3.ListItemsCount = 0
        Me.PBSR3.Location = New System.Drawing.Point(297, 422)
        Me.PBSR3.LSTWords = Me.LBSR3
        Me.PBSR3.Name = "PBSR3"
        Me.PBSR3.SHLSTBOX = True
        Me.PBSR3.Size = New System.Drawing.Size(250, 18)
        Me.PBSR3.SQL = Nothing
        Me.PBSR3.TabIndex = 19
        Me.PBSR3.VALMember = Nothing
        '
        'LBSR3
        '
        Me.LBSR3.FormattingEnabled = True
        Me.LBSR3.Location = New System.Drawing.Point(600, 299)
        Me.LBSR3.Name = "LBSR3"
        Me.LBSR3.Size = New System.Drawing.Size(273, 199)
        Me.LBSR3.TabIndex = 58
        Me.LBSR3.Visible = False
        '
        'PBPR6
        '
        Me.PBPR6.CNSTR = Nothing
        Me.PBPR6.DPMember = Nothing
        Me.PBPR6.ListItemsCount = 0
        Me.PBPR6.Location = New System.Drawing.Point(297, 404)
        Me.PBPR6.LSTWords = Me.LBPR6
        Me.PBPR6.Name = "PBPR6"
        Me.PBPR6.SHLSTBOX = True
        Me.PBPR6.Size = New System.Drawing.Size(250, 18)
        Me.PBPR6.SQL = Nothing
        Me.PBPR6.TabIndex = 18
        Me.PBPR6.VALMember = Nothing
        '
        'LBPR6
        '
        Me.LBPR6.FormattingEnabled = True
        Me.LBPR6.Location = New System.Drawing.Point(600, 299)
        Me.LBPR6.Name = "LBPR6"
        Me.LBPR6.Size = New System.Drawing.Size(273, 199)
        Me.LBPR6.TabIndex = 59
        Me.LBPR6.Visible = False
        '
        'PBSR6
        '
        Me.PBSR6.CNSTR = Nothing
        Me.PBSR6.DPMember = Nothing
        Me.PBSR6.ListItemsCount = 0
        Me.PBSR6.Location = New System.Drawing.Point(297, 386)
        Me.PBSR6.LSTWords = Me.LBSR6
        Me.PBSR6.Name = "PBSR6"
        Me.PBSR6.SHLSTBOX = True
        Me.PBSR6.Size = New System.Drawing.Size(250, 18)
        Me.PBSR6.SQL = Nothing
        Me.PBSR6.TabIndex = 17
        Me.PBSR6.VALMember = Nothing
        '
        'LBSR6
        '
        Me.LBSR6.FormattingEnabled = True
        Me.LBSR6.Location = New System.Drawing.Point(600, 299)
        Me.LBSR6.Name = "LBSR6"
        Me.LBSR6.Size = New System.Drawing.Size(273, 199)
        Me.LBSR6.TabIndex = 60
        Me.LBSR6.Visible = False
        '
        'PBPR5
        '
        Me.PBPR5.CNSTR = Nothing
        Me.PBPR5.DPMember = Nothing
        Me.PBPR5.ListItemsCount = 0
        Me.PBPR5.Location = New System.Drawing.Point(297, 368)
        Me.PBPR5.LSTWords = Me.LBPR5
        Me.PBPR5.Name = "PBPR5"
        Me.PBPR5.SHLSTBOX = True
        Me.PBPR5.Size = New System.Drawing.Size(250, 18)
        Me.PBPR5.SQL = Nothing
        Me.PBPR5.TabIndex = 16
        Me.PBPR5.VALMember = Nothing
        '
        'LBPR5
        '
        Me.LBPR5.FormattingEnabled = True
        Me.LBPR5.Location = New System.Drawing.Point(600, 299)
        Me.LBPR5.Name = "LBPR5"
        Me.LBPR5.Size = New System.Drawing.Size(273, 199)
        Me.LBPR5.TabIndex = 61
        Me.LBPR5.Visible = False
        '
        'PBSR5
        '
        Me.PBSR5.CNSTR = Nothing
        Me.PBSR5.DPMember = Nothing
        Me.PBSR5.ListItemsCount = 0
        Me.PBSR5.Location = New System.Drawing.Point(297, 350)
        Me.PBSR5.LSTWords = Me.LBSR5
        Me.PBSR5.Name = "PBSR5"
        Me.PBSR5.SHLSTBOX = True
        Me.PBSR5.Size = New System.Drawing.Size(250, 18)
        Me.PBSR5.SQL = Nothing
        Me.PBSR5.TabIndex = 15
        Me.PBSR5.VALMember = Nothing
        '
        'LBSR5
        '
        Me.LBSR5.FormattingEnabled = True
        Me.LBSR5.Location = New System.Drawing.Point(600, 299)
        Me.LBSR5.Name = "LBSR5"
        Me.LBSR5.Size = New System.Drawing.Size(273, 199)
        Me.LBSR5.TabIndex = 64
        Me.LBSR5.Visible = False
        '
        'PBPR2
        '
        Me.PBPR2.CNSTR = Nothing
        Me.PBPR2.DPMember = Nothing
        Me.PBPR2.ListItemsCount = 0
        Me.PBPR2.Location = New System.Drawing.Point(297, 332)
        Me.PBPR2.LSTWords = Me.LBPR2
        Me.PBPR2.Name = "PBPR2"
        Me.PBPR2.SHLSTBOX = True
        Me.PBPR2.Size = New System.Drawing.Size(250, 18)
        Me.PBPR2.SQL = Nothing
        Me.PBPR2.TabIndex = 14
        Me.PBPR2.VALMember = Nothing
        '
        'LBPR2
        '
        Me.LBPR2.FormattingEnabled = True
        Me.LBPR2.Location = New System.Drawing.Point(600, 299)
        Me.LBPR2.Name = "LBPR2"
        Me.LBPR2.Size = New System.Drawing.Size(273, 199)
        Me.LBPR2.TabIndex = 62
        Me.LBPR2.Visible = False
        '
        'PBSR2
        '
        Me.PBSR2.CNSTR = Nothing
        Me.PBSR2.DPMember = Nothing
        Me.PBSR2.ListItemsCount = 0
        Me.PBSR2.Location = New System.Drawing.Point(297, 314)
        Me.PBSR2.LSTWords = Me.LBSR2
        Me.PBSR2.Name = "PBSR2"
        Me.PBSR2.SHLSTBOX = True
        Me.PBSR2.Size = New System.Drawing.Size(250, 18)
        Me.PBSR2.SQL = Nothing
        Me.PBSR2.TabIndex = 13
        Me.PBSR2.VALMember = Nothing
        '
        'LBSR2
        '
        Me.LBSR2.FormattingEnabled = True
        Me.LBSR2.Location = New System.Drawing.Point(600, 299)
        Me.LBSR2.Name = "LBSR2"
        Me.LBSR2.Size = New System.Drawing.Size(273, 199)
        Me.LBSR2.TabIndex = 57
        Me.LBSR2.Visible = False
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(84, 440)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(201, 18)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "Purchase Return A/C - Hotels 3"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(84, 422)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(201, 18)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "Sales Return A/C - Hotels 3"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(84, 404)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(201, 18)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "Purchase Return A/C - Bus Tickets 6"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(84, 386)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(201, 18)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "Sales Return A/C - Bus Tickets 6"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(84, 368)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(201, 18)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "Purchase ReturnA/C - Train Tickets 5"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(84, 350)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(201, 18)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "Sales Return A/C - Train Tickets 5"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(84, 332)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(201, 18)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Purchase Return A/C - Flight Tickets 2"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(84, 314)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(201, 18)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Sales Return A/C - Flight Tickets 2"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PBSTR
        '
        Me.PBSTR.CNSTR = Nothing
        Me.PBSTR.DPMember = Nothing
        Me.PBSTR.ListItemsCount = 0
        Me.PBSTR.Location = New System.Drawing.Point(297, 480)
        Me.PBSTR.LSTWords = Me.LBSTR
        Me.PBSTR.Name = "PBSTR"
        Me.PBSTR.SHLSTBOX = True
        Me.PBSTR.Size = New System.Drawing.Size(250, 18)
        Me.PBSTR.SQL = Nothing
        Me.PBSTR.TabIndex = 21
        Me.PBSTR.VALMember = Nothing
        '
        'LBSTR
        '
        Me.LBSTR.FormattingEnabled = True
        Me.LBSTR.Location = New System.Drawing.Point(600, 223)
        Me.LBSTR.Name = "LBSTR"
        Me.LBSTR.Size = New System.Drawing.Size(273, 199)
        Me.LBSTR.TabIndex = 66
        Me.LBSTR.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(84, 480)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(201, 18)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "Service Tax Return A/C"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PBST
        '
        Me.PBST.CNSTR = Nothing
        Me.PBST.DPMember = Nothing
        Me.PBST.ListItemsCount = 0
        Me.PBST.Location = New System.Drawing.Point(297, 274)
        Me.PBST.LSTWords = Me.LBST
        Me.PBST.Name = "PBST"
        Me.PBST.SHLSTBOX = True
        Me.PBST.Size = New System.Drawing.Size(250, 18)
        Me.PBST.SQL = Nothing
        Me.PBST.TabIndex = 12
        Me.PBST.VALMember = Nothing
        '
        'LBST
        '
        Me.LBST.FormattingEnabled = True
        Me.LBST.Location = New System.Drawing.Point(600, 223)
        Me.LBST.Name = "LBST"
        Me.LBST.Size = New System.Drawing.Size(273, 199)
        Me.LBST.TabIndex = 65
        Me.LBST.Visible = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(84, 274)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(201, 18)
        Me.Label22.TabIndex = 56
        Me.Label22.Text = "Service Tax A/C"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BRSales1
        '
        Me.BRSales1.Image = CType(resources.GetObject("BRSales1.Image"), System.Drawing.Image)
        Me.BRSales1.Location = New System.Drawing.Point(554, 76)
        Me.BRSales1.Name = "BRSales1"
        Me.BRSales1.Size = New System.Drawing.Size(22, 18)
        Me.BRSales1.TabIndex = 67
        Me.BRSales1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(554, 94)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(22, 18)
        Me.Button1.TabIndex = 68
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(554, 112)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(22, 18)
        Me.Button2.TabIndex = 69
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(554, 130)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(22, 18)
        Me.Button3.TabIndex = 70
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(554, 148)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(22, 18)
        Me.Button4.TabIndex = 71
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(554, 166)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(22, 18)
        Me.Button5.TabIndex = 72
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(554, 184)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(22, 18)
        Me.Button6.TabIndex = 73
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(554, 202)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(22, 18)
        Me.Button7.TabIndex = 74
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(554, 238)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(22, 18)
        Me.Button8.TabIndex = 75
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(554, 256)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(22, 18)
        Me.Button9.TabIndex = 76
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(554, 274)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(22, 18)
        Me.Button10.TabIndex = 77
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(554, 314)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(22, 18)
        Me.Button11.TabIndex = 78
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(554, 332)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(22, 18)
        Me.Button12.TabIndex = 79
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(554, 350)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(22, 18)
        Me.Button13.TabIndex = 80
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(554, 220)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(22, 18)
        Me.Button14.TabIndex = 81
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.Location = New System.Drawing.Point(554, 368)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(22, 18)
        Me.Button15.TabIndex = 82
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(554, 386)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(22, 18)
        Me.Button16.TabIndex = 83
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.Location = New System.Drawing.Point(554, 404)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(22, 18)
        Me.Button17.TabIndex = 84
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.Location = New System.Drawing.Point(554, 480)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(22, 18)
        Me.Button18.TabIndex = 87
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.Location = New System.Drawing.Point(553, 440)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(22, 18)
        Me.Button19.TabIndex = 86
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.Location = New System.Drawing.Point(553, 422)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(22, 18)
        Me.Button20.TabIndex = 85
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(648, 513)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(158, 57)
        Me.Button21.TabIndex = 88
        Me.Button21.Text = "&Open New GL Account"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(84, 506)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(201, 18)
        Me.Label23.TabIndex = 89
        Me.Label23.Text = "Cancellation Charges Paid A/C"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(84, 524)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(201, 18)
        Me.Label24.TabIndex = 90
        Me.Label24.Text = "Cancellation Charges Received A/C"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PBCP
        '
        Me.PBCP.CNSTR = Nothing
        Me.PBCP.DPMember = Nothing
        Me.PBCP.ListItemsCount = 0
        Me.PBCP.Location = New System.Drawing.Point(297, 506)
        Me.PBCP.LSTWords = Me.LBCP
        Me.PBCP.Name = "PBCP"
        Me.PBCP.SHLSTBOX = True
        Me.PBCP.Size = New System.Drawing.Size(250, 18)
        Me.PBCP.SQL = Nothing
        Me.PBCP.TabIndex = 91
        Me.PBCP.VALMember = Nothing
        '
        'LBCP
        '
        Me.LBCP.FormattingEnabled = True
        Me.LBCP.Location = New System.Drawing.Point(598, 299)
        Me.LBCP.Name = "LBCP"
        Me.LBCP.Size = New System.Drawing.Size(273, 199)
        Me.LBCP.TabIndex = 95
        Me.LBCP.Visible = False
        '
        'PBCR
        '
        Me.PBCR.CNSTR = Nothing
        Me.PBCR.DPMember = Nothing
        Me.PBCR.ListItemsCount = 0
        Me.PBCR.Location = New System.Drawing.Point(297, 524)
        Me.PBCR.LSTWords = Me.LBCR
        Me.PBCR.Name = "PBCR"
        Me.PBCR.SHLSTBOX = True
        Me.PBCR.Size = New System.Drawing.Size(250, 18)
        Me.PBCR.SQL = Nothing
        Me.PBCR.TabIndex = 92
        Me.PBCR.VALMember = Nothing
        '
        'LBCR
        '
        Me.LBCR.FormattingEnabled = True
        Me.LBCR.Location = New System.Drawing.Point(628, 308)
        Me.LBCR.Name = "LBCR"
        Me.LBCR.Size = New System.Drawing.Size(273, 199)
        Me.LBCR.TabIndex = 96
        Me.LBCR.Visible = False
        '
        'Button22
        '
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.Location = New System.Drawing.Point(553, 504)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(22, 18)
        Me.Button22.TabIndex = 93
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.Location = New System.Drawing.Point(554, 524)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(22, 18)
        Me.Button23.TabIndex = 94
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(588, 14)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(79, 28)
        Me.Button24.TabIndex = 97
        Me.Button24.Text = "&Refresh"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Frm_TravelDeskAccountSetting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.LBCR)
        Me.Controls.Add(Me.LBCP)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.PBCR)
        Me.Controls.Add(Me.PBCP)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BRSales1)
        Me.Controls.Add(Me.LBSTR)
        Me.Controls.Add(Me.LBST)
        Me.Controls.Add(Me.LBSR5)
        Me.Controls.Add(Me.LBPR3)
        Me.Controls.Add(Me.LBPR2)
        Me.Controls.Add(Me.LBPR5)
        Me.Controls.Add(Me.LBSR6)
        Me.Controls.Add(Me.LBPR6)
        Me.Controls.Add(Me.LBSR3)
        Me.Controls.Add(Me.LBSR2)
        Me.Controls.Add(Me.PBST)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.PBSTR)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.PBPR3)
        Me.Controls.Add(Me.PBSR3)
        Me.Controls.Add(Me.PBPR6)
        Me.Controls.Add(Me.PBSR6)
        Me.Controls.Add(Me.PBPR5)
        Me.Controls.Add(Me.PBSR5)
        Me.Controls.Add(Me.PBPR2)
        Me.Controls.Add(Me.PBSR2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.ButtonUpdate)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.LBPurchase6)
        Me.Controls.Add(Me.LBSale6)
        Me.Controls.Add(Me.LBPurchase5)
        Me.Controls.Add(Me.LBSale5)
        Me.Controls.Add(Me.LBSale4)
        Me.Controls.Add(Me.LBPurchase3)
        Me.Controls.Add(Me.LBSale3)
        Me.Controls.Add(Me.LBPurchase2)
        Me.Controls.Add(Me.LBSale2)
        Me.Controls.Add(Me.LBPurchase1)
        Me.Controls.Add(Me.LBSale1)
        Me.Controls.Add(Me.PBSale4)
        Me.Controls.Add(Me.PBPurchase3)
        Me.Controls.Add(Me.PBSale3)
        Me.Controls.Add(Me.PBPurchase6)
        Me.Controls.Add(Me.PBSale6)
        Me.Controls.Add(Me.PBPurchase5)
        Me.Controls.Add(Me.PBSale5)
        Me.Controls.Add(Me.PBPurchase2)
        Me.Controls.Add(Me.PBSale2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PBPurchase1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PBSale1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonExit)
        Me.Name = "Frm_TravelDeskAccountSetting"
        Me.Text = "Frm_TravelDeskAccountSetting"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PBSale1 As JalroDex.PBTBList
    Friend WithEvents LBSale1 As System.Windows.Forms.ListBox
    Friend WithEvents PBPurchase1 As JalroDex.PBTBList
    Friend WithEvents LBPurchase1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PBSale2 As JalroDex.PBTBList
    Friend WithEvents LBSale2 As System.Windows.Forms.ListBox
    Friend WithEvents PBPurchase2 As JalroDex.PBTBList
    Friend WithEvents LBPurchase2 As System.Windows.Forms.ListBox
    Friend WithEvents PBSale5 As JalroDex.PBTBList
    Friend WithEvents LBSale5 As System.Windows.Forms.ListBox
    Friend WithEvents PBPurchase5 As JalroDex.PBTBList
    Friend WithEvents LBPurchase5 As System.Windows.Forms.ListBox
    Friend WithEvents PBSale6 As JalroDex.PBTBList
    Friend WithEvents LBSale6 As System.Windows.Forms.ListBox
    Friend WithEvents PBPurchase6 As JalroDex.PBTBList
    Friend WithEvents LBPurchase6 As System.Windows.Forms.ListBox
    Friend WithEvents PBSale3 As JalroDex.PBTBList
    Friend WithEvents LBSale3 As System.Windows.Forms.ListBox
    Friend WithEvents PBPurchase3 As JalroDex.PBTBList
    Friend WithEvents LBPurchase3 As System.Windows.Forms.ListBox
    Friend WithEvents PBSale4 As JalroDex.PBTBList
    Friend WithEvents LBSale4 As System.Windows.Forms.ListBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents PBPR3 As JalroDex.PBTBList
    Friend WithEvents PBSR3 As JalroDex.PBTBList
    Friend WithEvents PBPR6 As JalroDex.PBTBList
    Friend WithEvents PBSR6 As JalroDex.PBTBList
    Friend WithEvents PBPR5 As JalroDex.PBTBList
    Friend WithEvents PBSR5 As JalroDex.PBTBList
    Friend WithEvents PBPR2 As JalroDex.PBTBList
    Friend WithEvents PBSR2 As JalroDex.PBTBList
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PBSTR As JalroDex.PBTBList
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PBST As JalroDex.PBTBList
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LBSR2 As System.Windows.Forms.ListBox
    Friend WithEvents LBSR3 As System.Windows.Forms.ListBox
    Friend WithEvents LBPR6 As System.Windows.Forms.ListBox
    Friend WithEvents LBSR6 As System.Windows.Forms.ListBox
    Friend WithEvents LBPR5 As System.Windows.Forms.ListBox
    Friend WithEvents LBPR2 As System.Windows.Forms.ListBox
    Friend WithEvents LBPR3 As System.Windows.Forms.ListBox
    Friend WithEvents LBSR5 As System.Windows.Forms.ListBox
    Friend WithEvents LBST As System.Windows.Forms.ListBox
    Friend WithEvents LBSTR As System.Windows.Forms.ListBox
    Friend WithEvents BRSales1 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PBCP As JalroDex.PBTBList
    Friend WithEvents LBCP As System.Windows.Forms.ListBox
    Friend WithEvents PBCR As JalroDex.PBTBList
    Friend WithEvents LBCR As System.Windows.Forms.ListBox
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
End Class
