Partial Class Frm_Billing2E
    Inherits System.Windows.Forms.Form


    Friend WithEvents TBSplDiscount As JalroDex.TBNUmber
    Friend WithEvents TBMOP As JalroDex.TBNUmber
    Friend WithEvents TBAdvance As JalroDex.TBNUmber
    Friend WithEvents TBChild As JalroDex.TBNUmber
    Friend WithEvents TBFemale As JalroDex.TBNUmber
    Friend WithEvents TBMale As JalroDex.TBNUmber
    Friend WithEvents TBEno As JalroDex.TBNUmber

    Friend WithEvents TBRNo As JalroDex.TBNUmber
    Friend WithEvents TBBNo As JalroDex.TBNUmber
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBCity As JalroDex.TBNUmber
    Friend WithEvents TBAdd3 As JalroDex.TBNUmber
    Friend WithEvents TBAdd2 As JalroDex.TBNUmber
    Friend WithEvents TBAdd1 As JalroDex.TBNUmber
    Friend WithEvents TBName As JalroDex.TBNUmber
    Friend WithEvents ComboBoxAddress As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonInsert As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonNew As System.Windows.Forms.Button
    Friend WithEvents TBItem10 As JalroDex.TBNUmber
    Friend WithEvents TBItem8 As JalroDex.TBNUmber
    Friend WithEvents TBItem7 As JalroDex.TBNUmber
    Friend WithEvents TBItem6 As JalroDex.TBNUmber
    Friend WithEvents TBItem5 As JalroDex.TBNUmber
    Friend WithEvents TBItem4 As JalroDex.TBNUmber
    Friend WithEvents TBItem3 As JalroDex.TBNUmber
    Friend WithEvents TBItem2 As JalroDex.TBNUmber
    Friend WithEvents TBItem1 As JalroDex.TBNUmber
    Friend WithEvents TBSC As JalroDex.TBNUmber
    Friend WithEvents TBLT As JalroDex.TBNUmber
    Friend WithEvents TBDiscount As JalroDex.TBNUmber
End Class
