Partial Class Frm_Browse
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Browse))
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DisplayBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ServiceBillIDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMainBillRentOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowBillIndividualTSM = New System.Windows.Forms.ToolStripMenuItem
        Me.TelephoneCallDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemorandumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemorandumHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChannelBillSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupInformationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AccessLogForThisEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditHeadEntryNoGRNOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditNameAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditOTACommissionDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupNAMEOnBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupServiceBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdvanceDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WakeUpCallReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LuxuryTaxExceptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LuxuryTaxExcepmptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ServiceTaxExcemptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommissionMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommissionPaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommissionReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OTACommssionMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditCommssionDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaptureWebCamPictureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ShowPictureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeTheClientCmpanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddServiceBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ServiceARegularRateBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ServiceAFlexiRateBillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ServiceBBillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditSTOPSERVICESettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMChangeMKTMGR = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMNationality = New System.Windows.Forms.ToolStripMenuItem
        Me.ReservationDetailsForThisEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConvertThisGuestToREGULARGuestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GuestLikesAndDislikesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.einvoicing = New System.Windows.Forms.ToolStripMenuItem
        Me.EinvoiceDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ButtonDefault = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RB_All = New System.Windows.Forms.RadioButton
        Me.RB_Room = New System.Windows.Forms.RadioButton
        Me.RB_GL = New System.Windows.Forms.RadioButton
        Me.RB_DDCh = New System.Windows.Forms.RadioButton
        Me.RB_CrCard = New System.Windows.Forms.RadioButton
        Me.RB_Cash = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.RB_CheckIn = New System.Windows.Forms.RadioButton
        Me.RB_Chkout = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonSearch = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ComboBoxFY = New System.Windows.Forms.ComboBox
        Me.ButtonSearch1 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Check7 = New System.Windows.Forms.CheckBox
        Me.Check6 = New System.Windows.Forms.CheckBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.LabelTotalCount = New System.Windows.Forms.Label
        Me.ButtonCRCardList = New System.Windows.Forms.Button
        Me.ButtonCompanyWise = New System.Windows.Forms.Button
        Me.ButtonFoodPlanReport = New System.Windows.Forms.Button
        Me.ButtonRevenue3 = New System.Windows.Forms.Button
        Me.ButtonBills2 = New System.Windows.Forms.Button
        Me.CBDisplayImage = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CBMktMgr = New System.Windows.Forms.ComboBox
        Me.LabelNett = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.ButtonRetrieve = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.CB_Billnowise = New System.Windows.Forms.CheckBox
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.AllowUserToDeleteRows = False
        dataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGrid1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.DataGrid1.ColumnHeadersHeight = 60
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGrid1.Location = New System.Drawing.Point(0, 0)
        Me.DataGrid1.MultiSelect = False
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid1.Size = New System.Drawing.Size(1017, 404)
        Me.DataGrid1.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisplayBillToolStripMenuItem, Me.ServiceBillIDetailsToolStripMenuItem, Me.EditMainBillRentOnlyToolStripMenuItem, Me.ShowBillToolStripMenuItem, Me.ShowBillIndividualTSM, Me.TelephoneCallDetailsToolStripMenuItem, Me.MemorandumToolStripMenuItem, Me.MemorandumHistoryToolStripMenuItem, Me.ChannelBillSummaryToolStripMenuItem, Me.GroupInformationsToolStripMenuItem, Me.ToolStripSeparator1, Me.AccessLogForThisEntryToolStripMenuItem, Me.EditHeadEntryNoGRNOToolStripMenuItem, Me.ToolStripMenuItem2, Me.GroupServiceBillsToolStripMenuItem, Me.AdvanceDetailsToolStripMenuItem, Me.GroupDetailsToolStripMenuItem, Me.WakeUpCallReportToolStripMenuItem, Me.LuxuryTaxExceptionToolStripMenuItem, Me.CommissionMenuToolStripMenuItem, Me.CaptureWebCamPictureToolStripMenuItem, Me.ToolStripSeparator2, Me.ShowPictureToolStripMenuItem, Me.ChangeTheClientCmpanyToolStripMenuItem, Me.AddServiceBillsToolStripMenuItem, Me.TSMChangeMKTMGR, Me.TSMNationality, Me.ReservationDetailsForThisEntryToolStripMenuItem, Me.ConvertThisGuestToREGULARGuestToolStripMenuItem, Me.GuestLikesAndDislikesToolStripMenuItem, Me.einvoicing, Me.EinvoiceDetailsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(286, 676)
        '
        'DisplayBillToolStripMenuItem
        '
        Me.DisplayBillToolStripMenuItem.Name = "DisplayBillToolStripMenuItem"
        Me.DisplayBillToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.DisplayBillToolStripMenuItem.Text = "1 Display Bill"
        '
        'ServiceBillIDetailsToolStripMenuItem
        '
        Me.ServiceBillIDetailsToolStripMenuItem.Name = "ServiceBillIDetailsToolStripMenuItem"
        Me.ServiceBillIDetailsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ServiceBillIDetailsToolStripMenuItem.Text = "2 Service Bill iDetails"
        '
        'EditMainBillRentOnlyToolStripMenuItem
        '
        Me.EditMainBillRentOnlyToolStripMenuItem.Name = "EditMainBillRentOnlyToolStripMenuItem"
        Me.EditMainBillRentOnlyToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.EditMainBillRentOnlyToolStripMenuItem.Text = "3 Edit Main Bill (Rent Only)"
        AddHandler Me.EditMainBillRentOnlyToolStripMenuItem.Click, AddressOf Me.EditMainBillRentOnlyToolStripMenuItem_Click_1
        '
        'ShowBillToolStripMenuItem
        '
        Me.ShowBillToolStripMenuItem.Name = "ShowBillToolStripMenuItem"
        Me.ShowBillToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ShowBillToolStripMenuItem.Text = "4 Show Bill"
        '
        'ShowBillIndividualTSM
        '
        Me.ShowBillIndividualTSM.Name = "ShowBillIndividualTSM"
        Me.ShowBillIndividualTSM.Size = New System.Drawing.Size(285, 22)
        Me.ShowBillIndividualTSM.Text = "5 Show Individual Bill Details"
        '
        'TelephoneCallDetailsToolStripMenuItem
        '
        Me.TelephoneCallDetailsToolStripMenuItem.Name = "TelephoneCallDetailsToolStripMenuItem"
        Me.TelephoneCallDetailsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.TelephoneCallDetailsToolStripMenuItem.Text = "6 Telephone Call Details"
        '
        'MemorandumToolStripMenuItem
        '
        Me.MemorandumToolStripMenuItem.Name = "MemorandumToolStripMenuItem"
        Me.MemorandumToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.MemorandumToolStripMenuItem.Text = "7 Memorandum"
        '
        'MemorandumHistoryToolStripMenuItem
        '
        Me.MemorandumHistoryToolStripMenuItem.Name = "MemorandumHistoryToolStripMenuItem"
        Me.MemorandumHistoryToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.MemorandumHistoryToolStripMenuItem.Text = "8 Memorandum History"
        '
        'ChannelBillSummaryToolStripMenuItem
        '
        Me.ChannelBillSummaryToolStripMenuItem.Name = "ChannelBillSummaryToolStripMenuItem"
        Me.ChannelBillSummaryToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ChannelBillSummaryToolStripMenuItem.Text = "9 Channel Bill Summary"
        '
        'GroupInformationsToolStripMenuItem
        '
        Me.GroupInformationsToolStripMenuItem.Name = "GroupInformationsToolStripMenuItem"
        Me.GroupInformationsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.GroupInformationsToolStripMenuItem.Text = "10 Group Informations"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(282, 6)
        '
        'AccessLogForThisEntryToolStripMenuItem
        '
        Me.AccessLogForThisEntryToolStripMenuItem.Name = "AccessLogForThisEntryToolStripMenuItem"
        Me.AccessLogForThisEntryToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.AccessLogForThisEntryToolStripMenuItem.Text = "11 Access Log For this Entry"
        '
        'EditHeadEntryNoGRNOToolStripMenuItem
        '
        Me.EditHeadEntryNoGRNOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.EditNameAddressToolStripMenuItem, Me.EditOTACommissionDetailsToolStripMenuItem, Me.GroupNAMEOnBillsToolStripMenuItem})
        Me.EditHeadEntryNoGRNOToolStripMenuItem.Name = "EditHeadEntryNoGRNOToolStripMenuItem"
        Me.EditHeadEntryNoGRNOToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.EditHeadEntryNoGRNOToolStripMenuItem.Text = "12 Edit Guest Details"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem3.Text = "1. Edit/Head/ Entry No (GRNO)"
        '
        'EditNameAddressToolStripMenuItem
        '
        Me.EditNameAddressToolStripMenuItem.Name = "EditNameAddressToolStripMenuItem"
        Me.EditNameAddressToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.EditNameAddressToolStripMenuItem.Text = "2. Edit Name && Address"
        AddHandler Me.EditNameAddressToolStripMenuItem.Click, AddressOf Me.EditNameAddressToolStripMenuItem_Click_1
        '
        'EditOTACommissionDetailsToolStripMenuItem
        '
        Me.EditOTACommissionDetailsToolStripMenuItem.Name = "EditOTACommissionDetailsToolStripMenuItem"
        Me.EditOTACommissionDetailsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.EditOTACommissionDetailsToolStripMenuItem.Text = "3. Edit OTA Commission Details"
        '
        'GroupNAMEOnBillsToolStripMenuItem
        '
        Me.GroupNAMEOnBillsToolStripMenuItem.Name = "GroupNAMEOnBillsToolStripMenuItem"
        Me.GroupNAMEOnBillsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.GroupNAMEOnBillsToolStripMenuItem.Text = "4. Group NAME on Bills"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(285, 22)
        Me.ToolStripMenuItem2.Text = "13 Edit Name && Address"
        Me.ToolStripMenuItem2.Visible = False
        AddHandler Me.ToolStripMenuItem2.Click, AddressOf Me.ToolStripMenuItem2_Click_1
        '
        'GroupServiceBillsToolStripMenuItem
        '
        Me.GroupServiceBillsToolStripMenuItem.Name = "GroupServiceBillsToolStripMenuItem"
        Me.GroupServiceBillsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.GroupServiceBillsToolStripMenuItem.Text = "14 Group Service Bills"
        AddHandler Me.GroupServiceBillsToolStripMenuItem.Click, AddressOf Me.GroupServiceBillsToolStripMenuItem_Click_1
        '
        'AdvanceDetailsToolStripMenuItem
        '
        Me.AdvanceDetailsToolStripMenuItem.Name = "AdvanceDetailsToolStripMenuItem"
        Me.AdvanceDetailsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.AdvanceDetailsToolStripMenuItem.Text = "15 Advance Details"
        '
        'GroupDetailsToolStripMenuItem
        '
        Me.GroupDetailsToolStripMenuItem.Name = "GroupDetailsToolStripMenuItem"
        Me.GroupDetailsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.GroupDetailsToolStripMenuItem.Text = "16 Group Details"
        '
        'WakeUpCallReportToolStripMenuItem
        '
        Me.WakeUpCallReportToolStripMenuItem.Name = "WakeUpCallReportToolStripMenuItem"
        Me.WakeUpCallReportToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.WakeUpCallReportToolStripMenuItem.Text = "17 Wake-Up Call Report"
        '
        'LuxuryTaxExceptionToolStripMenuItem
        '
        Me.LuxuryTaxExceptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LuxuryTaxExcepmptionToolStripMenuItem, Me.ServiceTaxExcemptionToolStripMenuItem})
        Me.LuxuryTaxExceptionToolStripMenuItem.Name = "LuxuryTaxExceptionToolStripMenuItem"
        Me.LuxuryTaxExceptionToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.LuxuryTaxExceptionToolStripMenuItem.Text = "18 Luxury Tax / Service Tax  Excemption"
        '
        'LuxuryTaxExcepmptionToolStripMenuItem
        '
        Me.LuxuryTaxExcepmptionToolStripMenuItem.Name = "LuxuryTaxExcepmptionToolStripMenuItem"
        Me.LuxuryTaxExcepmptionToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.LuxuryTaxExcepmptionToolStripMenuItem.Text = "1 - Luxury Tax Excepmption"
        '
        'ServiceTaxExcemptionToolStripMenuItem
        '
        Me.ServiceTaxExcemptionToolStripMenuItem.Name = "ServiceTaxExcemptionToolStripMenuItem"
        Me.ServiceTaxExcemptionToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ServiceTaxExcemptionToolStripMenuItem.Text = "2 - Service Tax Excemption"
        '
        'CommissionMenuToolStripMenuItem
        '
        Me.CommissionMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommissionPaymentToolStripMenuItem, Me.CommissionReportsToolStripMenuItem, Me.OTACommssionMenuToolStripMenuItem})
        Me.CommissionMenuToolStripMenuItem.Name = "CommissionMenuToolStripMenuItem"
        Me.CommissionMenuToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.CommissionMenuToolStripMenuItem.Text = "19 Commission Menu"
        '
        'CommissionPaymentToolStripMenuItem
        '
        Me.CommissionPaymentToolStripMenuItem.Name = "CommissionPaymentToolStripMenuItem"
        Me.CommissionPaymentToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.CommissionPaymentToolStripMenuItem.Text = "1 - Commission Payment"
        '
        'CommissionReportsToolStripMenuItem
        '
        Me.CommissionReportsToolStripMenuItem.Name = "CommissionReportsToolStripMenuItem"
        Me.CommissionReportsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.CommissionReportsToolStripMenuItem.Text = "2 - Commission Details"
        '
        'OTACommssionMenuToolStripMenuItem
        '
        Me.OTACommssionMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditCommssionDetailsToolStripMenuItem})
        Me.OTACommssionMenuToolStripMenuItem.Name = "OTACommssionMenuToolStripMenuItem"
        Me.OTACommssionMenuToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.OTACommssionMenuToolStripMenuItem.Text = "3 - OTA Commssion Menu"
        '
        'EditCommssionDetailsToolStripMenuItem
        '
        Me.EditCommssionDetailsToolStripMenuItem.Name = "EditCommssionDetailsToolStripMenuItem"
        Me.EditCommssionDetailsToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.EditCommssionDetailsToolStripMenuItem.Text = "1. Edit OTA Commssion Details"
        '
        'CaptureWebCamPictureToolStripMenuItem
        '
        Me.CaptureWebCamPictureToolStripMenuItem.Name = "CaptureWebCamPictureToolStripMenuItem"
        Me.CaptureWebCamPictureToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.CaptureWebCamPictureToolStripMenuItem.Text = "20 Capture  WebCam Picture"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(282, 6)
        '
        'ShowPictureToolStripMenuItem
        '
        Me.ShowPictureToolStripMenuItem.Name = "ShowPictureToolStripMenuItem"
        Me.ShowPictureToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ShowPictureToolStripMenuItem.Text = "21 Show Picture"
        '
        'ChangeTheClientCmpanyToolStripMenuItem
        '
        Me.ChangeTheClientCmpanyToolStripMenuItem.Name = "ChangeTheClientCmpanyToolStripMenuItem"
        Me.ChangeTheClientCmpanyToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ChangeTheClientCmpanyToolStripMenuItem.Text = "22 Change the Client Company"
        '
        'AddServiceBillsToolStripMenuItem
        '
        Me.AddServiceBillsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ServiceARegularRateBillsToolStripMenuItem, Me.ServiceAFlexiRateBillingToolStripMenuItem, Me.ServiceBBillingToolStripMenuItem, Me.EditSTOPSERVICESettingToolStripMenuItem})
        Me.AddServiceBillsToolStripMenuItem.Name = "AddServiceBillsToolStripMenuItem"
        Me.AddServiceBillsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.AddServiceBillsToolStripMenuItem.Text = "23 Add Service Bills"
        '
        'ServiceARegularRateBillsToolStripMenuItem
        '
        Me.ServiceARegularRateBillsToolStripMenuItem.Name = "ServiceARegularRateBillsToolStripMenuItem"
        Me.ServiceARegularRateBillsToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ServiceARegularRateBillsToolStripMenuItem.Text = "1 Service A - Regular Rate Billing"
        '
        'ServiceAFlexiRateBillingToolStripMenuItem
        '
        Me.ServiceAFlexiRateBillingToolStripMenuItem.Name = "ServiceAFlexiRateBillingToolStripMenuItem"
        Me.ServiceAFlexiRateBillingToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ServiceAFlexiRateBillingToolStripMenuItem.Text = "2 Service A - Flexi Rate Billing"
        '
        'ServiceBBillingToolStripMenuItem
        '
        Me.ServiceBBillingToolStripMenuItem.Name = "ServiceBBillingToolStripMenuItem"
        Me.ServiceBBillingToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ServiceBBillingToolStripMenuItem.Text = "3 Service B - Billing"
        '
        'EditSTOPSERVICESettingToolStripMenuItem
        '
        Me.EditSTOPSERVICESettingToolStripMenuItem.Name = "EditSTOPSERVICESettingToolStripMenuItem"
        Me.EditSTOPSERVICESettingToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.EditSTOPSERVICESettingToolStripMenuItem.Text = "4 Edit 'STOP SERVICE BILLS' Setting"
        '
        'TSMChangeMKTMGR
        '
        Me.TSMChangeMKTMGR.Name = "TSMChangeMKTMGR"
        Me.TSMChangeMKTMGR.Size = New System.Drawing.Size(285, 22)
        Me.TSMChangeMKTMGR.Text = "24 Change the Marketing Manager"
        '
        'TSMNationality
        '
        Me.TSMNationality.Name = "TSMNationality"
        Me.TSMNationality.Size = New System.Drawing.Size(285, 22)
        Me.TSMNationality.Text = "25 Change Nationality"
        '
        'ReservationDetailsForThisEntryToolStripMenuItem
        '
        Me.ReservationDetailsForThisEntryToolStripMenuItem.Name = "ReservationDetailsForThisEntryToolStripMenuItem"
        Me.ReservationDetailsForThisEntryToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ReservationDetailsForThisEntryToolStripMenuItem.Text = "26 Reservation Details for this entry"
        '
        'ConvertThisGuestToREGULARGuestToolStripMenuItem
        '
        Me.ConvertThisGuestToREGULARGuestToolStripMenuItem.Name = "ConvertThisGuestToREGULARGuestToolStripMenuItem"
        Me.ConvertThisGuestToREGULARGuestToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ConvertThisGuestToREGULARGuestToolStripMenuItem.Text = "27 Convert this guest to REGULAR Guest"
        '
        'GuestLikesAndDislikesToolStripMenuItem
        '
        Me.GuestLikesAndDislikesToolStripMenuItem.Name = "GuestLikesAndDislikesToolStripMenuItem"
        Me.GuestLikesAndDislikesToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.GuestLikesAndDislikesToolStripMenuItem.Text = "28 Guest Likes and Dislikes"
        '
        'einvoicing
        '
        Me.einvoicing.Name = "einvoicing"
        Me.einvoicing.Size = New System.Drawing.Size(285, 22)
        Me.einvoicing.Text = "29 e-Invocing"
        '
        'EinvoiceDetailsToolStripMenuItem
        '
        Me.EinvoiceDetailsToolStripMenuItem.Name = "EinvoiceDetailsToolStripMenuItem"
        Me.EinvoiceDetailsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.EinvoiceDetailsToolStripMenuItem.Text = "30 e-invoice Failures"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.ItemSize = New System.Drawing.Size(130, 18)
        Me.TabControl1.Location = New System.Drawing.Point(0, 426)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(534, 188)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPage1.Controls.Add(Me.ButtonDefault)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(526, 162)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        '
        'ButtonDefault
        '
        Me.ButtonDefault.Location = New System.Drawing.Point(406, 134)
        Me.ButtonDefault.Name = "ButtonDefault"
        Me.ButtonDefault.Size = New System.Drawing.Size(116, 22)
        Me.ButtonDefault.TabIndex = 20
        Me.ButtonDefault.Text = "Set to Default"
        Me.ButtonDefault.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.RB_All)
        Me.GroupBox2.Controls.Add(Me.RB_Room)
        Me.GroupBox2.Controls.Add(Me.RB_GL)
        Me.GroupBox2.Controls.Add(Me.RB_DDCh)
        Me.GroupBox2.Controls.Add(Me.RB_CrCard)
        Me.GroupBox2.Controls.Add(Me.RB_Cash)
        Me.GroupBox2.Location = New System.Drawing.Point(337, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(186, 109)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mode of Payment"
        '
        'RB_All
        '
        Me.RB_All.Checked = True
        Me.RB_All.Location = New System.Drawing.Point(99, 76)
        Me.RB_All.Name = "RB_All"
        Me.RB_All.Size = New System.Drawing.Size(81, 18)
        Me.RB_All.TabIndex = 5
        Me.RB_All.TabStop = True
        Me.RB_All.Tag = "6"
        Me.RB_All.Text = "Show All"
        '
        'RB_Room
        '
        Me.RB_Room.Location = New System.Drawing.Point(99, 49)
        Me.RB_Room.Name = "RB_Room"
        Me.RB_Room.Size = New System.Drawing.Size(81, 18)
        Me.RB_Room.TabIndex = 4
        Me.RB_Room.Tag = "4"
        Me.RB_Room.Text = "Room A/c"
        '
        'RB_GL
        '
        Me.RB_GL.Location = New System.Drawing.Point(99, 22)
        Me.RB_GL.Name = "RB_GL"
        Me.RB_GL.Size = New System.Drawing.Size(81, 18)
        Me.RB_GL.TabIndex = 3
        Me.RB_GL.Tag = "2"
        Me.RB_GL.Text = "GL A/c"
        '
        'RB_DDCh
        '
        Me.RB_DDCh.Location = New System.Drawing.Point(12, 76)
        Me.RB_DDCh.Name = "RB_DDCh"
        Me.RB_DDCh.Size = New System.Drawing.Size(81, 18)
        Me.RB_DDCh.TabIndex = 2
        Me.RB_DDCh.Tag = "5"
        Me.RB_DDCh.Text = "DD/Cheque"
        '
        'RB_CrCard
        '
        Me.RB_CrCard.Location = New System.Drawing.Point(12, 49)
        Me.RB_CrCard.Name = "RB_CrCard"
        Me.RB_CrCard.Size = New System.Drawing.Size(81, 18)
        Me.RB_CrCard.TabIndex = 1
        Me.RB_CrCard.Tag = "3"
        Me.RB_CrCard.Text = "Cr.Card"
        '
        'RB_Cash
        '
        Me.RB_Cash.Location = New System.Drawing.Point(12, 22)
        Me.RB_Cash.Name = "RB_Cash"
        Me.RB_Cash.Size = New System.Drawing.Size(81, 18)
        Me.RB_Cash.TabIndex = 0
        Me.RB_Cash.Tag = "1"
        Me.RB_Cash.Text = "Cash"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.RB_CheckIn)
        Me.GroupBox1.Controls.Add(Me.RB_Chkout)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(168, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(163, 109)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button2)
        Me.GroupBox5.Controls.Add(Me.Button1)
        Me.GroupBox5.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox5.Location = New System.Drawing.Point(107, 52)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(33, 51)
        Me.GroupBox5.TabIndex = 18
        Me.GroupBox5.TabStop = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(122, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(15, 23)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = ">"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(15, 23)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "<"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "dd/MMM/yyyy"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(24, 21)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(99, 20)
        Me.DateTimePicker3.TabIndex = 16
        Me.DateTimePicker3.Tag = "12"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 52)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(45, 51)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(2, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "To"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd/MMM/yyyy"
        Me.DateTimePicker1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(29, 8)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(105, 20)
        Me.DateTimePicker1.TabIndex = 12
        Me.DateTimePicker1.Tag = "12"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "From"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd/MMM/yyyy"
        Me.DateTimePicker2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(29, 29)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(105, 20)
        Me.DateTimePicker2.TabIndex = 13
        Me.DateTimePicker2.Tag = "13"
        '
        'RB_CheckIn
        '
        Me.RB_CheckIn.Location = New System.Drawing.Point(16, 31)
        Me.RB_CheckIn.Name = "RB_CheckIn"
        Me.RB_CheckIn.Size = New System.Drawing.Size(123, 18)
        Me.RB_CheckIn.TabIndex = 9
        Me.RB_CheckIn.Tag = "5"
        Me.RB_CheckIn.Text = "Check-In Datewise"
        '
        'RB_Chkout
        '
        Me.RB_Chkout.Checked = True
        Me.RB_Chkout.Location = New System.Drawing.Point(16, 12)
        Me.RB_Chkout.Name = "RB_Chkout"
        Me.RB_Chkout.Size = New System.Drawing.Size(129, 18)
        Me.RB_Chkout.TabIndex = 8
        Me.RB_Chkout.TabStop = True
        Me.RB_Chkout.Tag = "4"
        Me.RB_Chkout.Text = "Check-Out Datewise"
        Me.RB_Chkout.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gold
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 109)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Select Period"
        '
        'RadioButton3
        '
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(27, 73)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton3.TabIndex = 15
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "3"
        Me.RadioButton3.Text = "Particular Date"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(27, 48)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton2.TabIndex = 14
        Me.RadioButton2.Tag = "2"
        Me.RadioButton2.Text = "Selected Period"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(27, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton1.TabIndex = 13
        Me.RadioButton1.Tag = "1"
        Me.RadioButton1.Text = "All Entries"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.OliveDrab
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.ButtonSearch)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(526, 162)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Search By String"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Gold
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(359, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(161, 42)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "The Search will be done as per " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the date and mode settings " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the First <TAB>"
        '
        'ButtonSearch
        '
        Me.ButtonSearch.Location = New System.Drawing.Point(362, 102)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSearch.TabIndex = 15
        Me.ButtonSearch.Text = "&Search"
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(46, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(245, 53)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Enter Any string which you think embedded in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the name or address lines of the guest " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(even the te" & _
            "lephone number,email etc)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and then click the <Search> Button"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(49, 102)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(306, 20)
        Me.TextBox1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Yellow
        Me.TabPage3.Controls.Add(Me.ComboBoxFY)
        Me.TabPage3.Controls.Add(Me.ButtonSearch1)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.TextBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(526, 162)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Search By Bill Number"
        '
        'ComboBoxFY
        '
        Me.ComboBoxFY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxFY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFY.Location = New System.Drawing.Point(66, 77)
        Me.ComboBoxFY.Name = "ComboBoxFY"
        Me.ComboBoxFY.Size = New System.Drawing.Size(233, 22)
        Me.ComboBoxFY.TabIndex = 20
        '
        'ButtonSearch1
        '
        Me.ButtonSearch1.Location = New System.Drawing.Point(411, 76)
        Me.ButtonSearch1.Name = "ButtonSearch1"
        Me.ButtonSearch1.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSearch1.TabIndex = 2
        Me.ButtonSearch1.Text = "&Search"
        Me.ButtonSearch1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(55, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(211, 14)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Enter Bill Number and Press Search button"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(305, 77)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(540, 442)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 14)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Select the Company"
        '
        'Check7
        '
        Me.Check7.AutoSize = True
        Me.Check7.Location = New System.Drawing.Point(540, 489)
        Me.Check7.Name = "Check7"
        Me.Check7.Size = New System.Drawing.Size(100, 18)
        Me.Check7.TabIndex = 6
        Me.Check7.Text = "Complementary"
        Me.Check7.UseVisualStyleBackColor = True
        '
        'Check6
        '
        Me.Check6.AutoSize = True
        Me.Check6.Location = New System.Drawing.Point(691, 489)
        Me.Check6.Name = "Check6"
        Me.Check6.Size = New System.Drawing.Size(46, 18)
        Me.Check6.TabIndex = 7
        Me.Check6.Text = "Split"
        Me.Check6.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(540, 458)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(233, 22)
        Me.ComboBox1.TabIndex = 8
        '
        'LabelTotalCount
        '
        Me.LabelTotalCount.AutoSize = True
        Me.LabelTotalCount.Location = New System.Drawing.Point(900, 491)
        Me.LabelTotalCount.Name = "LabelTotalCount"
        Me.LabelTotalCount.Size = New System.Drawing.Size(0, 14)
        Me.LabelTotalCount.TabIndex = 9
        '
        'ButtonCRCardList
        '
        Me.ButtonCRCardList.Location = New System.Drawing.Point(882, 443)
        Me.ButtonCRCardList.Name = "ButtonCRCardList"
        Me.ButtonCRCardList.Size = New System.Drawing.Size(123, 24)
        Me.ButtonCRCardList.TabIndex = 10
        Me.ButtonCRCardList.Text = "&Credit Card Hold List"
        Me.ButtonCRCardList.UseVisualStyleBackColor = True
        '
        'ButtonCompanyWise
        '
        Me.ButtonCompanyWise.Location = New System.Drawing.Point(882, 467)
        Me.ButtonCompanyWise.Name = "ButtonCompanyWise"
        Me.ButtonCompanyWise.Size = New System.Drawing.Size(123, 24)
        Me.ButtonCompanyWise.TabIndex = 11
        Me.ButtonCompanyWise.Text = "&Company Wise Report"
        Me.ButtonCompanyWise.UseVisualStyleBackColor = True
        '
        'ButtonFoodPlanReport
        '
        Me.ButtonFoodPlanReport.Location = New System.Drawing.Point(882, 491)
        Me.ButtonFoodPlanReport.Name = "ButtonFoodPlanReport"
        Me.ButtonFoodPlanReport.Size = New System.Drawing.Size(123, 24)
        Me.ButtonFoodPlanReport.TabIndex = 12
        Me.ButtonFoodPlanReport.Text = "&Food Plan Report"
        Me.ButtonFoodPlanReport.UseVisualStyleBackColor = True
        '
        'ButtonRevenue3
        '
        Me.ButtonRevenue3.Location = New System.Drawing.Point(882, 516)
        Me.ButtonRevenue3.Name = "ButtonRevenue3"
        Me.ButtonRevenue3.Size = New System.Drawing.Size(123, 24)
        Me.ButtonRevenue3.TabIndex = 13
        Me.ButtonRevenue3.Text = "&Revenue Report 3"
        Me.ButtonRevenue3.UseVisualStyleBackColor = True
        '
        'ButtonBills2
        '
        Me.ButtonBills2.Location = New System.Drawing.Point(882, 552)
        Me.ButtonBills2.Name = "ButtonBills2"
        Me.ButtonBills2.Size = New System.Drawing.Size(123, 24)
        Me.ButtonBills2.TabIndex = 14
        Me.ButtonBills2.Text = "&Bills 2"
        Me.ButtonBills2.UseVisualStyleBackColor = True
        '
        'CBDisplayImage
        '
        Me.CBDisplayImage.AutoSize = True
        Me.CBDisplayImage.Location = New System.Drawing.Point(777, 430)
        Me.CBDisplayImage.Name = "CBDisplayImage"
        Me.CBDisplayImage.Size = New System.Drawing.Size(92, 18)
        Me.CBDisplayImage.TabIndex = 16
        Me.CBDisplayImage.Tag = "12"
        Me.CBDisplayImage.Text = "Display Image"
        Me.ToolTip1.SetToolTip(Me.CBDisplayImage, "Enabling Picture Display may" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "reduce the speed of scrolling" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "between Records" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CBDisplayImage.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 7000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "DalvaRen-Register Browsing"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(777, 448)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(99, 113)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Enabling Picture Display may" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "reduce the speed of scrolling " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "between Records in the Table.")
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(903, 422)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 20)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(540, 523)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(159, 18)
        Me.CheckBox1.TabIndex = 18
        Me.CheckBox1.Text = "Filter By Marketing Manager"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CBMktMgr
        '
        Me.CBMktMgr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBMktMgr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBMktMgr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBMktMgr.Location = New System.Drawing.Point(540, 542)
        Me.CBMktMgr.Name = "CBMktMgr"
        Me.CBMktMgr.Size = New System.Drawing.Size(233, 22)
        Me.CBMktMgr.TabIndex = 19
        Me.CBMktMgr.Visible = False
        '
        'LabelNett
        '
        Me.LabelNett.AutoSize = True
        Me.LabelNett.Location = New System.Drawing.Point(537, 586)
        Me.LabelNett.Name = "LabelNett"
        Me.LabelNett.Size = New System.Drawing.Size(67, 14)
        Me.LabelNett.TabIndex = 21
        Me.LabelNett.Text = "bbbbbbbbbb"
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(691, 572)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(102, 40)
        Me.Button3.TabIndex = 20
        Me.Button3.Text = "&Print"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ButtonRetrieve
        '
        Me.ButtonRetrieve.Image = CType(resources.GetObject("ButtonRetrieve.Image"), System.Drawing.Image)
        Me.ButtonRetrieve.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonRetrieve.Location = New System.Drawing.Point(798, 573)
        Me.ButtonRetrieve.Name = "ButtonRetrieve"
        Me.ButtonRetrieve.Size = New System.Drawing.Size(102, 40)
        Me.ButtonRetrieve.TabIndex = 3
        Me.ButtonRetrieve.Text = "&Retrieve"
        Me.ButtonRetrieve.UseVisualStyleBackColor = True
        AddHandler Me.ButtonRetrieve.Click, AddressOf Me.ButtonRetrieve_Click_1
        '
        'ButtonClose
        '
        Me.ButtonClose.Image = CType(resources.GetObject("ButtonClose.Image"), System.Drawing.Image)
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonClose.Location = New System.Drawing.Point(903, 573)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(102, 40)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Exit"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'CB_Billnowise
        '
        Me.CB_Billnowise.AutoSize = True
        Me.CB_Billnowise.Location = New System.Drawing.Point(692, 618)
        Me.CB_Billnowise.Name = "CB_Billnowise"
        Me.CB_Billnowise.Size = New System.Drawing.Size(77, 18)
        Me.CB_Billnowise.TabIndex = 22
        Me.CB_Billnowise.Text = "B.No-wise"
        Me.CB_Billnowise.UseVisualStyleBackColor = True
        '
        'Frm_Browse
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1016, 749)
        Me.ControlBox = False
        Me.Controls.Add(Me.CB_Billnowise)
        Me.Controls.Add(Me.LabelNett)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CBMktMgr)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CBDisplayImage)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ButtonBills2)
        Me.Controls.Add(Me.ButtonRevenue3)
        Me.Controls.Add(Me.ButtonFoodPlanReport)
        Me.Controls.Add(Me.ButtonCompanyWise)
        Me.Controls.Add(Me.LabelTotalCount)
        Me.Controls.Add(Me.ButtonCRCardList)
        Me.Controls.Add(Me.Check6)
        Me.Controls.Add(Me.Check7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonRetrieve)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Browse"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Register Browsing"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
