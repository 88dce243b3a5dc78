''' <summary>
''' Lists the chosen store's items flagged for indenting whose current stock has fallen to or below
''' their minimum, shows the shortfall as the quantity to order, and prints that list. Load binds
''' the store list and only then sets Started, so the SelectedIndexChanged events raised while
''' binding do not run BGenerate early. After that, a store change or the Generate button rebuilds
''' the dgv table, which ButtonPrint hands to the report viewer.
''' </summary>
Public Class Frm_StoreIndent
    Dim DS As New DataSet
    Dim Started As Boolean

    Sub BGenerate()
        If Not Started Or ComboBoxStore.SelectedIndex < 0 Then Exit Sub
        ' Stock is this year's opening balance plus C quantities minus all others since the start
        ' of the year, divided by luperhu. Example: opening 100, 50 in, 30 out and luperhu 12 give
        ' 120 / 12 = 10.000, and with a minimum of 15 the quantity to order is 5.000. A blank
        ' minimum counts as 0. Items with luperhu 0 are left out, so the division is never by
        ' zero.
        Dim SQL As String = "select iname [Item],huname [Unit],cast(stock as decimal(18,3)) [Stock],cast(lstock as decimal(18,3)) [Minimum Stock],cast(lstock-stock as decimal(18,3)) [Quantity to Order] from " & _
            "(select iname,huname,cast(isnull(nullif(lstock,''),'0') as decimal(18,3)) lstock,(isnull((select opgbal from storeprimary where ictrlno=storeitems.ctrlno and fy=@fy),0)+isnull((select sum(case when amttyp='C' then qty else -qty end) from storehist where storehist.ctrlno=storeitems.ctrlno and txndt>=@bofy),0))/cast(luperhu as decimal(18,3)) stock " & _
            "from storeitems where storeno=@storeno and luperhu<>0 and indent='Y') a where stock<=lstock order by iname"
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter(SQL, CN)
            DA.SelectCommand.Parameters.AddWithValue("@storeno", ComboBoxStore.SelectedValue)
            ' The year comes from the store's company and today's date, not from any picked date.
            Dim FY As Integer = GetFY(GiveNull(CType(ComboBoxStore.SelectedItem, DataRowView)("company"), 0), Now)
            DA.SelectCommand.Parameters.AddWithValue("@fy", FY)
            DA.SelectCommand.Parameters.AddWithValue("@bofy", BOFYFY(FY))
            ' Fill adds rows to an existing table, so dgv is passed to DSClear before it is
            ' refilled.
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns(0).Width = 250
        For Each C As DataGridViewColumn In DGV1.Columns
            If C.ValueType Is GetType(Decimal) Then C.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If C.ValueType Is GetType(Date) Then C.DefaultCellStyle.Format = "dd MMM yyyy"
        Next
    End Sub

    Private Sub Frm_StoreIndent_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_StoreIndent_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_StoreIndent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        With ComboBoxStore
            .DataSource = DS.Tables("store")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
        Started = True
        BGenerate()
    End Sub

    Private Sub ComboBoxStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStore.SelectedIndexChanged
        BGenerate()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        BGenerate()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        If Not DS.Tables.Contains("dgv") Then Exit Sub
        With G_Cry
            .CryNo = 81
            .CryPara1 = DS.Tables("dgv")
            .CryTitle = "Order Indenting" & " - " & ComboBoxStore.Text
            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
