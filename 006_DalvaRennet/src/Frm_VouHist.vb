' Shows the edit history of one voucher transaction in a grid. Both the form's load and the
' refresh button run BRefresh, which reads saved history rows and current voucher rows for the
' transaction number in G_Txnno, binds them to DGV1 and hides every column except six.
Imports System.Data.SqlClient
Public Class Frm_VouHist
    Dim SQL As String
    Dim DS As New DataSet
    Sub BRefresh()
        Cursor = Cursors.WaitCursor
        ' An AMTTYP of 'C' shows as "Credit", and any other value shows as "Debit".
        SQL = "select ctrlno,EditDate, COMPANY,FY,ACTNUM,TXNNO,TXNDT,case when AMTTYP='C' then 'Credit' else 'Debit' end amttyp,PARTIC,AMT,User_Name=[USER],BALANCE,RECON,GRNO,FDRSNO,CHANNELCODE,REFNO,tmstmp,ltxndt,markedfordeletion,payee,mvchno,TXNNO2,txntype,recondate,EXApproved,EXDate,EXby,sessionid,outlet from vouhist where txnno2=" & G_Txnno
        SQL = SQL & " union"
        ' Current voucher rows get ctrlno 0 and use their transaction date as editdate, so the
        ' union sorts them by date among the past edits.
        SQL = SQL & " select ctrlno=0,editdate=txndt ,COMPANY,FY,ACTNUM,TXNNO,TXNDT,case when AMTTYP='C' then 'Credit' else 'Debit' end amttyp,PARTIC,AMT,[USER],BALANCE,RECON,GRNO,FDRSNO,CHANNELCODE,REFNO,tmstmp,ltxndt,markedfordeletion,payee,mvchno,TXNNO2,txntype,recondate,EXApproved,EXDate,EXby,sessionid,outlet from vouchers where txnno2=" & G_Txnno & " order by editdate"

        ' The rows go into table "1" of the form-level DS, and DGV1 binds to that table by name.
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("1")
        ' Every column is hidden first, so only the six named below are shown, whatever else the
        ' query returns.
        For I As Integer = 0 To DGV1.ColumnCount - 1
            DGV1.Columns(I).Visible = False
        Next
        DGV1.Columns("EditDate").Visible = True
        DGV1.Columns("TXNDT").Visible = True
        DGV1.Columns("PARTIC").Visible = True
        DGV1.Columns("AMT").Visible = True
        DGV1.Columns("amttyp").Visible = True
        DGV1.Columns("User_Name").Visible = True

        DGV1.Columns("TXNDT").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("AMT").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_VouHist_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub ButtonREfresh_Click(sender As System.Object, e As System.EventArgs) Handles ButtonREfresh.Click
        BRefresh()
    End Sub

    Private Sub Frm_VouHist_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        BRefresh()
    End Sub
End Class
