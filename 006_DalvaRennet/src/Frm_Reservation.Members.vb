Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_Reservation
    Private Function RoomTypeRoom() As DataRow
        Return GetDRParams("select top 1 room.rno,room.roomwing from room join wings on wings.wingno=room.roomwing where wings.description=@roomtype order by room.rno", _
            New SqlParameter("@roomtype", ComboBoxRoomType.Text.Trim))
    End Function

    Private Sub TariffRents()
        Dim DR As DataRow = RoomTypeRoom()
        If IsNothing(DR) Or ComboBoxRentType.SelectedValue Is Nothing Then Exit Sub
        TbNumberRent1.Text = Format(GetTariff(ComboBoxRentType.SelectedValue, DR("rno"), 1, DateTimePicker1.Value, 0), "#0.00")
        TbNumberRent2.Text = Format(GetTariff(ComboBoxRentType.SelectedValue, DR("rno"), 2, DateTimePicker1.Value, 0), "#0.00")
    End Sub

    Sub FindGGen()
        TariffRents()
        FindStatus()
    End Sub

    Sub FindGSet()
        Dim DR As DataRow = RoomTypeRoom()
        If IsNothing(DR) Or ComboBoxRGGuestNames.SelectedItem Is Nothing Or ComboBoxFoodPlan.SelectedItem Is Nothing Then Exit Sub
        Dim DRS As DataRow = GetDRParams("select top 1 rent1,rent2 from guestset where cno=@cno and roomtype=@wing and fptype=@fptype", _
            New SqlParameter("@cno", CType(ComboBoxRGGuestNames.SelectedItem, DataRowView)("cno")), New SqlParameter("@wing", DR("roomwing")), _
            New SqlParameter("@fptype", CType(ComboBoxFoodPlan.SelectedItem, DataRowView)("plantype")))
        If IsNothing(DRS) Then
            TariffRents()
        Else
            TbNumberRent1.Text = Format(DRS("rent1"), "#0.00")
            TbNumberRent2.Text = Format(DRS("rent2"), "#0.00")
        End If
        FindStatus()
    End Sub

    Sub FindGCom()
        Dim DR As DataRow = RoomTypeRoom()
        If IsNothing(DR) Or ComboBoxCGCompanyName.SelectedItem Is Nothing Or ComboBoxFoodPlan.SelectedItem Is Nothing Or ComboBoxRentType.SelectedValue Is Nothing Then Exit Sub
        Dim DRS As DataRow = GetDRParams("select top 1 rent1,rent2 from gcomset where comno=@comno and wingno=@wing and fptype=@fptype and renttype1=@renttype", _
            New SqlParameter("@comno", CType(ComboBoxCGCompanyName.SelectedItem, DataRowView)("comno")), New SqlParameter("@wing", DR("roomwing")), _
            New SqlParameter("@fptype", CType(ComboBoxFoodPlan.SelectedItem, DataRowView)("plantype")), New SqlParameter("@renttype", ComboBoxRentType.SelectedValue))
        If IsNothing(DRS) Then
            TariffRents()
        Else
            TbNumberRent1.Text = Format(DRS("rent1"), "#0.00")
            TbNumberRent2.Text = Format(DRS("rent2"), "#0.00")
        End If
        FindStatus()
    End Sub

    Sub FindStatus()
        Dim DR As DataRow = GetDRParams("select avl=(select count(*) from room join wings on wings.wingno=room.roomwing where wings.description=@roomtype)" & _
            "-isnull((select sum(noofrooms-(arrivedrooms+cancelledrooms)) from sptbrooms_v where roomtype=@roomtype and arrivaldate<@to and departuredate>@from),0)" & _
            "-(select count(*) from room join wings on wings.wingno=room.roomwing join guest on guest.gno=room.gno where wings.description=@roomtype and room.gno<>0 and guest.expecteddep>@from)", _
            New SqlParameter("@roomtype", ComboBoxRoomType.Text.Trim), New SqlParameter("@from", DateTimePicker1.Value), New SqlParameter("@to", DateTimePicker2.Value))
        If IsNothing(DR) Then Exit Sub
        LabelAR.Text = DR("avl")
        LabelWarning.Visible = Val(TbNumberNOR.Text) > DR("avl")
    End Sub

    Sub BEDIT()
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        With DGV1.CurrentRow
            ComboBoxRoomType.Text = Givenothing(.Cells(0).Value, "")
            ComboBoxFoodPlan.Text = Givenothing(.Cells(1).Value, "")
            TbNumberNOR.Text = Givenothing(.Cells(2).Value, "")
            TbNumberRent1.Text = Givenothing(.Cells(3).Value, "")
            TbNumberRent2.Text = Givenothing(.Cells(4).Value, "")
        End With
        DeleteROW()
        TbNumberNOR.Focus()
    End Sub
End Class
