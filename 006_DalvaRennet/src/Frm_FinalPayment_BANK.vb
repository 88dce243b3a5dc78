' Recalculates a company row after the advance dialog is used. It totals the guest's advances for
' the current company and split before and after the modal dialog, applies the change to column 6
' of Co_Array, then refreshes the arrays and the list when the grid row has a first-column value.
Option Compare Text
Partial Public Class Frm_FinalPayment
    Inherits System.Windows.Forms.Form


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim newAmt As Decimal
        Dim amt As Decimal
        Dim CMD As String
        Dim RSt As DataRow
        CMD = "select sum(isnull(amount,0)) amt from advance " &
          "where gno=" & G_CO_GNo & " and company=" & m_CO & " and " &
          "split ='" & Replace(CStr(G_ADV_SPLIT), "'", "''") & "'"
        RSt = GetDR(CMD, 0, 1000000)
        amt = GiveNull(RSt("AMT"), 0, 0)
        Frm_Advance.ShowDialog()
        ' The same total is read again once the modal dialog closes, so the difference covers only
        ' what was changed inside it.
        CMD = "select sum(isnull(amount,0)) amt from advance " &
          "where gno=" & G_CO_GNo & " and company=" & m_CO & " and " &
          "split ='" & Replace(CStr(G_ADV_SPLIT), "'", "''") & "'"
        RSt = GetDR(CMD, 0, 1000000)
        newAmt = GiveNull(RSt("AMT"), 0, 0)
        ' Old total minus new: 500 before and 700 after lowers column 6 by 200, while removing
        ' advances raises it.
        Co_Array(G_ADV_CO, 6) = Co_Array(G_ADV_CO, 6) + amt - newAmt
        UPDTARRAY()
        Cur_ROW = G_ADV_CO
        If Trim(Givenothing(GridMOP(0, Cur_ROW).Value, "").ToString) = "" Then Exit Sub
        m_CO = Co_Array(Cur_ROW, 0)
        LVFILL()
        GETARRAY()
    End Sub

    Private Sub GridMOP_CellContentClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridMOP.CellContentClick

    End Sub
End Class
