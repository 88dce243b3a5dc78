''' <summary>
''' Builds a per-outlet report of store issue amounts for a date range, either for one store or for
''' all stores. It shows the result in a grid with a totals row and passes the same query to a
''' report viewer for printing. Load fills the store list and then sets Started. After that, a
''' change to the dates, the store choice or the all-stores box reruns BGenerate, as does the
''' Generate button. BGenerate leaves its query in the shared SQL field, which ButtonPrint_Click
''' reuses, so a printout always follows the last generated query.
''' </summary>
Public Class Frm_StoreIssues
    Dim SQL As String
    ''' <summary>
    ''' Stays False until Load has bound and positioned the store list, so BGenerate does nothing
    ''' while the combo box's binding raises change events.
    ''' </summary>
    Dim Started As Boolean

    Sub BGenerate()
        If Not Started Then Exit Sub

        Dim ds As New DataSet

        Dim c1 As String = FormatDate(Me.ActiveDPNet1.DP1.Value, "dd MMM yyyy")
        Dim c2 As String = FormatDate(Me.ActiveDPNet1.DP2.Value, "dd MMM yyyy")


        Dim w2 As String

        ' The " 1=1 " condition matches every row, which removes the store filter.
        If Me.CheckBox1.Checked Then
            w2 = " 1=1 "
        Else : w2 = " storebills.storeno=" & Me.ComboBox1.SelectedValue
        End If

        ' The first half sums issues with issuedtotype 1 per code and names them from OUTLET. The
        ' second half does the same for type 2 from HKOUTLET. Only rows with amttyp 'D' and adjust
        ' 'N' count. Dates are compared as day counts from a fixed base, so time of day is ignored
        ' and both ends are inclusive. For example, rate 50, qty 6 and luperhu 3 give an amount of
        ' 100.
        SQL = "SELECT Name,cast(amount as decimal(18,2)) amount from ( select ISSUEDTOCODE,sum(AMT) amount from  ( select (storehist.rate*qty/luperhu) AMT ,issuedtocode,issuedtotype From storehist  join storeitems on storehist.ctrlno=storeitems.ctrlno join storebills on storehist.bctrlno=storebills.bctrlno WHERE rrrrrr and datediff(d,'1/1/90',storehist.txndt) between datediff(d,'1/1/90','ssssss') and datediff(d,'1/1/90','eeeeee') and storehist.amttyp='D' and storehist.adjust='N' and issuedtotype=1 ) a  GROUP BY ISSUEDTOCODE ) b JOIN OUTLET ON ISSUEDTOCODE=OUTLET.CODE"
        SQL += " union all "
        SQL += "SELECT Name,cast(amount as decimal(18,2)) amount from ( select ISSUEDTOCODE,sum(AMT) amount from  ( select (storehist.rate*(qty/luperhu)) AMT,issuedtocode,issuedtotype From storehist  join storeitems on storehist.ctrlno=storeitems.ctrlno join storebills on storehist.bctrlno=storebills.bctrlno WHERE rrrrrr and datediff(d,'1/1/90',storehist.txndt) between datediff(d,'1/1/90','ssssss') and datediff(d,'1/1/90','eeeeee') and storehist.amttyp='D' and storehist.adjust='N' and issuedtotype=2 ) a  GROUP BY ISSUEDTOCODE ) b JOIN HKOUTLET ON ISSUEDTOCODE=hkoutlet.OUTLET order by name"

        ' Each placeholder appears in both halves, and Replace swaps every occurrence.
        SQL = SQL.Replace("rrrrrr", w2)
        SQL = SQL.Replace("ssssss", c1)
        SQL = SQL.Replace("eeeeee", c2)


        ExecuteSQLDs(ds, SQL, "1", 10000000, 0, "org")
        ' Appends a totals row with a blank name and the sum of the amount column.
        ds.Tables("1").Rows.Add(New Object() {"", ds.Tables("1").Compute("sum(amount)", "")})
        DGV1.DataSource = ds.Tables("1")
        DGV1.Columns(0).Width = 180
        DGV1.Columns(1).Width = 120

        DGV1.Columns(0).HeaderText = "Outlet Name"
        DGV1.Columns(1).HeaderText = "Issue Amount"

        DGV1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan

        ' With sorting turned off, the appended totals row stays at the bottom.
        DGV1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DGV1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable

        Me.ButtonPrint.Enabled = True



    End Sub
    Private Sub Frm_StoreIssues_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub Frm_StoreIssues_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub


    Private Sub Frm_StoreIssues_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim ds As New DataSet

        ExecuteSQLDs(ds, "select * from store order by storename", "1", 10000000, 0, "org")
        With Me.ComboBox1
            .DataSource = ds.Tables("1")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With

        SetIndex(Me.ComboBox1, 0)
        Started = True
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ButtonGenerate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGenerate.Click
        BGenerate()
    End Sub


    Private Sub CheckBox1_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The store picker is hidden while all stores are selected.
        Me.ComboBox1.Visible = Not Me.CheckBox1.Checked
        BGenerate()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        BGenerate()
    End Sub

    Private Sub ActiveDPNet1_Load(sender As System.Object, e As System.EventArgs) Handles ActiveDPNet1.Load

    End Sub

    Private Sub ActiveDPNet1_On_Changed(sender As Object, e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        BGenerate()
    End Sub

    Private Sub ButtonPrint_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPrint.Click
        With G_Cry
            .CryNo = 77
            .Crystr = SQL
            ' The report title names the chosen store, or says All Stores when the box is checked.
            .CryPara1 = "Store Issue Report " & IIf(Me.CheckBox1.Checked, "All Stores", Me.ComboBox1.Text)
            .CryPara2 = "Period From " & FormatDate(Me.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " TO " & FormatDate(Me.ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub

End Class
