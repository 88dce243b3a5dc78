''' <summary>
''' Lists each guest who has a room, one grid row per guest in room order, with what they owe.
''' FillGrid reads each guest's room dues, kitchen and phone bills and advances in one query. It
''' adds a room charge built from ChkOut1by1 and GetDayTaxes for the picked date and basis, and
''' shows the total balance under the grid. Load fills the basis combo and the date before the first
''' fill, and Refresh rebuilds the grid with the current choices.
''' </summary>
Public Class Frm_GuestDues2
    Dim Started As Boolean

    Private Sub Frm_GuestDues2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Add("12 Noon Basis")
        ComboBox1.Items.Add("24 Hours Basis")
        ComboBox1.SelectedIndex = 0
        DateTimePicker1.Value = Now
        Started = True
        FillGrid()
    End Sub

    Public Sub FillGrid()
        ' Started is set only at the end of Load, so FillGrid does nothing until the basis combo
        ' and the date picker hold their start values.
        If Not Started Then Exit Sub
        Dim DS As New DataSet
        Dim DT As New DataTable
        DT.Columns.Add("Room")
        DT.Columns.Add("Guest")
        DT.Columns.Add("Check In", GetType(Date))
        DT.Columns.Add("Room Charges", GetType(Decimal))
        DT.Columns.Add("Room Dues", GetType(Decimal))
        DT.Columns.Add("Bills on Room", GetType(Decimal))
        DT.Columns.Add("Advance", GetType(Decimal))
        DT.Columns.Add("Balance", GetType(Decimal))
        CODateGuestDue2 = DateTimePicker1.Value
        ' bills adds kitchen and phone charges whose split is not F or C. Each subquery sum is
        ' wrapped in isnull, so a guest with no rows gets 0 instead of null.
        ExecuteSQLDs(DS, "select room.rnoa,guest.gno,guest.name,guest.ci_date,dues=isnull((select sum(amount) from roomdues where roomdues.gno=guest.gno),0),bills=isnull((select sum(qtyrate+tax+scamt+roamt) from kit_room1 where kit_room1.gno=guest.gno and split not in ('F','C')),0)+isnull((select sum(amt) from ph_room1 where ph_room1.gno=guest.gno and split not in ('F','C')),0),adv=isnull((select sum(amount) from advance where advance.gno=guest.gno),0) from guest join room on room.gno=guest.gno order by room.rno", "g", 10000000, 0, "org")
        For Each R As DataRow In DS.Tables("g").Rows
            Dim Amt As Decimal = 0
            ' The third argument is the basis: index 0 is the 12 noon item and 1 is the 24 hours
            ' item.
            Dim Arr As Object = ChkOut1by1(R("gno"), 3, ComboBox1.SelectedIndex)
            If Not IsNothing(Arr) Then
                ' The loop stops one short of the upper bound, so the last slot of Arr is never
                ' summed. Each day adds slots 1, 2, 4 and 15, takes off slot 7 and adds the four
                ' GetDayTaxes values.
                For I As Integer = 0 To Arr.GetUpperBound(0) - 1
                    If Not IsNothing(Arr(I)) Then
                        Dim Taxes As Decimal() = GetDayTaxes(R("gno"), Arr(I))
                        Amt += Val(GiveNull(Arr(I)(1), 0, 0)) + Val(GiveNull(Arr(I)(2), 0, 0)) + Val(GiveNull(Arr(I)(4), 0, 0)) + Val(GiveNull(Arr(I)(15), 0, 0)) - Val(GiveNull(Arr(I)(7), 0, 0)) + Taxes(0) + Taxes(1) + Taxes(2) + Taxes(3)
                    End If
                Next
            End If
            ' Balance is room charges plus dues plus bills less advance, e.g. 2000 + 500 + 300 -
            ' 1000 = 1800.
            DT.Rows.Add(Trim(R("rnoa")), Trim(GiveNull(R("name"), "", 0)), R("ci_date"), Amt, R("dues"), R("bills"), R("adv"), Amt + R("dues") + R("bills") - R("adv"))
        Next
        DGV1.DataSource = DT
        ' Compute returns DBNull when the table has no rows, so GiveNull gets 0 as its fallback
        ' before formatting.
        LabelTotal.Text = "Total Balance " & Format(GiveNull(DT.Compute("sum(Balance)", ""), 0, 0), "#0.00")
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        FillGrid()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_GuestDues2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
