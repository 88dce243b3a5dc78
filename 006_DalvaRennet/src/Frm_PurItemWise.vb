''' <summary>
''' Shows a per-store report over a date range in DGV1, with a cyan total row, and prints it through
''' the report viewer. BGenerate runs ReportSQL with the chosen store and the two dates of
''' ActiveDPNet1. It then appends a row that sums each column named in Totals and styles the grid. A
''' store change, a date change and the Generate button all rerun it. The Started flag keeps it from
''' running while Load is still binding the store list. A form derived from this one can override
''' the two properties to change the query and the totalled columns.
''' </summary>
Public Class Frm_PurItemWise
    Dim DS As New DataSet
    Dim Started As Boolean

    ' The report's query (@storeno, @sdt, @edt) and the columns its total row adds up; the other store reports
    ' of this layout give theirs.
    Protected Overridable ReadOnly Property ReportSQL As String
        Get
            ' Quantities are turned into higher units by dividing qty by luperhu: 48 at 24 per
            ' unit gives 2.000. The value is qty times rate over luperhu, less damt: 48 at 120
            ' over 24 gives 240.00. Items whose luperhu is 0 are left out, so the division cannot
            ' fail. Dates are compared as day counts, so the time of day is ignored.
            Return "select i.iname [Item],i.huname [Unit]," & _
                "cast(sum(h.qty/cast(i.luperhu as decimal(18,3))) as decimal(18,3)) [Quantity],cast(sum(h.qty*h.rate/cast(i.luperhu as decimal(18,3))-isnull(h.damt,0)) as decimal(18,2)) [Value] " & _
                "from storehist h join storeitems i on h.ctrlno=i.ctrlno " & _
                "where i.storeno=@storeno and i.luperhu<>0 and h.amttyp='C' and h.adjust='N' and datediff(d,'1/1/90',h.txndt) between datediff(d,'1/1/90',@sdt) and datediff(d,'1/1/90',@edt) group by i.iname,i.huname order by i.iname"
        End Get
    End Property

    Protected Overridable ReadOnly Property Totals As String()
        Get
            Return {"Value"}
        End Get
    End Property

    Sub BGenerate()
        ' Does nothing before Load has finished or while no store is selected.
        If Not Started Or ComboBoxStore.SelectedIndex < 0 Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter(ReportSQL, CN)
            DA.SelectCommand.Parameters.AddWithValue("@storeno", ComboBoxStore.SelectedValue)
            DA.SelectCommand.Parameters.AddWithValue("@sdt", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@edt", ActiveDPNet1.DP2.Value.Date)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        Dim T As DataRow = DS.Tables("dgv").NewRow
        ' The label goes into the first column. The row's other columns stay empty except those
        ' named in Totals.
        T(0) = "Total"
        For Each C As String In Totals
            ' The sum is taken before the total row is added, so that row is not counted in its
            ' own total.
            T(C) = GiveNull(DS.Tables("dgv").Compute("sum([" & C & "])", ""), 0)
        Next
        DS.Tables("dgv").Rows.Add(T)
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns(0).Width = 250
        For Each C As DataGridViewColumn In DGV1.Columns
            ' Decimal columns are right-aligned and date columns are shown as day, month name and
            ' year.
            If C.ValueType Is GetType(Decimal) Then C.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If C.ValueType Is GetType(Date) Then C.DefaultCellStyle.Format = "dd MMM yyyy"
        Next
        DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan
    End Sub

    Private Sub Frm_PurItemWise_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_PurItemWise_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_PurItemWise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        With ComboBoxStore
            .DataSource = DS.Tables("store")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
        ' Started is set only after the store list is bound, because binding fires
        ' SelectedIndexChanged. The report is then built once here.
        Started = True
        BGenerate()
    End Sub

    Private Sub ComboBoxStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStore.SelectedIndexChanged
        BGenerate()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        BGenerate()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        BGenerate()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        ' Printing needs a report built at least once. The whole table, total row included, goes
        ' to the viewer through G_Cry, with a title made of the form caption, the store and both
        ' dates.
        If Not DS.Tables.Contains("dgv") Then Exit Sub
        With G_Cry
            .CryNo = 77
            .CryPara1 = DS.Tables("dgv")
            .CryTitle = Me.Text & " - " & ComboBoxStore.Text & " - " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " TO " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
