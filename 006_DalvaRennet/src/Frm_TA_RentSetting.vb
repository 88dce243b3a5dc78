' Maintains room rents for travel agent bookings per hotel rate period. The outlet and city select
' a hotel, the hotel's rate periods fill DGV1, and the rents for the selected period and food plan
' fill DGV2. Each selection change cascades down a chain: outlet or city to GetHotels, GetHotels
' to BRefresh1, BRefresh1 to BRefresh, and BRefresh to GetRoomType. Every query result goes into
' one shared DataSet under its own table name. The Starting flag holds back that cascade while
' Load binds the lists, because setting a DataSource raises SelectedIndexChanged. BNew/Bsave and
' BEdit/BUpdate switch the buttons and the six rate boxes into entry mode, and BCancel returns the
' form to browse mode.
Option Compare Text
Imports JalroDex.Class1
Public Class Frm_TA_RentSetting
    ''' <summary>
    ''' Shared by every loader: each query fills its own named table (outlet, ta, roomtype, dgv, fp,
    ''' c, hotel, 1), and the controls bind to those tables.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' True only while Load binds the lists; GetTravelAgent, GetHotels, BRefresh and BRefresh1
    ''' return at once while it is set.
    ''' </summary>
    Dim Starting As Boolean
    ''' <summary>
    ''' Holds the ctrlno of the DGV2 row taken by BEdit, which BUpdate uses in its where clause.
    ''' </summary>
    Dim EditCtrlNo As Object
    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_TA_RentSetting_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_TA_RentSetting_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_TA_RentSetting_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Starting = True
        ' Binding the outlet list raises its SelectedIndexChanged, but GetTravelAgent and
        ' GetHotels return at once because Starting is still True.
        ExecuteSQLDs(DS, "select * from toutlet", "outlet", 10000000, 0, "org")
        With Me.ComboBoxOutlet
            .DataSource = DS.Tables("outlet")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        SetIndex(ComboBoxOutlet, GetCatelog(Me, 1, 0))
        GetCity()
        SetIndex(CB_City, GetCatelog(Me, 2, 0))
        ' Binding the food plan list raises its handler, which calls BRefresh; that also returns
        ' early here.
        GetFoodPlan()
        ' Starting is cleared before the hotels of the city, if any, are listed. GetHotels loads the rate
        ' periods (BRefresh1), then BRefresh fills the rent grid for the current period.
        Starting = False
        ' Without a selected city no hotels are queried; ComboBoxTA is filled only by a later
        ' outlet change, because GetTravelAgent was skipped while Starting was True.
        If Not IsNothing(CB_City.SelectedValue) Then GetHotels()
        BRefresh()
    End Sub

    ''' <summary>
    ''' GetRoomType runs again here so the room type list follows the new hotel even when BRefresh
    ''' exits early, for example when no period row is current.
    ''' </summary>
    Private Sub CB_Hotel_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_Hotel.SelectedIndexChanged
        BRefresh1()
        GetRoomType()

    End Sub

    Private Sub CB_City_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_City.SelectedIndexChanged
        GetHotels()
    End Sub
    ''' <summary>
    ''' Lists the travel agents of the selected outlet by name and selects the first; skipped while
    ''' Starting is set or when no outlet is selected.
    ''' </summary>
    Public Sub GetTravelAgent()
        If Starting Then
            Exit Sub
        End If
        If IsNothing(ComboBoxOutlet.SelectedItem) Then Exit Sub
        ExecuteSQLDs(DS, "select * from travelagent where outlet=" & Me.ComboBoxOutlet.SelectedValue & " order by name", "ta", 10000000, 0, "org")
        With Me.ComboBoxTA
            .DataSource = DS.Tables("ta")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        SetIndex(Me.ComboBoxTA, 0)
    End Sub
    ''' <summary>
    ''' Binds CB_RoomType to the room types of the selected hotel, valued by ctrlno, which is the id
    ''' Bsave stores in ta_rentperiod.roomtype; any exception is caught and ignored.
    ''' </summary>
    Public Sub GetRoomType()
        Try
            If IsNothing(Me.CB_Hotel.SelectedValue) Then Exit Sub
            ExecuteSQLDs(DS, "select * from Ta_roomtype where  hotelno=" & Me.CB_Hotel.SelectedValue, "roomtype", 10000000, 0, "org")
            With Me.CB_RoomType
                .DataSource = DS.Tables("roomtype")
                .DisplayMember = "roomtype"
                .ValueMember = "ctrlno"
            End With
            SetIndex(Me.CB_RoomType, 0)
        Catch ex As Exception

        End Try
     
    End Sub
    ''' <summary>
    ''' Returns to browse mode: only Edit, New and Refresh stay usable, and the entry fields lock
    ''' but keep their text.
    ''' </summary>
    Public Sub BCancel()
        Me.ButtonEdit.Enabled = True
        Me.ButtonUpdate.Enabled = False
        Me.ButtonNew.Enabled = True
        Me.ButtonSave.Enabled = False
        Me.ButtonCancel.Enabled = False
        Me.ButtonRefresh.Enabled = True
        Me.CB_RoomType.Enabled = False
        Me.TBRateSingle.Enabled = False
        Me.TBRateDouble.Enabled = False
        Me.TBExBed.Enabled = False
        Me.TBRateSingle1.Enabled = False
        Me.TBRateDouble1.Enabled = False
        Me.TBExBed1.Enabled = False
        Me.DGV2.Enabled = True
        Me.DGV2.Focus()
    End Sub
    ''' <summary>
    ''' Enters new mode: clears and unlocks the six rate boxes and the room type list, and locks
    ''' DGV2 so only Save or Cancel ends the entry.
    ''' </summary>
    Public Sub BNew()
        Me.ButtonEdit.Enabled = False
        Me.ButtonUpdate.Enabled = False
        Me.ButtonNew.Enabled = False
        Me.ButtonSave.Enabled = True
        Me.ButtonCancel.Enabled = True
        Me.ButtonRefresh.Enabled = False
        Me.CB_RoomType.Enabled = True
        Me.TBrateSingle.Text = ""
        Me.TBRateDouble.Text = ""
        Me.TBExBed.Text = ""
        Me.TBRateSingle1.Text = ""
        Me.TBRateDouble1.Text = ""
        Me.TBExBed1.Text = ""
        Me.TBRateSingle.Enabled = True
        Me.TBRateDouble.Enabled = True
        Me.TBExBed.Enabled = True
        Me.TBRateSingle1.Enabled = True
        Me.TBRateDouble1.Enabled = True
        Me.TBExBed1.Enabled = True
        Me.DGV2.Enabled = False
        Me.CB_RoomType.Focus()

    End Sub
    ''' <summary>
    ''' Inserts the entered rents as a new ta_rentperiod row for the current DGV1 period and the
    ''' selected food plan.
    ''' </summary>
    Public Sub Bsave()
        If IsNothing(Me.DGV1.CurrentRow) Then Exit Sub
        ' The duplicate check covers only the DGV2 rows, which belong to the current period and
        ' food plan, so the same room type may be stored under another food plan.
        For i = 0 To Me.DGV2.Rows.Count - 1
            ' Option Compare Text makes this comparison case-insensitive, so "Deluxe" and "deluxe"
            ' count as the same room type.
            If Me.DGV2.Rows(i).Cells("roomtypename").Value = Me.CB_RoomType.Text Then
                MsgBox("You cannot make duplicate entry for any room type")
                Exit Sub
            End If
        Next

        ' Val reads the leading number of each box: "1500" gives 1500, "12abc" gives 12, and an
        ' empty box gives 0.
        ExecuteSQL("insert into ta_rentperiod (tableno,roomtype,foodplan,ratesingle,ratedouble,extrabed,ratesingle1,ratedouble1,extrabed1) values (" & Me.DGV1.CurrentRow.Cells("ctrlno").Value & "," & Me.CB_RoomType.SelectedValue & "," & Me.CB_Foodplan.SelectedValue & "," & Val(Me.TBrateSingle.Text) & "," & Val(Me.TBRateDouble.Text) & "," & Val(Me.TBExBed.Text) & "," & Val(Me.TBrateSingle1.Text) & "," & Val(Me.TBRateDouble1.Text) & "," & Val(Me.TBExBed1.Text) & ")", 0, 999999999, "org")
        BRefresh()
        ' BNew clears the boxes and stays in new mode, so several room types can be entered one
        ' after another.
        BNew()
    End Sub
    Public Sub BEdit()
        ' With On Error Resume Next, a failing step, such as a cell value that cannot be turned
        ' into text, is skipped and the form still switches to edit mode.
        On Error Resume Next
        If IsNothing(Me.DGV2.CurrentRow) Then
            Exit Sub
        End If
        Me.ButtonEdit.Enabled = False
        Me.ButtonUpdate.Enabled = True
        Me.ButtonNew.Enabled = False
        Me.ButtonSave.Enabled = False
        Me.ButtonCancel.Enabled = True
        Me.ButtonRefresh.Enabled = False
        Me.CB_RoomType.Enabled = True
        ' Selecting by the stored roomtype id works because the ValueMember of CB_RoomType is the
        ' ctrlno of ta_roomtype.
        Me.CB_RoomType.SelectedValue = Me.DGV2.CurrentRow.Cells("roomtype").Value
        EditCtrlNo = Me.DGV2.CurrentRow.Cells("ctrlno").Value
        Me.TBrateSingle.Text = Me.DGV2.CurrentRow.Cells("ratesingle").Value
        Me.TBRateDouble.Text = Me.DGV2.CurrentRow.Cells("ratedouble").Value
        Me.TBExBed.Text = Me.DGV2.CurrentRow.Cells("extrabed").Value
        Me.TBrateSingle1.Text = Me.DGV2.CurrentRow.Cells("ratesingle1").Value
        Me.TBRateDouble1.Text = Me.DGV2.CurrentRow.Cells("ratedouble1").Value
        Me.TBExBed1.Text = Me.DGV2.CurrentRow.Cells("extrabed1").Value
        
        Me.TBRateSingle.Enabled = True
        Me.TBRateDouble.Enabled = True
        Me.TBExBed.Enabled = True
        Me.TBRateSingle1.Enabled = True
        Me.TBRateDouble1.Enabled = True
        Me.TBExBed1.Enabled = True
        ' DGV2 stays disabled while editing, but a food plan, hotel, city or outlet change
        ' reloads it, so BUpdate writes back by the ctrlno kept above, not its current row.
        Me.DGV2.Enabled = False
        Me.CB_RoomType.Focus()

    End Sub
    Public Sub BUpdate()
        ' Only the six rate columns are written, each read with Val as in Bsave; a different room
        ' type chosen while editing is not stored.
        ExecuteSQL("update ta_rentperiod set ratesingle=" & Val(Me.TBrateSingle.Text) & ",ratedouble=" & Val(Me.TBRateDouble.Text) & ",extrabed=" & Val(Me.TBExBed.Text) & ",ratesingle1=" & Val(Me.TBrateSingle1.Text) & ",ratedouble1=" & Val(Me.TBRateDouble1.Text) & ",extrabed1=" & Val(Me.TBExBed1.Text) & " where ctrlno=" & EditCtrlNo, 0, 999999999, "org")

        BRefresh()
        ' BCancel returns the form to browse mode after the grid is reloaded.
        BCancel()
    End Sub
    ''' <summary>
    ''' Reloads DGV2 with the rents for the current DGV1 period and the selected food plan, then
    ''' hides the key columns and formats both rate sets.
    ''' </summary>
    Public Sub BRefresh()
        If Starting Then
            Exit Sub
        End If
        If IsNothing(Me.DGV1.CurrentRow) Then Exit Sub
        ' The subquery names each room type: tableno leads to the period's hotelno in
        ' ta_rateperiod, and the ta_roomtype row of that hotel whose ctrlno equals roomtype gives
        ' the name.
        ExecuteSQLDs(DS, "select (select roomtype from ta_roomtype where hotelno=(select hotelno from ta_rateperiod where ctrlno=ta_rentperiod.tableno) and ctrlno=ta_rentperiod.roomtype) roomtypename , * from ta_rentperiod where tableno=" & Me.DGV1.CurrentRow.Cells("ctrlno").Value & " and foodplan=" & Me.CB_Foodplan.SelectedValue, "dgv", 10000000, 0, "org")
        ' Common width in pixels for the six rate columns; the room type name column gets 120.
        Dim W As Integer = 92
        Me.DGV2.DataSource = DS.Tables("dgv")
        Me.DGV2.Columns("ctrlno").Visible = False
        Me.DGV2.Columns("tableno").Visible = False
        Me.DGV2.Columns("foodplan").Visible = False
        Me.DGV2.Columns("roomtype").Visible = False
        Me.DGV2.Columns("roomtypename").HeaderText = "Room Type"
        Me.DGV2.Columns("ratesingle").HeaderText = "Rent for Single"
        Me.DGV2.Columns("ratedouble").HeaderText = "Rent For Double"
        Me.DGV2.Columns("extrabed").HeaderText = "extrabed"
        ' Yellow marks the first rate set; the second set, whose names end in 1, is colored pink
        ' below and shows the same headers.
        Me.DGV2.Columns("ratesingle").DefaultCellStyle.BackColor = Color.Yellow
        Me.DGV2.Columns("ratedouble").DefaultCellStyle.BackColor = Color.Yellow
        Me.DGV2.Columns("extrabed").DefaultCellStyle.BackColor = Color.Yellow
        Me.DGV2.Columns("roomtypename").Width = 120
        Me.DGV2.Columns("ratesingle").Width = W
        Me.DGV2.Columns("ratedouble").Width = W
        Me.DGV2.Columns("extrabed").Width = W

        ' "#0.00" shows two decimals and at least one integer digit: 1500 shows as 1500.00 and 0.5
        ' as 0.50.
        Me.DGV2.Columns("ratesingle").DefaultCellStyle.Format = "#0.00"
        Me.DGV2.Columns("ratedouble").DefaultCellStyle.Format = "#0.00"
        Me.DGV2.Columns("extrabed").DefaultCellStyle.Format = "#0.00"

        Me.DGV2.Columns("ratesingle").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DGV2.Columns("ratedouble").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DGV2.Columns("extrabed").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        Me.DGV2.Columns("ratesingle1").HeaderText = "Rent for Single"
        Me.DGV2.Columns("ratedouble1").HeaderText = "Rent For Double"
        Me.DGV2.Columns("extrabed1").HeaderText = "extrabed"
        Me.DGV2.Columns("ratesingle1").DefaultCellStyle.BackColor = Color.LightPink
        Me.DGV2.Columns("ratedouble1").DefaultCellStyle.BackColor = Color.LightPink
        Me.DGV2.Columns("extrabed1").DefaultCellStyle.BackColor = Color.LightPink
        Me.DGV2.Columns("ratesingle1").Width = W
        Me.DGV2.Columns("ratedouble1").Width = W
        Me.DGV2.Columns("extrabed1").Width = W

        Me.DGV2.Columns("ratesingle1").DefaultCellStyle.Format = "#0.00"
        Me.DGV2.Columns("ratedouble1").DefaultCellStyle.Format = "#0.00"
        Me.DGV2.Columns("extrabed1").DefaultCellStyle.Format = "#0.00"

        Me.DGV2.Columns("ratesingle1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DGV2.Columns("ratedouble1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DGV2.Columns("extrabed1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Rebinds the room type list to the current hotel once the grid is loaded.
        Me.GetRoomType()

    End Sub
    ''' <summary>
    ''' Lists the food plans ordered by plantype and selects the first; BRefresh filters by the
    ''' plantype value and Bsave stores it.
    ''' </summary>
    Public Sub GetFoodPlan()
        ExecuteSQLDs(DS, "select * from gfoodplan order by plantype", "fp", 10000000, 0, "org")
        With Me.CB_Foodplan
            .DataSource = DS.Tables("fp")
            .DisplayMember = "name"
            .ValueMember = "plantype"
        End With
        SetIndex(Me.CB_Foodplan, 0)
    End Sub
    ''' <summary>
    ''' Lists the cities by name, valued by ctrlno, which GetHotels matches against
    ''' ta_hotel.citycode.
    ''' </summary>
    Public Sub GetCity()
        ExecuteSQLDs(DS, "select * from ta_city order by cityname", "c", 10000000, 0, "org")
        With Me.CB_City
            .DataSource = DS.Tables("c")
            .DisplayMember = "cityname"
            .ValueMember = "ctrlno"
        End With
        SetIndex(Me.CB_City, 0)
    End Sub
    ''' <summary>
    ''' Lists the hotels of the selected outlet and city, selects the first, then reloads that
    ''' hotel's periods.
    ''' </summary>
    Public Sub GetHotels()
        If Starting Then
            Exit Sub
        End If
        ExecuteSQLDs(DS, "select * from ta_hotel where toutlet=" & Me.ComboBoxOutlet.SelectedValue & " and citycode=" & Me.CB_City.SelectedValue, "hotel", 10000000, 0, "org")

        With Me.CB_Hotel
            .DataSource = DS.Tables("hotel")
            .DisplayMember = "hotelname"
            .ValueMember = "ctrlno"
        End With
        SetIndex(Me.CB_Hotel, 0)
        ' The hotel handler may already have run BRefresh1 during binding; this call also covers
        ' an empty hotel list, where BRefresh1 clears DGV1.
        BRefresh1()
    End Sub

    ''' <summary>
    ''' A food plan change only refilters DGV2; the periods in DGV1 do not depend on it.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_Foodplan.SelectedIndexChanged
        BRefresh()
    End Sub
    ''' <summary>
    ''' Loads the rate periods of the selected hotel into DGV1 ordered by start date, then loads the
    ''' rents of the period that becomes current.
    ''' </summary>
    Public Sub BRefresh1()
        If Starting Then
            Exit Sub
        End If
        ' An empty hotel list or a list with no selected value clears DGV1, so no rent is saved
        ' into the periods of a hotel listed before.
        If Me.CB_Hotel.Items.Count = 0 Then
            Me.DGV1.DataSource = Nothing
            Exit Sub
        End If
        If IsNothing(Me.CB_Hotel.SelectedValue) Then
            Me.DGV1.DataSource = Nothing
            Exit Sub
        End If
        ' Any exception while loading is caught and ignored, so no message is shown.
        Try
            ExecuteSQLDs(DS, "select * from ta_rateperiod where hotelno=" & Me.CB_Hotel.SelectedValue & " order by sdt", "1", 10000000, 0, "org")
            ' The grid keeps its designer columns, each tied to a field by DataPropertyName, so
            ' other fields of ta_rateperiod are not shown.
            Me.DGV1.AutoGenerateColumns = False
            Me.DGV1.Columns("sdt").DataPropertyName = "sdt"
            Me.DGV1.Columns("edt").DataPropertyName = "edt"
            Me.DGV1.Columns("ctrlno").DataPropertyName = "ctrlno"
            ' Shows the day, the abbreviated month name and the four-digit year.
            Me.DGV1.Columns("sdt").DefaultCellStyle.Format = "dd MMM yyyy"
            Me.DGV1.Columns("edt").DefaultCellStyle.Format = "dd MMM yyyy"
            Me.DGV1.DataSource = DS.Tables("1")
            ' BRefresh runs only after binding because it reads DGV1.CurrentRow for the period
            ' ctrlno.
            BRefresh()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonNew_Click(sender As System.Object, e As System.EventArgs) Handles ButtonNew.Click
        BNew()
    End Sub

    Private Sub ButtonSave_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSave.Click
        Bsave()
    End Sub

    Private Sub ButtonEdit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEdit.Click
        BEdit()
    End Sub

    Private Sub ButtonUpdate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub ButtonCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCancel.Click
        BCancel()
    End Sub

    Private Sub ButtonRefresh_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    ''' <summary>
    ''' Enter moves forward through room type, the three first-set rates, the three second-set
    ''' rates, then Save or Update; Escape steps one field back, but here it cancels the entry.
    ''' </summary>
    Private Sub CB_RoomType_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CB_RoomType.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TBRateSingle.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            BCancel()
        End If
    End Sub

    Private Sub TBRateSingle_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TBRateSingle.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TBRateDouble.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ' Escape keeps focus in this box rather than going back to the room type.
            Me.TBRateSingle.Focus()
        End If
    End Sub

    Private Sub TBRateDouble_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TBRateDouble.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TBExBed.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.TBRateSingle.Focus()
        End If
    End Sub

    Private Sub TBExBed_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TBExBed.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TBRateSingle1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.TBRateDouble.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter edits the current row and N starts a new one; the grid is disabled during entry, so
    ''' these keys act only in browse mode.
    ''' </summary>
    Private Sub DGV2_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV2.KeyDown
        If e.KeyCode = Keys.Enter Then
            BEdit()
        End If
        If e.KeyCode = Keys.N Then
            BNew()
        End If
    End Sub

    Private Sub TBExBed_TextChanged(sender As System.Object, e As System.EventArgs) Handles TBExBed.TextChanged

    End Sub

    Private Sub TBRateSingle1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TBRateSingle1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TBRateDouble1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.TBExBed.Focus()
        End If
    End Sub

    Private Sub TBRateDouble1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TBRateDouble1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TBExBed1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.TBRateSingle1.Focus()
        End If
    End Sub

    Private Sub TBExBed1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TBExBed1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Save is enabled only in new mode and Update only in edit mode, so focus goes to the
            ' button that finishes the current entry.
            If ButtonSave.Enabled Then
                ButtonSave.Focus()
            Else
                ButtonUpdate.Focus()
            End If

        End If
        If e.KeyCode = Keys.Escape Then
            Me.TBRateDouble1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' An outlet change refills both lists that depend on it; each returns early while Starting is
    ''' True.
    ''' </summary>
    Private Sub ComboBoxOutlet_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        GetTravelAgent()
        GetHotels()
    End Sub

    ''' <summary>
    ''' Only shows or hides the travel agent list; its contents stay the same.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Me.ComboBoxTA.Visible = Me.CheckBox1.Checked
    End Sub
End Class
