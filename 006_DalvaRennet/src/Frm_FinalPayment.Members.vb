Option Compare Text

Partial Public Class Frm_FinalPayment
    Function mopdetails(ByVal Mop As Object) As String
        Select Case CInt(GiveNull(Mop, 0, 1))
            Case 1
                Return (CrcardType.Text.Trim & " " & CrCardNum.Text.Trim & " " & CrCardHolder.Text.Trim).Trim
            Case 2
                Return (TbChqNo.Text.Trim & " " & TbChqBank.Text.Trim & " " & TbChqDrawer.Text.Trim).Trim
            Case 3
                Return TBGL.Text.Trim
            Case 4
                Return ComboBoxRno.Text.Trim
        End Select
        Return ""
    End Function

    Sub GETARRAY()
        TabControl1.SelectedIndex = CInt(GiveNull(Co_Array(Cur_ROW, 2), 0, 1))
        If Co_Array(Cur_ROW, 2) = 1 Then
            CrCardHolder.Text = Co_Array(Cur_ROW, 3)
            CrCardNum.Text = Co_Array(Cur_ROW, 4)
            CrcardType.Text = Co_Array(Cur_ROW, 5)
        ElseIf Co_Array(Cur_ROW, 2) = 2 Then
            TbChqDrawer.Text = Co_Array(Cur_ROW, 3)
            TbChqNo.Text = Co_Array(Cur_ROW, 4)
            TbChqBank.Text = Co_Array(Cur_ROW, 5)
        End If
        TBEXFood.Text = Format(Val(GiveNull(Co_Array(Cur_ROW, 11), 0)), "#0.00")
        TBSplDiscount.Text = Format(Val(GiveNull(Co_Array(Cur_ROW, 10), 0)), "#0.00")
        TBSplDiscReason.Text = GiveNull(Co_Array(Cur_ROW, 13), "")
        TBSplDiscAuth.Text = GiveNull(Co_Array(Cur_ROW, 14), "")
        LabelFinalAmt.Text = Givenothing(GridMOP(2, Cur_ROW).Value, "")
    End Sub

    Sub UPDTARRAY()
        GridMOP(2, Cur_ROW).Value = Format((Val(Co_Array(Cur_ROW, 6)) + Val(Co_Array(Cur_ROW, 11))) - Val(Co_Array(Cur_ROW, 10)), "#0.00")
        GridMOP(3, Cur_ROW).Value = MOPF(Co_Array(Cur_ROW, 2), IIf(Cur_ROW = 0, "Y", "N"))
        GridMOP(4, Cur_ROW).Value = mopdetails(Co_Array(Cur_ROW, 2))
    End Sub

    Sub LVFILL()
        For I As Integer = 0 To GridMOP.Rows.Count - 1
            GridMOP.Rows(I).Selected = (I = Cur_ROW)
        Next
    End Sub
End Class
