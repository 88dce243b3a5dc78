Partial Class Frm_SelectKit
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TBChannelOpening As System.Windows.Forms.TabPage
    Friend WithEvents TBShName As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBChannelName As JalroDex.TBNUmber
    Friend WithEvents TBOutletOpening As System.Windows.Forms.TabPage
    Friend WithEvents TBChannelEdit As System.Windows.Forms.TabPage
    Friend WithEvents TBOutletEdit As System.Windows.Forms.TabPage
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBSCAfterDiscount As System.Windows.Forms.RadioButton
    Friend WithEvents RBSCBeforeDiscount As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBSTAfterDiscount As System.Windows.Forms.RadioButton
    Friend WithEvents RBSTBeforeDiscount As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxFreeFoodNotVouched As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSCwithHotelBill As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxThroCo1 As Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLT As Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPriceInclTax As Windows.Forms.CheckBox
    Friend WithEvents ComboBoxChannel As Windows.Forms.ComboBox
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents TBOutletName As JalroDex.TBNUmber
    Friend WithEvents ButtonAddOutlet As Windows.Forms.Button
    Friend WithEvents ComboBoxChannelEdit As Windows.Forms.ComboBox
    Friend WithEvents TBChannelNEWName As JalroDex.TBNUmber
    Friend WithEvents ButtonUpdateChChange As Windows.Forms.Button
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents GroupBox3 As Windows.Forms.GroupBox
    Friend WithEvents CheckBoxDDLY As Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRS As Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTable As Windows.Forms.CheckBox
    Friend WithEvents TBSC As JalroDex.TBNUmber
    Friend WithEvents Label11 As Windows.Forms.Label
End Class
