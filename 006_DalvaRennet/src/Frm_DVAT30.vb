' Lets the user pick a store and a date range, builds a SQL query that summarizes that store's
' bills over the range, and passes it to a report viewer. Load fills DS with the store table and
' binds it to ComboBoxStores. ButtonGenerate then reads the selected store number and the two
' dates from ActiveDPNet1. It sets the query, title and period text on the shared G_Cry object
' before showing Frm_Cry_ReportViewer modally.
Option Explicit On
Imports DalvaRen.net.ModuleJALLELIN
Imports System.Data.SqlClient
Imports System.Data
Imports DalvaRen.net.Module1
Public Class Frm_DVAT30
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    Dim Started As Boolean

    Private Sub Frm_DVAT31_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_DVAT31_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_DVAT31_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection is only needed for the fill; Using closes it, while DS keeps the store
        ' rows that the combo box stays bound to.
        Using Cn As New SqlConnection(ModuleJALLELIN.CnString)
            Cn.Open()
            Dim SqlD As New SqlDataAdapter("select * from store order by storename", Cn)
            SqlD.Fill(DS, "store")
            With ComboBoxStores
                .DataSource = DS.Tables("store")
                .DisplayMember = "storename"
                .ValueMember = "storeno"
                ' When the store table is empty no item is selected, so SelectedValue stays
                ' Nothing and Generate does nothing.
                If .Items.Count > 0 Then .SelectedIndex = 0
            End With
            Started = True
        End Using
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        If ComboBoxStores.SelectedValue Is Nothing Then Exit Sub

        ' The outer select adds derived columns: price plus sale tax, and that plus other charges
        ' minus discount. The supplier name and tax number are looked up only when the transaction
        ' type is 1; other types show 'Cash ' and 'NA'.
        SQL = "select *,strate,price+[Sale Tax] aplusb,price+[sale tax]+[other charges]-discount total,case when [txn.type]=1 then (select name from suppliers where sid=sid1) else 'Cash ' end Supplier , case when [txn.type]=1 then (select isnull(saltaxno,'Not Known') from suppliers where sid=sid1) else 'NA' end  [Supplier TIN No]"
        ' Rows are grouped by bill number, date and strate, with min taking one header value per
        ' group. For example, two storehist lines of one bill at the same strate become one row
        ' whose Price is the sum of price-damt.
        SQL = SQL & " From ( select storebills.bctrlno ,min(storebills.txndt) [Txn.Date], min(storebills.chlno) [Chalan No], min(txntyp) [Txn.Type], min(supplier) sid1 , strate,"
        SQL = SQL & " sum(price-damt) Price, sum(storehist.saletax) [Sale Tax],min(otherchgs) [Other Charges], min(discount) Discount from storebills  "

        SQL = SQL & " join storehist on storebills.bctrlno=storehist.bctrlno where storebills.amttyp='C' and storebills.adjust='N' and storeno=" & ComboBoxStores.SelectedValue
        ' Both sides are converted to day counts from the same fixed base date, so time of day is
        ' ignored and bills dated on DP1 or DP2 are included.
        SQL = SQL & " and datediff(d,'1/1/2009',storebills.txndt) between datediff(d,'1/1/2009','" & FormatDate(Me.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')"
        SQL = SQL & " and datediff(d,'1/1/2009','" & FormatDate(Me.ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') group by storebills.txndt,storebills.bctrlno,strate) A"
        SQL = SQL & " order by [txn.date],[chalan No]"

        ' The viewer reads its query, title and period from G_Cry, so these must be set before
        ' ShowDialog.
        With G_Cry
            .CryNo = 38 : .Crystr = SQL : .CryTitle = ComboBoxStores.Text : .CryPara1 = "For the period from " & FormatDate(Me.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & FormatDate(Me.ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With

        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

End Class
