' Keeps the room types of a hotel, chosen through a chain of lists. The outlet and city pick the
' hotel list in GetHotels, the hotel picks the grid in UpdateDGV, and each grid reload clears the
' edit field through BClear. Started is set only at the end of Load, so the selection events
' raised while the combos are bound do nothing until then. m_Key is 0 for a new type and a ctrlno
' when a row has been double-clicked. Save refuses a name the hotel already has, and Delete
' refuses a type that rent periods or chalans refer to.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_TA_RoomTypes
    ''' <summary>
    ''' Holds the outlet, c, hotel and dgv tables. Each is cleared by name before it is refilled.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Guards GetHotels and UpdateDGV, so bindings made during Load run no queries.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Holds the ctrlno of the room type being edited, or 0 for a new one.
    ''' </summary>
    Dim m_Key As Integer
    Sub GetHotels()
        If Not Started Then Exit Sub
        ' Without both an outlet and a city the hotel list and the grid are left as they are.
        If IsNothing(ComboBoxOutlet.SelectedValue) Or IsNothing(CB_City.SelectedValue) Then Exit Sub
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select ctrlno,hotelname from ta_hotel where toutlet=@outlet and citycode=@city order by hotelname", CN)
            DA.SelectCommand.Parameters.AddWithValue("@outlet", ComboBoxOutlet.SelectedValue)
            DA.SelectCommand.Parameters.AddWithValue("@city", CB_City.SelectedValue)
            DSClear(DS, "hotel")
            DA.Fill(DS, "hotel")
        End Using
        ' Rebinding may raise CB_Hotel's own SelectedIndexChanged, which also calls UpdateDGV.
        With CB_Hotel
            .DataSource = DS.Tables("hotel")
            .DisplayMember = "hotelname"
            .ValueMember = "ctrlno"
        End With
        ' Called directly so the grid follows the new hotel list whether or not rebinding raised
        ' the combo's event.
        UpdateDGV()
    End Sub

    Sub UpdateDGV()
        If Not Started Then Exit Sub
        ' An empty hotel list unbinds the grid and clears the field, so the room types of the
        ' previous hotel do not stay on screen.
        If IsNothing(CB_Hotel.SelectedValue) Then DGV1.DataSource = Nothing : BClear() : Exit Sub
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select ctrlno,roomtype [Room Type] from ta_roomtype where hotelno=@hotelno order by roomtype", CN)
            DA.SelectCommand.Parameters.AddWithValue("@hotelno", CB_Hotel.SelectedValue)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("Room Type").Width = 300
        ' Resets m_Key, so after any reload the next Save inserts.
        BClear()
    End Sub

    Sub BClear()
        m_Key = 0
        TBRoomType.Text = ""
        TBRoomType.Focus()
    End Sub

    Private Sub Frm_TA_RoomTypes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TA_RoomTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Bound before Started is set, so the events this binding may raise are ignored.
        ExecuteSQLDs(DS, "select * from toutlet", "outlet", 10000000, 0, "org")
        With ComboBoxOutlet
            .DataSource = DS.Tables("outlet")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        ExecuteSQLDs(DS, "select * from ta_city order by cityname", "c", 10000000, 0, "org")
        With CB_City
            .DataSource = DS.Tables("c")
            .DisplayMember = "cityname"
            .ValueMember = "ctrlno"
        End With
        Started = True
        ' Fills the hotel list, then through UpdateDGV the grid for the first hotel.
        GetHotels()
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        ' Goes through GetHotels, which checks Started itself.
        GetHotels()
    End Sub

    Private Sub CB_City_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_City.SelectedIndexChanged
        GetHotels()
    End Sub

    Private Sub CB_Hotel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Hotel.SelectedIndexChanged
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ' Taking the key from the hidden ctrlno column turns the next Save into an update.
        m_Key = DGV1.Rows(e.RowIndex).Cells("ctrlno").Value
        TBRoomType.Text = GiveNull(DGV1.Rows(e.RowIndex).Cells("Room Type").Value, "")
        TBRoomType.Focus()
    End Sub

    Private Sub TBRoomType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRoomType.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BClear()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If IsNothing(CB_Hotel.SelectedValue) Then MsgBox("Select the Hotel") : Exit Sub
        If Trim(TBRoomType.Text) = "" Then MsgBox("Room Type cannot be blank") : TBRoomType.Focus() : Exit Sub
        ' Looks for another row of the same hotel with the same trimmed name. The row being edited
        ' is excluded by ctrlno, and with m_Key at 0 any match blocks the save. Option Compare
        ' Text does not reach this SQL comparison; the database decides whether case matters.
        If Not IsNothing(GetDRParams("select ctrlno from ta_roomtype where hotelno=@hotelno and roomtype=@roomtype and ctrlno<>@key", New SqlParameter("@hotelno", CB_Hotel.SelectedValue), New SqlParameter("@roomtype", Trim(TBRoomType.Text)), New SqlParameter("@key", m_Key))) Then
            MsgBox("This Room Type is already there for the Hotel") : TBRoomType.Focus() : Exit Sub
        End If
        Try
            If m_Key = 0 Then
                ' The name is stored trimmed, matching the value the duplicate check used.
                ExecuteSQLWithParams("insert into ta_roomtype (hotelno,roomtype) values (@hotelno,@roomtype)", New SqlParameter("@hotelno", CB_Hotel.SelectedValue), New SqlParameter("@roomtype", Trim(TBRoomType.Text)))
            Else
                ' Only the name changes, and the row keeps the hotel it was created under.
                ExecuteSQLWithParams("update ta_roomtype set roomtype=@roomtype where ctrlno=@key", New SqlParameter("@key", m_Key), New SqlParameter("@roomtype", Trim(TBRoomType.Text)))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' The reload clears the field and resets m_Key.
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If m_Key = 0 Then Exit Sub
        ' A type referred to by any ta_rentperiod or ta_chalan row is refused, so lines already
        ' recorded are not left pointing at a deleted row.
        If Not IsNothing(GetDRParams("select roomtype from ta_rentperiod where roomtype=@key union select htl_roomtype from ta_chalan where htl_roomtype=@key", New SqlParameter("@key", m_Key))) Then MsgBox("This entry is in use and cannot be deleted") : Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        ' Runs only after the in-use check and a Yes answer.
        ExecuteSQLWithParams("delete from ta_roomtype where ctrlno=@key", New SqlParameter("@key", m_Key))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
