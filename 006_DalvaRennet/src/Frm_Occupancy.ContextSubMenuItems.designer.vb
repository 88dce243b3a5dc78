Partial Class Frm_Occupancy
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GuestCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OneTmeCardONITYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonPrintOld As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TSMGuestServiceBillsDue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaptureWebCamPhotoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowPhotoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendSMSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendLoginMessageTo24OnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuestCardIssueCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearCardContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AEditSTOPSERVICEBILLSSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ComboBoxRoomSection As System.Windows.Forms.ComboBox
    Friend WithEvents BGuestsLikesAndDislikesOrAnyInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonGuestCount As System.Windows.Forms.Button
    Friend WithEvents DEditCommissionDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelAvailable As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents BTNCoDue As System.Windows.Forms.Button
    Friend WithEvents BTNPrintDMP As System.Windows.Forms.Button
    Friend WithEvents BTNHKReport As System.Windows.Forms.Button
    Friend WithEvents Btn_Exit As System.Windows.Forms.Button
End Class
