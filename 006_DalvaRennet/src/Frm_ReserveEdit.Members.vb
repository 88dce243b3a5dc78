Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_ReserveEdit
    Sub FindGCom()
        Dim DR As DataRow = GetDRParams("select top 1 room.rno,room.roomwing from room join wings on wings.wingno=room.roomwing where wings.description=@roomtype order by room.rno", _
            New SqlParameter("@roomtype", ComboBoxRoomType.Text.Trim))
        If IsNothing(DR) Or ComboBoxRentType.SelectedValue Is Nothing Or ComboBoxFoodPlan.SelectedItem Is Nothing Then Exit Sub
        Dim DRS As DataRow = GetDRParams("select top 1 rent1,rent2 from gcomset where comno=(select comno from sptbrs where ctrlno=@ctrlno) and wingno=@wing and fptype=@fptype and renttype1=@renttype", _
            New SqlParameter("@ctrlno", G_RS_CtrlNo), New SqlParameter("@wing", DR("roomwing")), _
            New SqlParameter("@fptype", CType(ComboBoxFoodPlan.SelectedItem, DataRowView)("plantype")), New SqlParameter("@renttype", ComboBoxRentType.SelectedValue))
        If IsNothing(DRS) Then
            TbNumberRent1.Text = Format(GetTariff(ComboBoxRentType.SelectedValue, DR("rno"), 1, DateTimePicker1.Value, 0), "#0.00")
            TbNumberRent2.Text = Format(GetTariff(ComboBoxRentType.SelectedValue, DR("rno"), 2, DateTimePicker1.Value, 0), "#0.00")
        Else
            TbNumberRent1.Text = Format(DRS("rent1"), "#0.00")
            TbNumberRent2.Text = Format(DRS("rent2"), "#0.00")
        End If
    End Sub

    Sub CellClick(ByVal RowIndex As Integer)
        Dim Picked() As String = Split(Givenothing(GridBlock.Rows(RowIndex).Cells(2).Value, "").ToString, ",")
        Dim DS As New DataSet
        Using da As New SqlDataAdapter("select room.rno from room join wings on wings.wingno=room.roomwing where wings.description=@roomtype order by room.rno", CnString)
            da.SelectCommand.Parameters.AddWithValue("@roomtype", Givenothing(GridBlock.Rows(RowIndex).Cells(0).Value, "").ToString.Trim)
            da.Fill(DS, "rooms")
        End Using
        Dim Checked As Integer = 0
        ListView1.Items.Clear()
        For Each R As DataRow In DS.Tables("rooms").Rows
            Dim itm As ListViewItem = ListView1.Items.Add(R("rno").ToString)
            For Each P As String In Picked
                If P.Trim = R("rno").ToString Then itm.Checked = True : Checked += 1
            Next
        Next
        LabelSelection.Text = Checked & " / " & ListView1.Items.Count
    End Sub
End Class
