' Lists no-show charges whose transaction date falls in the picker's range, with guest names from
' the joined sptbrs table. From the selected row it can also edit the address or create an
' e-invoice, and it can print the list. BRefresh runs the query, keeps the SQL in PRNSQL and
' enables Button1, so a printout uses the same query as the last refresh. The refresh button and
' every date change both call BRefresh.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_NoShowCharges
    Private PRNSQL$
    Sub BRefresh()
        Dim DSNSC = New DataSet
        ' Counting days from a fixed base drops the time of day, and BETWEEN includes both ends.
        ' With DP1 at the 1st and DP2 at the 3rd, rows from the 1st, 2nd and 3rd at any hour are
        ' returned.
        Dim qrystring = "select a.myctrlno,a.ctrlno,b.name,b.GSTIN,a.TXNDT,a.Reason,case when a.mop=1 then 'Cash' when a.mop=2 then 'Credit Card' when a.mop=3 then 'DD/Cheque' when a.mop=4 then 'GL A/c' else 'Unknown' end as MOP,a.Mopdetails,a.Amount,a.UserNm,sno,einvoice from sptbrs_noshow a join sptbrs b on a.ctrlno=b.ctrlno where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" + Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") + "') and datediff(d,'1/1/2000','" + Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") + "')  "
        Call ExecuteSQLDs(DSNSC, qrystring, "1", 10000000, 0, "org")
        PRNSQL = qrystring
        With DGV1
            .DataSource = DSNSC.Tables("1")
            ' Hides the two control-number columns. The menu handlers below still read Ctrlno from
            ' the hidden cell.
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns("name").HeaderText = "Guest Name"
            .Columns("name").Width = 150
        End With
        ' Enabled here because PRNSQL now holds a query.
        Button1.Enabled = True
    End Sub
    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click
        Call BRefresh()
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_NoShowCharges_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_NoShowCharges_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ActiveDPNet1_Load(sender As Object, e As EventArgs) Handles ActiveDPNet1.Load

    End Sub

    Private Sub ActiveDPNet1_On_Changed(sender As Object, e As EventArgs) Handles ActiveDPNet1.On_Changed
        Call BRefresh()
    End Sub

    Private Sub EditNameAndAddressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditNameAndAddressToolStripMenuItem.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        CalledByReservation = 2
        G_RS_CtrlNo = DGV1.CurrentRow.Cells("Ctrlno").Value
        Frm_Res_EditAddress.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        With G_Cry
            .CryNo = 128
            .Crystr = PRNSQL
            .CryStr1 = GetCOName(1)
            .CryStr2 = "No-Show charges Report - " + Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") + " to " + Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub GenerateEInvoiceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerateEInvoiceToolStripMenuItem.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        CalledByReservation = 2
        G_GCNo = DGV1.CurrentRow.Cells("Ctrlno").Value
        Dim DREINV = GetDR("select * from sptbrs_noshow where ctrlno=" + CStr(G_GCNo), 0, 1000000)
        ' "N" is passed as the fallback for EINVOICE. Only a stored "Y" stops a second e-invoice.
        If GiveNull(DREINV("EINVOICE"), "N", 0) = "Y" Then
            MsgBox("E-INVOICE ALREADAY CREATED")
        Else
            Call CreateEinvoiceNSC(G_GCNo)
            ' Reloads the grid so the einvoice column shows the new state.
            Call BRefresh()
        End If
    End Sub
End Class
