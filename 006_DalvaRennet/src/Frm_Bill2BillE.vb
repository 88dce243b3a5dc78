' Lets the user pick an outstanding voucher entry for the account in the current row of
' Frm_VCH_Edit's grid and copies its entry number, balance and details back into that row. Loading
' reads the company, year and account from the editor, then refresh fills the list from the
' vouchers table. OK, the Enter key, or the advance button writes into the editor's current row
' and closes this form, so that row must stay current while the form is open. Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text

Public Class Frm_Bill2BillE
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    Dim M_Actnum As Integer
    Private Sub Frm_Bill2BillE_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Bill2BillE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These values must be set before the refresh call below, because its queries use them.
        m_Company = Frm_VCH_Edit.m_Company
        m_Fy = Frm_VCH_Edit.m_FY
        M_Actnum = Frm_VCH_Edit.Grid1.CurrentRow.Cells("actnum").Value
        ButtonRefresh_Click(sender, e)
        ListViewSubGL.Focus()
    End Sub
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
        ' The Left keystroke goes to whichever window has focus once this form has closed.
        SendKeys.Send("{left}")
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        ListViewSubGL.Items.Clear()
        Dim M_Asset As String
        ' If no glprimld row matches, M_Asset stays Nothing and concatenates as an empty string,
        ' so the amttyp filter matches only an empty type.
        Dim DR As DataRow = ModuleJALLELIN.GetDR("select * from glprimld where company=" & m_Company & " and cgp_actno=" & M_Actnum & " and fy=" & m_Fy, 0, 1000000)
        If Not IsNothing(DR) Then M_Asset = DR("asset")
        ' Only entries with a non-zero remaining balance dated on or before the editor's voucher
        ' date are listed, sorted by their day offset from today so the oldest comes first.
        SQL = "select txndt,partic,amt amount,totamt_balance balance,fdrsno,txnno from vouchers where company=" & m_Company & " and actnum=" & Frm_VCH_Edit.Grid1.CurrentRow.Cells("actnum").Value & " and amttyp='" & M_Asset & "' AND totamt_BALANCE <> 0 and datediff(d,'1/1/90',txndt) <= datediff(d,'1/1/90','" & ModuleJALLELIN.FormatDate(Frm_VCH_Edit.DateTimePicker1.Value, "dd MMM yyyy") & "') order by datediff(d,getdate(),txndt)"
        ModuleJALLELIN.ExecuteSQLDs(DS, SQL, "fdr", 10000000, 0, "org")
        ' Closing here does not stop the method; the loop simply runs zero times and the columns
        ' are still rebuilt.
        If DS.Tables("fdr").Rows.Count = 0 Then
            MsgBox("Nothing To reverse")
            Me.Close()
        End If
        For i As Int16 = 0 To DS.Tables("fdr").Rows.Count - 1
            ' Item text holds the entry number; subitems 1 to 4 hold date, balance, amount and
            ' details, and ButtonOK_Click reads them by those indexes.
            With ListViewSubGL.Items.Add(DS.Tables("fdr").Rows(i).Item("fdrsno"))
                .SubItems.Add((ModuleJALLELIN.FormatDate(DS.Tables("fdr").Rows(i).Item("txndt"), "dd/MM/yy")))
                .SubItems.Add(Format(DS.Tables("fdr").Rows(i).Item("balance"), "#0.00"))
                .SubItems.Add(Format(DS.Tables("fdr").Rows(i).Item("amount"), "#0.00"))
                .SubItems.Add(DS.Tables("fdr").Rows(i).Item("partic"))
            End With
        Next

        ListViewSubGL.Columns.Clear()
        ListViewSubGL.Columns.Add("Entry No", 80, HorizontalAlignment.Left)
        ListViewSubGL.Columns.Add("Txn.Date", 80, HorizontalAlignment.Left)
        ListViewSubGL.Columns.Add("Balance", 80, HorizontalAlignment.Right)
        ListViewSubGL.Columns.Add("Amount", 80, HorizontalAlignment.Right)
        ListViewSubGL.Columns.Add("Details", 380, HorizontalAlignment.Left)
    End Sub


    Private Sub Frm_Bill2BillE_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If ListViewSubGL.SelectedItems.Count > 0 = False Then
            MsgBox("Please select any one of the entries")
            Exit Sub
        End If
        Dim M_Drdetl As String
        ' Account 22 gets a "Cr.Card-" prefix on the details text.
        If Frm_VCH_Edit.Grid1.CurrentRow.Cells("actnum").Value = 22 Then ''Required for Credit card transaction 
            M_Drdetl = "Cr.Card" & "-"
        Else
            M_Drdetl = ""
        End If
        With Frm_VCH_Edit
            ' SubItems(2) is the outstanding balance, not the original amount, and index 0 is the
            ' entry number.
            .Grid1.CurrentRow.Cells(5).Value = ListViewSubGL.SelectedItems(0).Text
            .Grid1.CurrentRow.Cells(6).Value = ListViewSubGL.SelectedItems(0).SubItems(2).Text
            .Grid1.CurrentRow.Cells(4).Value = Format(Val(ListViewSubGL.SelectedItems(0).SubItems(2).Text), "#0.00")
            ' Mid from position 3 drops the first two characters of the details, so "ToRent"
            ' becomes "Rent" before any prefix.
            .Grid1.CurrentRow.Cells(3).Value = M_Drdetl & Mid(ListViewSubGL.SelectedItems(0).SubItems(4).Text, 3)
            .Grid1.CurrentRow.Cells(11).Value = Val(ListViewSubGL.SelectedItems(0).SubItems(2).Text)
            ' Putting the cell on column 4 before sending Enter makes the editor handle the new
            ' amount as if it had been typed.
            Frm_VCH_Edit.Grid1.CurrentCell = Frm_VCH_Edit.Grid1.Item(4, Frm_VCH_Edit.Grid1.CurrentRow.Index)
            SendKeys.Send("{enter}")
        End With
        Me.Close()
    End Sub

    Private Sub ListViewSubGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListViewSubGL.KeyDown
        ' Enter runs the same path as the OK button.
        If e.KeyCode = Keys.Enter Then ButtonOK_Click(sender, e)
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        With Frm_VCH_Edit
            Dim Values(.Grid1.Columns.Count) As Object
            Dim CurrentRowIndex As Integer = .Grid1.CurrentRow.Index
            ' Zeroing both reference cells leaves the row tied to no earlier entry.
            .Grid1.Item(3, CurrentRowIndex).Value = "Advance Entry"
            .Grid1.Rows(CurrentRowIndex).Cells("fdrsno").Value = 0
            .Grid1.Rows(CurrentRowIndex).Cells("chlno_rtxnno").Value = 0
            .Grid1.CurrentCell = .Grid1.Item(4, CurrentRowIndex)
        End With
        Me.Close()
    End Sub
End Class
