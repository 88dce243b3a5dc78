' Lets the user pick an outlet and date range and see that outlet's pmode 1 sales grouped by item
' code, with tax and amount totals. BRetrieve fills Grid1, copies the raw matching rows into the
' per-host table M_Temp and loads the item lists GRID2 and GRID3. Simulate writes the checked
' GRID3 items into M_TSale, runs saleadj on M_Temp, then shows the new totals beside the old ones.
' Commit runs saleadj1 on M_Temp and retrieves again. Retrieve must run before simulating or
' committing, because only it fills M_Temp.
Option Compare Text
Public Class Frm_SaleAdjust
    ''' <summary>
    ''' Table names built per host in Load and shared by retrieve, simulate and commit.
    ''' </summary>
    Dim M_Temp, M_TSale As String
    Sub LVFill()
        Dim DsCombo As New DataSet
        ExecuteSQLDs(DsCombo, "SELECT * FROM KITMAST_v WHERE OUTLET= " & ComboBox1.SelectedValue & " and status <> 'C' ORDER BY NAME", "1", 10000000, 0, "org")
        ' Same rows as table "1" plus a constant qty of 1, which gives GRID3 a starting quantity
        ' for each item.
        ExecuteSQLDs(DsCombo, "SELECT *,qty=1 FROM KITMAST_v WHERE OUTLET= " & ComboBox1.SelectedValue & " and status <> 'C' ORDER BY NAME", "2", 10000000, 0, "org")
        ' With generation off, only the designer columns appear, bound below by DataPropertyName;
        ' GRID3 column 0 is left unbound.
        GRID2.AutoGenerateColumns = False
        GRID3.AutoGenerateColumns = False
        GRID2.DataSource = DsCombo.Tables("1")
        GRID3.DataSource = DsCombo.Tables("2")
        With GRID2
            .Columns(0).DataPropertyName = "name"
            .Columns(1).DataPropertyName = "rate"
            .Columns(2).DataPropertyName = "tax"
            .Columns(3).DataPropertyName = "code"
        End With
        With GRID3
            .Columns(1).DataPropertyName = "name"
            .Columns(2).DataPropertyName = "rate"
            .Columns(3).DataPropertyName = "tax"
            .Columns(4).DataPropertyName = "qty"
            .Columns(5).DataPropertyName = "code"
        End With
    End Sub
    Sub BRetrieve()
        Dim OlCode As Integer
        Dim Sql As String
        Dim Sql1 As String
        Dim Sql2 As String
        Dim Sql3 As String
        Dim Sql4 As String
        Dim Sql5 As String
        Dim DsCombo As New DataSet
        OlCode = CInt(ComboBox1.SelectedValue)
        Sql = "select "
        Sql1 = "[Item Name]=min(iname),[Quantity Sold]=sum(qty),[Amount]=convert(varchar(20),sum(cast (amt as money))),code from kititem "
        ' Both dates are turned into day counts from the same fixed date, so times of day are
        ' ignored and both ends are inclusive. With DP1 1 Mar and DP2 31 Mar, a sale at 18:00 on
        ' 31 Mar has the same day count as DP2 and is included.
        Sql2 = " where outlet = " & OlCode & " and pmode=1 and " & "datediff(d,'1/1/90',txndt) between "
        Sql3 = " datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "')"
        Sql4 = " and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"
        Sql5 = " group by code order by [Quantity Sold] desc"
        ExecuteSQLDs(DsCombo, Sql & Sql1 & Sql2 & Sql3 & Sql4 & Sql5, "1", 10000000, 0, "org")
        ' Grid1 builds its columns from the query, so indexes 0 to 3 follow the select list; the
        ' hidden code column is what Grid1_Click matches on.
        Grid1.DataSource = DsCombo.Tables("1")
        Grid1.Columns(0).Width = 200
        Grid1.Columns(1).Width = 60
        Grid1.Columns(2).Width = 60
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(3).Visible = False
        DROPfile(M_Temp)
        ' M_Temp is rebuilt with the same where clause, so it holds exactly the raw rows
        ' summarized in Grid1.
        ExecuteSQL("SELECT * INTO " & M_Temp & " FROM KITITEM " & Sql2 & Sql3 & Sql4, 0, 999999999, "org")
        Dim Dr As DataRow
        Dr = GetDR("select tax=sum(tax),amt=sum(amt) from kititem " & Sql2 & Sql3 & Sql4, 0, 1000000)
        LBTaxBefore.Text = GiveNull(Dr("tax"), 0, 0)
        LBAMTTAX1.Text = GiveNull(Dr("amt"), 0, 0)
        ' Resetting the after label fires TextChanged when its text actually changes, which
        ' recomputes the difference.
        LBTaxAfter.Text = 0
        LBAMTTAX2.Text = 0
        ' Reloading the lists also clears any GRID3 checks and edited quantities.
        LVFill()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()

    End Sub
    Private Sub Frm_SaleAdjust_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_SaleAdjust_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub
    Private Sub Frm_SaleAdjust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Ds As New DataSet
        ' Suffixing HostID gives each workstation its own tables.
        M_Temp = "XXSA" & HostID
        M_TSale = "XXDS" & HostID
        DROPfile(M_Temp)
        TempTables(M_Temp)
        DROPfile(M_TSale)
        TempTables(M_TSale)
        ActiveDPNet1.DP1.Value = bom(Now.AddMonths(-1))
        ActiveDPNet1.DP2.Value = EOM(Now.AddMonths(-1))
        ExecuteSQLDs(Ds, "select * from co_rest_ol order by olname", "1", 10000000, 0, "org")
        With ComboBox1
            .DataSource = Ds.Tables("1")
            .DisplayMember = "olname"
            .ValueMember = "ocode"
        End With
        SetIndex(ComboBox1, 0)
    End Sub
    Private Sub ButtonRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetrieve.Click
        BRetrieve()
    End Sub
    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick
    End Sub
    ''' <summary>
    ''' Scrolls GRID2 to the item whose code matches the clicked Grid1 row. If several rows match,
    ''' the last one stays selected; if none match, GRID2 is not changed.
    ''' </summary>
    Private Sub Grid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid1.Click
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        Dim I As Integer
        I = 0
        For I = 0 To GRID2.Rows.Count - 1
            If GRID2.Rows(I).Cells("code1").Value = Grid1.CurrentRow.Cells("code").Value Then
                GRID2.FirstDisplayedScrollingRowIndex = I
                GRID2.CurrentCell = GRID2.Item(0, I)
            End If
        Next
    End Sub
    Private Sub ButtonStimulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStimulate.Click
        ' Val gives 0 for blank or non-numeric text as well, so those inputs also stop here.
        If Val(TBPerCent.Text) = 0 Then
            MsgBox("Percentage is not given")
            TBPerCent.Focus()
            Exit Sub
        End If
        If IsNothing(GRID2.CurrentRow) Then Exit Sub
        Dim Amt, Tot As Decimal
        Dim ItemName As String
        Dim Count2 As Integer
        Dim I As Integer
        Dim TaxPossible As Boolean
        Dim AmtDes As Integer
        Amt = CDec(GRID2.CurrentRow.Cells("rate1").Value)
        ItemName = CStr(GRID2.CurrentRow.Cells("name1").Value)
        AmtDes = CInt(GRID2.CurrentRow.Cells("code1").Value)
        Tot = 0
        Count2 = GRID3.Rows.Count
        TaxPossible = False
        DROPfile(M_TSale)
        ' M_TSale is recreated from DUMMYSALE on every run, so it holds only this run's checked
        ' rows.
        ExecuteSQL("SELECT * INTO " & M_TSale & " FROM DUMMYSALE", 0, 999999999, "org")
        For I = 0 To Count2 - 1
            If CBool(GRID3.Rows(I).Cells("check").Value) = True Then
                ' Tot adds rate times quantity over the checked rows: rate 50 with qty 2 plus rate
                ' 30 with qty 1 gives 130. It is 0 when nothing is checked or every quantity is 0.
                Tot = Tot + GRID3.Rows(I).Cells("rate2").Value * GRID3.Rows(I).Cells("qty2").Value
                ExecuteSQL("INSERT INTO  " & M_TSale & " " & "(CODE,QTY,rate)" & " VALUES (" & GRID3.Rows(I).Cells("code2").Value & "," & GRID3.Rows(I).Cells("qty2").Value & "," & GRID3.Rows(I).Cells("rate2").Value & ")", 0, 999999999, "org")
                If GRID3.Rows(I).Cells("tax2").Value <> 0 Then TaxPossible = True
            End If
        Next I
        If Tot = 0 Then
            MsgBox("You have not selected any new item with quantity")
            Exit Sub
        End If
        ' The existing item chosen in GRID2 must carry tax.
        If GRID2.CurrentRow.Cells("tax1").Value = 0 Then
            MsgBox("You have selected existing Non-Taxable item")
            Exit Sub
        End If
        ' Passes both table names, the chosen GRID2 code and the percentage; the after totals
        ' below are read back from M_Temp once this returns.
        ExecuteSQL("exec saleadj " & M_Temp & "," & M_TSale & "," & GRID2.CurrentRow.Cells("code1").Value & "," & Val(TBPerCent.Text), 0, 999999999, "org")
        Dim Sql As String
        Sql = "select [Item Name]=min(name),[Quantity Sold]=sum(qty),[Amount]=convert(varchar(20),sum(cast (amt as money))),code from " & M_Temp & " " & " group by code order by [Quantity Sold]"
        Dim DsC As New DataSet
        ExecuteSQLDs(DsC, Sql, "1", 10000000, 0, "org")
        Dim Dr As DataRow
        Dr = GetDR("select tax=sum(tax),amt=sum(amt) from " & M_Temp, 0, 1000000)
        ' Assigning this label fires TextChanged, which updates the difference.
        LBTaxAfter.Text = Format(Dr("tax"), "#0.00")
        LBAMTTAX2.Text = Format(Dr("amt"), "#0.00")
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i As Integer
        ' Only the checks are cleared; edited quantities remain.
        For i = 0 To GRID3.Rows.Count - 1
            GRID3.Rows(i).Cells("check").Value = False
        Next
    End Sub
    Private Sub GRID3_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles GRID3.EditingControlShowing
        Dim txtBox As JalroDex.TBNUmber
        ' Editing in GRID3 is limited to whole numbers, since DecLen is 0.
        txtBox = CType(e.Control, JalroDex.TBNUmber)
        txtBox.NumOnly = JalroDex.TBNUmber.Numonly1.YesNumOnly
        txtBox.DecLen = 0
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MsgBox("Are you sure to execute the changes", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Update Changes!") = MsgBoxResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Try
            ExecuteSQL("update comuser set control='Y' where computer=host_id()", 0, 999999999, "org")
            Application.DoEvents()
            ' Gets M_Temp and the current user's number. M_Temp is then dropped, and BRetrieve
            ' rebuilds it and refreshes the before totals from kititem.
            ExecuteSQL("exec saleadj1 " & M_Temp & "," & User.Number, 0, 999999999, "org")
            DROPfile(M_Temp)
            MsgBox("Changes effected succesfully")
            BRetrieve()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub LBTaxAfter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBTaxAfter.Click
    End Sub
    Private Sub LBTaxAfter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBTaxAfter.TextChanged
        ' Before minus after: 1250.00 before and 1100.00 after shows 150.00.
        LBTaxDifference.Text = Format(Val(LBTaxBefore.Text) - Val(LBTaxAfter.Text), "#0.00")
    End Sub
End Class
