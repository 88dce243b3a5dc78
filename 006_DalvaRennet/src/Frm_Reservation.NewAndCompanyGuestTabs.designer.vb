Partial Class Frm_Reservation
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageName As System.Windows.Forms.TabPage
    Friend WithEvents TabPageArrival As System.Windows.Forms.TabPage
    Friend WithEvents TabPageNoofRooms As System.Windows.Forms.TabPage
    Friend WithEvents TabPageAdvanceReceipt As System.Windows.Forms.TabPage
    Friend WithEvents TabPageRoomBlock As System.Windows.Forms.TabPage
    Friend WithEvents Button1Next As System.Windows.Forms.Button
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageNewGuest As System.Windows.Forms.TabPage
    Friend WithEvents TbNumberNGName As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxNGAddress As System.Windows.Forms.ComboBox
    Friend WithEvents TabPageRegularGuest As System.Windows.Forms.TabPage
    Friend WithEvents TabPageCompanyGuest As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TbNumberNGEMail As JalroDex.TBNUmber
    Friend WithEvents TbNumberNGFax As JalroDex.TBNUmber
    Friend WithEvents TbNumberNGPhone As JalroDex.TBNUmber
    Friend WithEvents TbNumberNGPIN As JalroDex.TBNUmber
    Friend WithEvents TbNumberNGCity As JalroDex.TBNUmber
    Friend WithEvents TbNumberNGadd3 As JalroDex.TBNUmber
    Friend WithEvents TbNumberNGAdd2 As JalroDex.TBNUmber
    Friend WithEvents TbNumberNGAdd1 As JalroDex.TBNUmber
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCGCompanyName As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TbNumberCGEmail As JalroDex.TBNUmber
    Friend WithEvents TbNumberCGFax As JalroDex.TBNUmber
    Friend WithEvents TbNumberCGPhone As JalroDex.TBNUmber
    Friend WithEvents TbNumberCGPin As JalroDex.TBNUmber
    Friend WithEvents TbNumberCGCity As JalroDex.TBNUmber
    Friend WithEvents TbNumberCGAdd3 As JalroDex.TBNUmber
    Friend WithEvents TbNumberCGAdd2 As JalroDex.TBNUmber
    Friend WithEvents TbNumberCGAdd1 As JalroDex.TBNUmber
    Friend WithEvents TbNumberCGName As JalroDex.TBNUmber
    Friend WithEvents Label18 As System.Windows.Forms.Label

End Class
