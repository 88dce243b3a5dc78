' Matches the current row of Frm_VPost_New's Grid1 against an open voucher of the same account.
' Load lists vouchers with the grid's company, account and asset type that have a nonzero balance
' and are dated on or before DateTimePicker1. OK copies the chosen entry's number, date, details
' and balance into the grid row. Button3 instead marks the row as an advance entry with zero
' references. Both set "already" to "Y", move the grid to column 4 of that row and close.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_Bill2BillNew
    ''' <summary>
    ''' The open vouchers, oldest first; the ListView items follow its row order.
    ''' </summary>
    Dim DT As DataTable

    Private Sub Frm_Bill2BillNew_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Bill2BillNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ListViewSubGL.Columns.Add("Entry No", 80, HorizontalAlignment.Left)
        ListViewSubGL.Columns.Add("Txn.Date", 80, HorizontalAlignment.Left)
        ListViewSubGL.Columns.Add("Balance", 80, HorizontalAlignment.Right)
        ListViewSubGL.Columns.Add("Amount", 80, HorizontalAlignment.Right)
        ListViewSubGL.Columns.Add("Details", 360, HorizontalAlignment.Left)
        With Frm_VPost_New
            ' datediff(d,txndt,@txndt) >= 0 keeps vouchers dated up to and including the picker's
            ' date. The account and asset type are read from Grid1's current row, so that row must
            ' exist when this form opens.
            DT = Frm_Ledger.GetTable("select txndt,partic,amt amount,totamt_balance balance,txnno from vouchers where company=@company and actnum=@actnum and amttyp=@asset and totamt_balance <> 0 and datediff(d,txndt,@txndt) >= 0 order by txndt", _
                New SqlParameter("@company", .m_Company), New SqlParameter("@actnum", Val(.Grid1.CurrentRow.Cells("cgp_actno").Value)), _
                New SqlParameter("@asset", GiveNull(.Grid1.CurrentRow.Cells("asset").Value, "", 0).ToString), New SqlParameter("@txndt", .DateTimePicker1.Value.Date))
        End With
        For i As Integer = 0 To DT.Rows.Count - 1
            ' The item text is txnno. The subitems follow the column order: 1 is the date, 2 the
            ' balance, 3 the amount and 4 the details. ButtonOK reads them by these indexes.
            With ListViewSubGL.Items.Add(DT.Rows(i).Item("txnno").ToString)
                .SubItems.Add(FormatDate(DT.Rows(i).Item("txndt"), "dd/MM/yy"))
                .SubItems.Add(Format(DT.Rows(i).Item("balance"), "#0.00"))
                .SubItems.Add(Format(DT.Rows(i).Item("amount"), "#0.00"))
                .SubItems.Add(GiveNull(DT.Rows(i).Item("partic"), "", 0).ToString)
            End With
        Next
        If ListViewSubGL.Items.Count > 0 Then ListViewSubGL.Items(0).Selected = True
        Me.ActiveControl = ListViewSubGL
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If ListViewSubGL.SelectedItems.Count = 0 Then
            MsgBox("Please select any one of the entries")
            Exit Sub
        End If
        With Frm_VPost_New.Grid1
            ' The entry number goes into both fdrsno and rtxnno.
            .CurrentRow.Cells("fdrsno").Value = ListViewSubGL.SelectedItems(0).Text
            .CurrentRow.Cells("rtxnno").Value = ListViewSubGL.SelectedItems(0).Text
            .CurrentRow.Cells("narration").Value = "Bill dt." & ListViewSubGL.SelectedItems(0).SubItems(1).Text & " " & ListViewSubGL.SelectedItems(0).SubItems(4).Text
            ' The amount filled is the remaining balance, not the original amount; a voucher of
            ' 5000 with 2000 left fills 2000.
            .CurrentRow.Cells("amount").Value = ListViewSubGL.SelectedItems(0).SubItems(2).Text
            .CurrentRow.Cells("already").Value = "Y"
            ' Column 4 is fixed by position, not by name.
            .CurrentCell = .Item(4, .CurrentRow.Index)
        End With
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        With Frm_VPost_New.Grid1
            .CurrentRow.Cells("narration").Value = "Advance Entry"
            .CurrentRow.Cells("fdrsno").Value = 0
            .CurrentRow.Cells("rtxnno").Value = 0
            .CurrentRow.Cells("already").Value = "Y"
            .CurrentCell = .Item(4, .CurrentRow.Index)
        End With
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

    Private Sub ListViewSubGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListViewSubGL.KeyDown
        ' Enter reuses the OK handler, which ignores its arguments.
        If e.KeyCode = Keys.Enter Then ButtonOK_Click(sender, e)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
