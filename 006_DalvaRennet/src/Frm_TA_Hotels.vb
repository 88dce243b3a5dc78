' Keeps the ta_hotel list for the chosen outlet and city. Load binds the outlet and city combos
' and the travel-agent list, sets Started and fills the grid. Started makes the
' SelectedIndexChanged handlers do nothing while those bindings are made. Double-clicking a row
' copies it into the edit fields and sets m_Key, and Save inserts when m_Key is 0 and updates that
' ctrlno otherwise. Every save and delete reloads the grid, and the reload also clears the fields
' through BClear.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_TA_Hotels
    ''' <summary>
    ''' One DataSet holds all of the form's tables: outlet, c, ta and dgv. Each reload clears its
    ''' own table by name before refilling it.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Stays False until Load has bound both combos. UpdateDGV and the outlet handler check it, so
    ''' bindings made during Load run no queries.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Holds the ctrlno of the hotel being edited, or 0 for a new entry. Save and Delete branch on
    ''' it.
    ''' </summary>
    Dim m_Key As Integer
    Sub UpdateDGV()
        If Not Started Then Exit Sub
        ' Returns when either combo has no selection, for example when its table is empty, and the
        ' grid keeps whatever it showed before.
        If IsNothing(ComboBoxOutlet.SelectedValue) Or IsNothing(CB_City.SelectedValue) Then Exit Sub
        Using CN As New SqlConnection(CnString)
            ' ctrlno, notravelagent and travelagent are fetched only so the double-click handler
            ' can read them back. They are hidden below.
            Dim DA As New SqlDataAdapter("select ctrlno,hotelname [Hotel Name],add1 [Address 1],add2 [Address 2],add3 [Address 3],notravelagent,travelagent from ta_hotel where toutlet=@outlet and citycode=@city order by hotelname", CN)
            DA.SelectCommand.Parameters.AddWithValue("@outlet", ComboBoxOutlet.SelectedValue)
            DA.SelectCommand.Parameters.AddWithValue("@city", CB_City.SelectedValue)
            ' Clearing first makes Fill replace the dgv rows instead of adding to them.
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("notravelagent").Visible = False
        DGV1.Columns("travelagent").Visible = False
        DGV1.Columns("Hotel Name").Width = 250
        ' Resets m_Key to 0 after each reload, so the next Save inserts unless a row is
        ' double-clicked again.
        BClear()
    End Sub

    Sub GetTravelAgent()
        ' The agent list depends only on the outlet, so it is not reloaded when the city changes.
        If IsNothing(ComboBoxOutlet.SelectedValue) Then Exit Sub
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select code,name from travelagent where outlet=@outlet order by name", CN)
            DA.SelectCommand.Parameters.AddWithValue("@outlet", ComboBoxOutlet.SelectedValue)
            DSClear(DS, "ta")
            DA.Fill(DS, "ta")
        End Using
        With ComboBoxTA
            .DataSource = DS.Tables("ta")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
    End Sub

    Sub BClear()
        ' With m_Key at 0, the next Save becomes an insert.
        m_Key = 0
        TBHotelName.Text = ""
        TBAdd1.Text = ""
        TBAdd2.Text = ""
        TBAdd3.Text = ""
        ' Unchecking also hides ComboBoxTA through the CheckedChanged handler.
        CheckBoxTA.Checked = False
        TBHotelName.Focus()
    End Sub

    Private Sub Frm_TA_Hotels_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TA_Hotels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both combos are bound before Started is set, so any selection events raised while
        ' binding reach the Started guards and do nothing.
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
        ' Runs before Started is set because GetTravelAgent has no Started check. The grid is then
        ' filled once, explicitly, after the flag is raised.
        GetTravelAgent()
        Started = True
        UpdateDGV()
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        If Not Started Then Exit Sub
        GetTravelAgent()
        UpdateDGV()
    End Sub

    Private Sub CB_City_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_City.SelectedIndexChanged
        ' This handler has no guard of its own and relies on the Started check inside UpdateDGV.
        UpdateDGV()
    End Sub

    Private Sub CheckBoxTA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxTA.CheckedChanged
        ComboBoxTA.Visible = CheckBoxTA.Checked
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' A double-click on the column header gives row index -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim R As DataGridViewRow = DGV1.Rows(e.RowIndex)
        ' Taking the key from the hidden ctrlno column turns the next Save into an update of this
        ' hotel.
        m_Key = R.Cells("ctrlno").Value
        TBHotelName.Text = GiveNull(R.Cells("Hotel Name").Value, "")
        TBAdd1.Text = GiveNull(R.Cells("Address 1").Value, "")
        TBAdd2.Text = GiveNull(R.Cells("Address 2").Value, "")
        TBAdd3.Text = GiveNull(R.Cells("Address 3").Value, "")
        ' The box is checked only when notravelagent is 1. A value of 0 or null leaves it
        ' unchecked, which also hides the agent combo.
        CheckBoxTA.Checked = GiveNull(R.Cells("notravelagent").Value, 0) = 1
        ' The stored agent is selected only when the flag is set. Otherwise the combo keeps its
        ' current selection.
        If CheckBoxTA.Checked Then ComboBoxTA.SelectedValue = CInt(R.Cells("travelagent").Value)
        TBHotelName.Focus()
    End Sub

    Private Sub TBHotelName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBHotelName.KeyDown
        If e.KeyCode = Keys.Enter Then TBAdd1.Focus()
    End Sub

    Private Sub TBAdd1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdd1.KeyDown
        If e.KeyCode = Keys.Enter Then TBAdd2.Focus()
    End Sub

    Private Sub TBAdd2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdd2.KeyDown
        If e.KeyCode = Keys.Enter Then TBAdd3.Focus()
    End Sub

    Private Sub TBAdd3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdd3.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBoxTA.Focus()
    End Sub

    Private Sub CheckBoxTA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxTA.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter skips the agent combo when the box is unchecked, because the combo is hidden
            ' then.
            If CheckBoxTA.Checked Then ComboBoxTA.Focus() Else ButtonSave.Focus()
        End If
    End Sub

    Private Sub ComboBoxTA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxTA.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BClear()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Trim(TBHotelName.Text) = "" Then MsgBox("Hotel Name cannot be blank") : TBHotelName.Focus() : Exit Sub
        If IsNothing(ComboBoxOutlet.SelectedValue) Or IsNothing(CB_City.SelectedValue) Then MsgBox("Select the Outlet and the City") : Exit Sub
        ' An agent is required only when the box is checked.
        If CheckBoxTA.Checked And IsNothing(ComboBoxTA.SelectedValue) Then MsgBox("Select the Travel Agent") : ComboBoxTA.Focus() : Exit Sub
        ' One parameter array serves both the insert and the update, and the insert does not use
        ' @key. When unchecked, both notravelagent and travelagent are stored as 0. When checked,
        ' they are 1 and the chosen agent's code.
        Dim P() As SqlParameter = {New SqlParameter("@key", m_Key), New SqlParameter("@hotelname", TBHotelName.Text), New SqlParameter("@add1", TBAdd1.Text), New SqlParameter("@add2", TBAdd2.Text), New SqlParameter("@add3", TBAdd3.Text), _
            New SqlParameter("@outlet", ComboBoxOutlet.SelectedValue), New SqlParameter("@city", CB_City.SelectedValue), New SqlParameter("@notravelagent", IIf(CheckBoxTA.Checked, 1, 0)), New SqlParameter("@travelagent", IIf(CheckBoxTA.Checked, ComboBoxTA.SelectedValue, 0))}
        Try
            If m_Key = 0 Then
                ExecuteSQLWithParams("insert into ta_hotel (hotelname,add1,add2,add3,toutlet,citycode,notravelagent,travelagent) values (@hotelname,@add1,@add2,@add3,@outlet,@city,@notravelagent,@travelagent)", P)
            Else
                ' The update also writes the outlet and city currently selected in the combos.
                ' Changing either combo after a double-click and then saving moves the hotel to
                ' that outlet or city.
                ExecuteSQLWithParams("update ta_hotel set hotelname=@hotelname,add1=@add1,add2=@add2,add3=@add3,toutlet=@outlet,citycode=@city,notravelagent=@notravelagent,travelagent=@travelagent where ctrlno=@key", P)
            End If
        Catch ex As Exception
            ' On failure the grid is not reloaded and the typed values stay in the fields.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' The reload also clears the fields and resets m_Key.
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ' Nothing to delete until a row has been double-clicked.
        If m_Key = 0 Then Exit Sub
        ' The union returns a row if either ta_roomtype or ta_rateperiod refers to the hotel. Any
        ' such row blocks the delete.
        If Not IsNothing(GetDRParams("select hotelno from ta_roomtype where hotelno=@key union select hotelno from ta_rateperiod where hotelno=@key", New SqlParameter("@key", m_Key))) Then MsgBox("This entry is in use and cannot be deleted") : Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        ' Runs only after the in-use check and a Yes answer. The grid reload then clears the
        ' fields.
        ExecuteSQLWithParams("delete from ta_hotel where ctrlno=@key", New SqlParameter("@key", m_Key))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
