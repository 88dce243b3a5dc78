Partial Public Class Frm_BillModify4
    Sub FillModifiedRent()
        LabelModifiedamt.Text = Format(Val(LabelNettRent.Text) - Val(TBDiscAmt.Text) + Val(TBLTAmt.Text) + Val(TbSCAmt.Text) + Val(TBFood.Text) + Val(TBExtraBED.Text), "#0.00")
        LabelRentDiff.Text = Format(Val(LabelModifiedamt.Text) - Val(LabelLineAmt.Text), "#0.00")
    End Sub
End Class
