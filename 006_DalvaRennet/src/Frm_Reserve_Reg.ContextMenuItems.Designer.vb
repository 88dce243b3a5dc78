Partial Class Frm_Reserve_Reg
    Inherits System.Windows.Forms.Form

    Friend WithEvents ConfirmTentativeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditNameAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CrcardHoldEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CrcardholdlistToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ChangeTAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkArrivedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActiveDPNetPeriod As JalroDex.ActiveDPNet
    Friend WithEvents ComboBoxTA As System.Windows.Forms.ComboBox
    Friend WithEvents ActiveDPNetTA As JalroDex.ActiveDPNet
    Friend WithEvents TbNumberGuestName As JalroDex.TBNUmber
    Friend WithEvents ActiveDPNetGuestName As JalroDex.ActiveDPNet
    Friend WithEvents ButtonDefault As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMktMGR As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TbNumber1 As JalroDex.TBNUmber
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListOfNoShowChargesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MAkeNoShowChargesDebitNoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RBOnlineInet As System.Windows.Forms.RadioButton
    Friend WithEvents RBPublicINet As System.Windows.Forms.RadioButton
    Friend WithEvents RefundOfAdvanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefundDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMS20_1_SMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMS_20_2_Email As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelBlocked As System.Windows.Forms.Label
    Friend WithEvents RBInHouseInet As System.Windows.Forms.RadioButton
    Friend WithEvents TSM_OTACommisionEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents TMS_20_3_SMS1 As System.Windows.Forms.ToolStripMenuItem

    Public Sub New()
        InitializeComponent()
        Me.DoubleBuffered = True
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub

End Class
