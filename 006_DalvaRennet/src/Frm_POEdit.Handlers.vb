Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_POEdit

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        PuTTotal()
        If PBCSeller.SelectedIndex < 0 Then
            MsgBox("Select the Supplier")
            PBCSeller.Focus()
            Exit Sub
        End If
        Dim Rows As New List(Of DataGridViewRow)
        For Each R As DataGridViewRow In Grid1.Rows
            If Not R.IsNewRow AndAlso Val(R.Cells(COLCTRLNO).Value) <> 0 AndAlso Val(R.Cells(COLLUQTY).Value) > 0 Then Rows.Add(R)
        Next
        If Rows.Count = 0 Then
            MsgBox("Nothing to post with")
            Grid1.Focus()
            Exit Sub
        End If
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim TR As SqlTransaction = CN.BeginTransaction
            Dim CMD As New SqlCommand("update storepurchaseorder set storeno=@storeno,seller=@seller,txndt=@txndt,saletax=@saletax,discount=@discount,otherchgs=@otherchgs,usernm=@usernm where pono=@pono " &
                "delete from storepohist where pono=@pono", CN, TR)
            CMD.Parameters.AddWithValue("@pono", G_PONO)
            CMD.Parameters.AddWithValue("@storeno", PbCStore.SelectedValue)
            CMD.Parameters.AddWithValue("@seller", PBCSeller.SelectedValue)
            CMD.Parameters.AddWithValue("@txndt", DateTimePicker1.Value.Date)
            CMD.Parameters.AddWithValue("@saletax", Val(TBSaleTax.Text))
            CMD.Parameters.AddWithValue("@discount", Val(TBDiscount.Text))
            CMD.Parameters.AddWithValue("@otherchgs", Val(TBOTherCharges.Text))
            CMD.Parameters.AddWithValue("@usernm", "" & User.Name)
            CMD.ExecuteNonQuery()
            CMD.CommandText = "insert into storepohist (pono,storeno,seller,ctrlno,qty,rate) values (@pono,@storeno,@seller,@ctrlno,@qty,@rate)"
            CMD.Parameters.Add("@ctrlno", SqlDbType.Int)
            CMD.Parameters.Add("@qty", SqlDbType.Decimal)
            CMD.Parameters.Add("@rate", SqlDbType.Money)
            For Each R As DataGridViewRow In Rows
                CMD.Parameters("@ctrlno").Value = CInt(Val(R.Cells(COLCTRLNO).Value))
                CMD.Parameters("@qty").Value = CDec(Val(R.Cells(COLLUQTY).Value))
                CMD.Parameters("@rate").Value = CDec(Val(R.Cells(COLRATE).Value))
                CMD.ExecuteNonQuery()
            Next
            TR.Commit()
        End Using
        MsgBox("Purchase Order No. " & G_PONO & " updated")
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FillItems()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Grid1.Rows.Clear()
        BRetrieve()
        PuTTotal()
    End Sub

    Private Sub PbCStore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PbCStore.SelectedIndexChanged
        FillItems()
    End Sub

    Private Sub PbCStore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PbCStore.KeyDown
        If e.KeyCode = Keys.Enter Then DateTimePicker1.Focus()
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then PBCSeller.Focus()
        If e.KeyCode = Keys.Escape Then PbCStore.Focus()
    End Sub

    Private Sub PBCSeller_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PBCSeller.KeyDown
        If e.KeyCode = Keys.Enter Then Grid1.Focus()
        If e.KeyCode = Keys.Escape Then DateTimePicker1.Focus()
    End Sub

    Private Sub TBSaleTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBSaleTax.KeyDown
        If e.KeyCode = Keys.Enter Then TBOTherCharges.Focus()
        If e.KeyCode = Keys.Escape Then Grid1.Focus()
    End Sub

    Private Sub TBOTherCharges_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBOTherCharges.KeyDown
        If e.KeyCode = Keys.Enter Then TBDiscount.Focus()
        If e.KeyCode = Keys.Escape Then Grid1.Focus()
    End Sub

    Private Sub TBDiscount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
        If e.KeyCode = Keys.Escape Then TBOTherCharges.Focus()
    End Sub

    Private Sub Totals_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDiscount.TextChanged, TBOTherCharges.TextChanged, TBSaleTax.TextChanged
        TBTotalAmount.Text = Format(Val(TBAmount.Text) + Val(TBCGST.Text) + Val(TBSGST.Text) + Val(TBIGST.Text) + Val(TBSaleTax.Text) + Val(TBEXCISE.Text) + Val(TBTCS.Text) - Val(TBDiscount.Text) + Val(TBOTherCharges.Text), "#0.00")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        SaveCurrentPosting()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        GetOldVouchers(1)
        If Not IsNothing(Pre_Vou) Then RepeatEntry()
    End Sub
End Class
