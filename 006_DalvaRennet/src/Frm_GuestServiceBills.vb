' Lists the service bills, phone bills and telephone calls of the guest in G_CO_GNo in one grid
' with their total. The selected service bill can be opened for editing.
Imports System.Data.SqlClient
Public Class Frm_GuestServiceBills
    Private Sub Frm_GuestServiceBills_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub

    Public Sub FillGrid()
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' Only kithist1 and phone rows with pmode 2 are included. Column names come from the
            ' first select. The phone and epbx parts give bno 0, epbx rows have no date, and order
            ' by 3 sorts on the Date column.
            Dim DA As New SqlDataAdapter("select kithist1.bno,kithist1.sno [Bill No.],kithist1.txndt [Date],(select name from outlet where code=kithist1.outlet) [Outlet],kithist1.finalamt [Amount] from kithist1 where kithist1.gno=@gno and kithist1.pmode=2 " &
                "union all select 0,phone.sno,phone.txndt,(select name from phoutlet where outlet=phone.outlet),phone.finalamt from phone where phone.gno=@gno and phone.pmode=2 " &
                "union all select 0,epbx.ctrlno,null,'TELEPHONE',epbx.amount from epbx where epbx.gno=@gno order by 3", CN)
            DA.SelectCommand.Parameters.AddWithValue("@gno", G_CO_GNo)
            DA.Fill(DT)
            Dim CMD As New SqlCommand("select name from guest where gno=@gno", CN)
            CMD.Parameters.AddWithValue("@gno", G_CO_GNo)
            CN.Open()
            LabelName.Text = Trim(GiveNull(CMD.ExecuteScalar, "", 0))
        End Using
        DGV1.DataSource = DT
        ' bno stays in the table as the key the Edit button reads, but it is not shown.
        DGV1.Columns("bno").Visible = False
        LabelTotal.Text = "Total " & Format(GiveNull(DT.Compute("sum([Amount])", ""), 0, 0), "#0.00")
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ChModeKit = 2
        ' bno is 0 for phone and telephone rows. ChModeKit and G_KOT_CM_Bno are both set before
        ' the dialog opens.
        G_KOT_CM_Bno = DGV1.CurrentRow.Cells("bno").Value
        Frm_EditKOT.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_GuestServiceBills_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
