' Lets a user choose outlets of a restaurant group and a date range, view daily totals of pmode=1
' kititem sales, run a percentage-driven stored procedure over a per-host copy of those rows,
' preview the adjusted daily totals, and then commit them with another procedure. The outlet list
' in M_OLet and the table names in M_Temp and M_TSale are shared by every handler, and GetM_Olet
' must run before any query that uses M_OLet. Retrieve enables Simulate, and Simulate enables
' Update, so the three steps run in that order. A separate button runs a per-bill procedure for
' each matching bill and collects the failures.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_SaleAdjust1
    ''' <summary>
    ''' Both names are built in Load from a prefix plus HostID, so each host works with its own
    ''' tables; both are passed to DROPfile again when the form closes.
    ''' </summary>
    Dim M_Temp, M_TSale As String
    ''' <summary>
    ''' Checked outlet codes joined by commas, e.g. codes 3 and 7 give "3,7". The result is pasted
    ''' directly into "outlet in (...)" clauses.
    ''' </summary>
    Dim M_OLet As String = ""
    ''' <summary>
    ''' Stays False until Load has bound and positioned the combo, so SelectedIndexChanged events
    ''' raised during binding do not reload the list early.
    ''' </summary>
    Dim Started As Boolean
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Reads the code from subitem 1 of each checked row, which UpdateLV fills from OCODE. When no
    ''' row is checked the result is empty, and every caller stops on that.
    ''' </summary>
    Public Sub GetM_Olet()
        M_OLet = ""
        For I = 0 To ListView1.Items.Count - 1
            If ListView1.Items(I).Checked Then
                M_OLet += ListView1.Items(I).SubItems(1).Text + ","
            End If
        Next
        If M_OLet <> "" Then
            ' Drops the trailing comma, e.g. "3,7," becomes "3,7".
            M_OLet = M_OLet.Substring(0, M_OLet.Length - 1)
        End If
    End Sub
    ''' <summary>
    ''' Fills DGV1 with per-dtd totals, rebuilds M_Temp from the raw rows, and writes the grand
    ''' total to TB1. Setting TB1 recalculates the difference shown in TB4.
    ''' </summary>
    Public Sub BRetrieve()
        Cursor = Cursors.WaitCursor
        GetM_Olet()
        If M_OLet = "" Then
            Cursor = Cursors.Default
            MsgBox("You have not selected any outlet")
            Return
        End If
        Dim M_Qry, M_Qry2, M_Where, M_Wh1, M_Wh2, M_GR As String
        M_Qry = "select "
        M_Qry2 = "[Txn date]=convert(varchar(20),min(txndt),103),[Amount]=convert(varchar(20),sum(qty*rate)),dtd from kititem "
        M_Where = " where outlet in (" + M_OLet + ") and pmode=1 and datediff(d,'1/1/90',txndt) between "
        M_Wh1 = " datediff(d,'1/1/90','" + FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") + "')"
        M_Wh2 = " and datediff(d,'1/1/90','" + FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") + "')"
        M_GR = " group by dtd order by dtd"

        ' The date shown is the earliest txndt in each dtd group, in style 103. Both ends of the
        ' range are compared as day counts from one base date, so time of day is ignored and both
        ' end dates are included.
        M_Qry = "select [Txn date]=convert(varchar(20),min(txndt),103),[Amount]=convert(varchar(20),sum(qty*rate)),dtd from kititem where outlet in (" + M_OLet + ") and pmode=1 and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" + FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") + "')   and datediff(d,'1/1/90','" + FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") + "')  group by dtd order by dtd "
        Dim DS1 As New DataSet
        ExecuteSQLDs(DS1, M_Qry, "1", 10000000, 0, "org")
        DGV1.DataSource = DS1.Tables("1")
        DGV1.Columns(0).Width = 120
        DGV1.Columns(1).Width = 100
        DGV1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' dtd is needed only for grouping and ordering, so it is hidden.
        DGV1.Columns(2).Visible = False
        ' The target is dropped first because SELECT INTO fails when the table already exists.
        DROPfile(M_Temp)
        ExecuteSQL("SELECT * INTO " + M_Temp + " FROM KITITEM " + M_Where + M_Wh1 + M_Wh2, 0, 999999999, "org")
        Dim DR1 As DataRow
        DR1 = GetDR("select amt=sum(qty*rate) from kititem " + M_Where + M_Wh1 + M_Wh2, 0, 1000000)
        ' A sum over no rows is NULL, so GiveNull's default of 0 makes it show as "0.00".
        TB1.Text = Format(GiveNull(DR1("amt"), 0, 0), "#0.00")

        Cursor = Cursors.Default
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_SaleAdjust1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_SaleAdjust1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DROPfile(M_TSale)
        DROPfile(M_Temp)
        MyBase.Dispose()
    End Sub

    Private Sub Frm_SaleAdjust1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        M_Temp = "SA" + HostID
        M_TSale = "DS" + HostID
        DROPfile(M_Temp)
        TempTables(M_Temp)
        DROPfile(M_TSale)
        TempTables(M_TSale)
        ' Defaults to the previous calendar month, e.g. any day in March gives February's first
        ' and last days.
        ActiveDPNet1.DP1.Value = bom(Now.AddMonths(-1))
        ActiveDPNet1.DP2.Value = EOM(Now.AddMonths(-1))
        Dim DS As New DataSet
        ExecuteSQLDs(DS, "select * from restco order by name", "1", 10000000, 0, "org")
        With ComboBoxRestCO
            .DataSource = DS.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "channel"
        End With
        Dim I As Integer
        I = GetCatelog(Me, 1, 0)
        ' The combo's starting position comes from GetCatelog and is applied before Started is
        ' set, so it does not trigger UpdateLV.
        ModuleJALLELIN.SetIndex(ComboBoxRestCO, I)
        Started = True
        ' Called directly because index changes were ignored until Started became True.
        UpdateLV()
    End Sub
    ''' <summary>
    ''' Reloads the outlets for the combo's selected channel value. Check marks are lost on every
    ''' reload.
    ''' </summary>
    Sub UpdateLV()
        Dim DS1 As New DataSet
        ExecuteSQLDs(DS1, "select * from co_rest_ol1 where rcode=" & ComboBoxRestCO.SelectedValue & " order  by olname", "1", 10000000, 0, "org")
        ListView1.Items.Clear()
        Dim lvi As ListViewItem
        For I = 0 To DS1.Tables("1").Rows.Count - 1
            lvi = ListView1.Items.Add(DS1.Tables("1").Rows(I).Item("OLNAME"))
            lvi.SubItems.Add(DS1.Tables("1").Rows(I).Item("OCODE"))
        Next
    End Sub
    Private Sub ButtonRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetrieve.Click
        BRetrieve()
        ButtonStimulate.Enabled = True
    End Sub

    Private Sub ButtonStimulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStimulate.Click
        ' Val returns 0 for blank or non-numeric text, so such input is rejected just like a zero.
        If Val(Tb2.Text) = 0 Then
            MsgBox("Percentage is not given")
            Tb2.Focus()
            Return
        End If
        Cursor = Cursors.WaitCursor

        GetM_Olet()
        If M_OLet = "" Then
            Cursor = Cursors.Default
            MsgBox("You have not selected any outlet")
            Return
        End If
        DROPfile(M_Temp)

        Dim M_Qry, M_Qry2, M_Where, M_Wh1, M_Wh2, M_GR As String
        Dim M_OR, M_O1 As String
        M_Where = " where outlet in (" + M_OLet + ") and pmode=1 and datediff(d,'1/1/90',txndt) between "
        M_Wh1 = " datediff(d,'1/1/90','" + FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") + "')"
        M_Wh2 = " and datediff(d,'1/1/90','" + FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") + "')"
        ' The copy is rebuilt from kititem on every run, so repeated simulations start from the
        ' stored rows and do not compound earlier adjustments.
        ExecuteSQL("SELECT * INTO " + M_Temp + " FROM KITITEM " + M_Where + M_Wh1 + M_Wh2, 0, 999999999, "org")
        ' Invariant culture keeps a period as the decimal separator, e.g. 12.5 is sent as "12.5"
        ' under any locale.
        ExecuteSQL("exec saleadj2 " + M_Temp + "," + Val(Tb2.Text).ToString(System.Globalization.CultureInfo.InvariantCulture), 0, 600, "org")

        ' Uses the same grouping as DGV1, but over the adjusted copy, so the rows in both grids
        ' line up by dtd.
        M_Qry = "select [Txn date]=convert(varchar(20),min(txndt),103),[Amount]=convert(varchar(20),sum(qty*rate)),dtd from " + M_Temp + " group by dtd order by dtd"
        Dim DS1 As New DataSet
        ExecuteSQLDs(DS1, M_Qry, "1", 10000000, 0, "org")
        DGV2.DataSource = DS1.Tables("1")
        DGV2.Columns(0).Width = 120
        DGV2.Columns(1).Width = 100
        DGV2.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns(2).Visible = False
        Dim DR1 As DataRow
        DR1 = GetDR("select amt=sum(qty*rate) from " + M_Temp, 0, 1000000)
        TB3.Text = Format(GiveNull(DR1("amt"), 0, 0), "#0.00")
        Cursor = Cursors.Default

        ' Update becomes available only after a simulation has filled M_Temp.
        ButtonUpdate.Enabled = True
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Dim drv As DataRowView

        If MsgBox("Are you sure to execute the changes", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Update Changes!") = MsgBoxResult.No Then
            Return
        End If
        Cursor = Cursors.WaitCursor

        Try
            ' Sets control to 'Y' on the current host's comuser row before the commit procedure
            ' runs.
            ExecuteSQL("update comuser set control='Y' where [host_id]=host_id()", 0, 999999999, "org")
            Dim M_CN, M_DH, M_Dis As Integer
            M_CN = 0 : M_DH = 0 : M_Dis = 0

            ' The three trailing counts are always sent as zero.
            ExecuteSQL("exec saleadj11 '" + M_Temp + "'," & User.Number & ",'" + FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") + "','" + FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") + "'," & M_CN & "," & M_DH & "," & M_Dis, 0, 3600, "org")
            Cursor = Cursors.Default
            ' After the commit, BRetrieve reloads DGV1 and TB1 from stored data. Both buttons are
            ' disabled, so a new retrieve and simulate cycle is needed before another update.
            DROPfile(M_Temp)
            BRetrieve()
            ButtonStimulate.Enabled = False
            ButtonUpdate.Enabled = False
            MsgBox("Changes effected succesfully")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub ComboBoxRestCO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRestCO.SelectedIndexChanged
        If Started = False Then
            Return
        End If
        UpdateLV()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        With G_Cry
            .CryNo = 82
            ' Reads massdel using its own base date, with the same whole-day, inclusive range.
            .Crystr = "select txndt,amt,rent from massdel where datediff(d,'1/1/2010',txndt) between datediff(d,'1/1/2010','" + FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") + "') and  datediff(d,'1/1/2010','" + FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") + "')"
            .CryStr1 = "Period from " + FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") + " To " + FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub TB1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB1.TextChanged
        ' TB4 = TB1 − TB3, e.g. 1500.00 − 1350.50 gives 149.50. Both handlers run the same
        ' formula, so a change in either box updates the difference.
        TB4.Text = Format(Val(TB1.Text) - Val(TB3.Text), "#0.00")
    End Sub

    Private Sub TB3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB3.TextChanged
        TB4.Text = Format(Val(TB1.Text) - Val(TB3.Text), "#0.00")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor = Cursors.WaitCursor
        Button3.Visible = False
        Application.DoEvents()
        GetM_Olet()
        If M_OLet = "" Then
            Cursor = Cursors.Default
            MsgBox("You have not selected any outlet")
            Return
        End If
        ' Only pmode=1 bills with a non-zero scrate are selected.
        Dim M_Qry As String = "select txndt,finalamt,bno,pmode from kithist1 where outlet in (" + M_OLet + ") and pmode=1 and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" + FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") + "')   and datediff(d,'1/1/90','" + FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") + "') and pmode=1 and scrate<>0"
        Dim DS1 As New DataSet
        ExecuteSQLDs(DS1, M_Qry, "1", 10000000, 0, "org")
        Dim BillNo As Integer
        Dim BillErrors As String = ""
        ' Each bill runs in its own Try, so one failure does not stop the rest. Each error line
        ' starts with the row index padded to five characters.
        For T = 0 To DS1.Tables("1").Rows.Count - 1
            BillNo = DS1.Tables("1").Rows(T).Item("bno")
            M_Qry = "exec saleadj111 " & BillNo
            Try
                ExecuteSQL(M_Qry, 0, 999999999, "org")
            Catch ex As Exception
                BillErrors += T.ToString.PadLeft(5) + " - Error in updating Bill No: " & BillNo & ex.Message + vbCr
            End Try

        Next
        ' Button3 appears only when errors exist, and it toggles the error list in RT1.
        Button3.Visible = BillErrors <> ""
        If BillErrors <> "" Then
            RT1.Text = BillErrors
            RT1.Visible = True
        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        RT1.Visible = Not RT1.Visible
    End Sub
End Class
