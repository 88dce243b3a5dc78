Imports System.Data.SqlClient

Partial Public Class Frm_TSN_Starter
    Sub LoadTables()
        Dim DS As New DataSet
        ExecuteSQLDs(DS, "select tno,kots=(select count(*) from currentkot where pend_type=1 and pend_code=kottable.tno),bills=(select count(*) from currentkot where pend_type=1 and pend_code=kottable.tno and bno<>0) from kottable order by ctrlno", "tables")
        LVTables.Items.Clear()
        For Each R As DataRow In DS.Tables("tables").Rows
            Dim itm As ListViewItem = LVTables.Items.Add(R("tno").ToString.Trim)
            itm.ImageIndex = IIf(R("bills") > 0, 2, IIf(R("kots") > 0, 1, 0))
            itm.SubItems.Add(IIf(R("bills") > 0, "2", "1"))
            If itm.Text = Trim("" & m_Table) Then itm.Selected = True
        Next
    End Sub

    Sub ShowPanel(ByVal PanelNo As Integer)
        Dim Panels() As Panel = {PanelTable, PanelRooms, PanelDDLY, PanelGroup, PanelClass, PanelSubClass, PanelItems}
        For I As Integer = 0 To Panels.Length - 1
            Panels(I).Visible = (I + 1 = PanelNo)
        Next
        If PanelNo >= CTables And PanelNo <= CITEMS Then Panels(PanelNo - 1).BringToFront()
    End Sub

    Sub LoadBill()
        If mPendType = 3 Then LoadBillDDLY() : Exit Sub
        LVBill.Items.Clear()
        Dim PendCode As String
        If mPendType = 1 Then
            If LVTables.SelectedItems.Count = 0 Then Exit Sub
            PendCode = LVTables.SelectedItems(0).Text
        Else
            If LVRooms.SelectedItems.Count = 0 Then Exit Sub
            PendCode = LVRooms.SelectedItems(0).SubItems(3).Text
        End If
        Dim DS As New DataSet
        Using da As New SqlDataAdapter("select kotctrlno,qty,(select name from kitprime where icode=(select icode from kitmast where code=currentkot.code)) name from currentkot where pend_type=@pendtype and pend_code=@pendcode", CnString)
            da.SelectCommand.Parameters.AddWithValue("@pendtype", mPendType)
            da.SelectCommand.Parameters.AddWithValue("@pendcode", PendCode.Trim)
            da.Fill(DS, "t")
        End Using
        For Each R As DataRow In DS.Tables("t").Rows
            Dim ItemX As ListViewItem = LVBill.Items.Add(LVBill.Items.Count + 1)
            ItemX.SubItems.Add(GiveNull(R("name"), "").ToString)
            ItemX.SubItems.Add(R("qty").ToString)
            ItemX.SubItems.Add(R("kotctrlno").ToString)
            ItemX.SubItems.Add("-")
            ItemX.SubItems.Add("+")
            ItemX.SubItems.Add("X")
        Next
    End Sub
End Class
