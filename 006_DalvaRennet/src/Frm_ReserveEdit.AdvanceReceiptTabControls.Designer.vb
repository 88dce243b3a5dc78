Imports JalroDex

Partial Class Frm_ReserveEdit
    Inherits System.Windows.Forms.Form

    Friend WithEvents TBFood As TBNUmber
    Friend WithEvents TbNumberSC As TBNUmber
    Friend WithEvents TbNumberDiscount As TBNUmber
    Friend WithEvents TbNumberRent2 As TBNUmber
    Friend WithEvents TbNumberRent1 As TBNUmber
    Friend WithEvents TbNumberNOR As TBNUmber
    Friend WithEvents ComboBoxFoodPlan As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxRoomType As System.Windows.Forms.ComboBox
    Friend WithEvents Button3Next As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button4Next As System.Windows.Forms.Button
    Friend WithEvents TbNumberMemo As TBNUmber
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents DTTent As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Chk_Tent As System.Windows.Forms.CheckBox
    Friend WithEvents TabControlAdvance As System.Windows.Forms.TabControl
    Friend WithEvents TabPageAdvance As System.Windows.Forms.TabPage
    Friend WithEvents TabControlAdvanceMode As System.Windows.Forms.TabControl
    Friend WithEvents TabPageCash As System.Windows.Forms.TabPage
    Friend WithEvents TabPageCrCard As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDDCH As System.Windows.Forms.TabPage
    Friend WithEvents TabPageGLAC As System.Windows.Forms.TabPage
    Friend WithEvents TabPageCrcardHold As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents GridBlock As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdateR As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TbNumberAdvance As TBNUmber
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents CrCardHolder As TBNUmber
    Friend WithEvents CrCardType As System.Windows.Forms.ComboBox
    Friend WithEvents CrCardNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TbDrawer As TBNUmber
End Class
