''' <summary>
''' Links each outlet item to the store items it consumes, with a quantity on each link. Picking an
''' outlet reloads its items and then the grid, and picking an outlet item reloads the grid of its
''' links. Add replaces any existing link between the chosen pair, and the context menu removes the
''' current link; both refresh the grid. Started keeps the loaders idle until Load has bound both
''' lists.
''' </summary>
Public Class Frm_StoreConnect
    Dim DS As New DataSet
    Dim Started As Boolean

    Sub LoadOutletItems()
        If Not Started Or ComboBoxOutlet.SelectedIndex < 0 Then Exit Sub
        ' Cleared while ComboBoxOutletItem is rebound, so the SelectedIndexChanged it raises
        ' cannot run UpdateDGV partway through; the grid is refreshed once at the end instead.
        Started = False
        Using CN As New SqlClient.SqlConnection(CnString)
            ' Outlet items come from kitmast for the chosen outlet, and their names come from
            ' kitprime, matched by icode.
            Dim DA As New SqlClient.SqlDataAdapter("select kitmast.code,kitprime.name from kitmast join kitprime on kitprime.icode=kitmast.icode where kitmast.outlet=@outlet order by kitprime.name", CN)
            DA.SelectCommand.Parameters.AddWithValue("@outlet", ComboBoxOutlet.SelectedValue)
            DSClear(DS, "oitems")
            DA.Fill(DS, "oitems")
        End Using
        With ComboBoxOutletItem
            .DataSource = DS.Tables("oitems")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        Started = True
        UpdateDGV()
    End Sub

    Sub UpdateDGV()
        If Not Started Or ComboBoxOutlet.SelectedIndex < 0 Then Exit Sub
        ' The store items used up by one unit of the outlet item, in the store item's handling unit.
        Using CN As New SqlClient.SqlConnection(CnString)
            ' The hidden ctrlno is the link row's own key, which the delete menu uses. The store
            ' is a left join, so an item with no matching store still shows, with an empty Store.
            Dim DA As New SqlClient.SqlDataAdapter("select c.ctrlno,i.iname [Store Item],i.huname [Unit],c.qty [Qty],s.storename [Store] from storeconnect c join storeitems i on c.sctrlno=i.ctrlno left join store s on i.storeno=s.storeno where c.code=@code order by i.iname", CN)
            ' With no outlet item selected, the query asks for code 0.
            DA.SelectCommand.Parameters.AddWithValue("@code", IIf(ComboBoxOutletItem.SelectedIndex < 0, 0, ComboBoxOutletItem.SelectedValue))
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("Store Item").Width = 250
    End Sub

    Private Sub Frm_StoreConnect_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_StoreConnect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select code,name from outlet order by name", "ol", 10000000, 0, "org")
        With ComboBoxOutlet
            .DataSource = DS.Tables("ol")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        ' Each store item is labelled with its store in brackets, so an item Sugar under store
        ' Kitchen reads Sugar (Kitchen); an item with no store gets empty brackets.
        ExecuteSQLDs(DS, "select ctrlno,rtrim(iname)+' ('+isnull((select storename from store where storeno=storeitems.storeno),'')+')' iname from storeitems order by iname", "sitems", 10000000, 0, "org")
        With ComboBoxStoreItem
            .DataSource = DS.Tables("sitems")
            .DisplayMember = "iname"
            .ValueMember = "ctrlno"
        End With
        ' Set after both combos are bound; LoadOutletItems then fills the outlet items and the
        ' grid.
        Started = True
        LoadOutletItems()
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        LoadOutletItems()
    End Sub

    Private Sub ComboBoxOutletItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutletItem.SelectedIndexChanged
        UpdateDGV()
    End Sub

    Private Sub ComboBoxOutletItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxOutletItem.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxStoreItem.Focus()
    End Sub

    Private Sub ComboBoxStoreItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxStoreItem.KeyDown
        If e.KeyCode = Keys.Enter Then TBQty.Focus()
    End Sub

    Private Sub TBQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBQty.KeyDown
        ' Pressing Enter in the quantity box adds the link at once.
        If e.KeyCode = Keys.Enter Then ButtonAdd.PerformClick()
        If e.KeyCode = Keys.Escape Then ComboBoxStoreItem.Focus()
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        ' An outlet item, a store item and a positive quantity are all required.
        If ComboBoxOutletItem.SelectedIndex < 0 Or ComboBoxStoreItem.SelectedIndex < 0 Or Val(TBQty.Text) <= 0 Then Exit Sub
        ' The delete and the insert are sent to the server as one batch of text.
        Try
            ' Linking the same store item again replaces its quantity.
            ExecuteSQLWithParams("delete from storeconnect where code=@code and sctrlno=@sctrlno insert into storeconnect (code,sctrlno,qty) values (@code,@sctrlno,@qty)", _
                New SqlClient.SqlParameter("@code", ComboBoxOutletItem.SelectedValue), New SqlClient.SqlParameter("@sctrlno", ComboBoxStoreItem.SelectedValue), New SqlClient.SqlParameter("@qty", Val(TBQty.Text)))
        Catch ex As Exception
            ' On failure the quantity stays in the box and the grid is left as it was.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' After adding, focus returns to the store item so that several items can be linked one
        ' after another.
        TBQty.Text = ""
        UpdateDGV()
        ComboBoxStoreItem.Focus()
    End Sub

    Private Sub DeleteThisLinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisLinkToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' Removes only the current row's link, by its own ctrlno, without asking for confirmation.
        ExecuteSQLWithParams("delete from storeconnect where ctrlno=@ctrlno", New SqlClient.SqlParameter("@ctrlno", DGV1.CurrentRow.Cells("ctrlno").Value))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
