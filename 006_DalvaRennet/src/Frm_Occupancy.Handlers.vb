' Handles the events of the occupancy screen: the room chart Grid1 and its context menu, the
' occupied, vacant and date-wise lists on the other tabs, and the printouts. Room actions first
' call GetDrv, then read the selected room through DRV, m_GNo and m_RNo, where m_GNo 0 means the
' room has no guest. Many actions run parameterised SQL directly. Others store the guest or room
' number in a shared global such as G_CO_GNo and then open a form that reads it. After most
' changes CreateOCC is called again, as F5 and the first tab also do; with Option Compare Text,
' string comparisons here ignore case.
Option Compare Text
Imports System.IO
Imports System.Data.SqlClient
Imports JalroDex

Partial Public Class Frm_Occupancy

    ''' <summary>
    ''' Holds the original back colours of the cells painted red while the due-check-out button is
    ''' held down. MouseUp puts them back and empties the dictionary.
    ''' </summary>
    Dim DueColors As New Dictionary(Of DataGridViewCell, Color)

    Private Sub Frm_Occupancy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rebuilds the per-form state: the dataset, the three string dictionaries, a palette of
        ' twenty colours and the marker arrays.
        DS = New DataSet
        Dict = New ShortStringDictionary
        Dict1 = New ShortStringDictionary
        BlockStatus = New ShortStringDictionary
        carray = New Color() {Color.Orange, Color.Pink, Color.LightGreen, Color.Khaki, Color.Plum, Color.LightSalmon, Color.Aquamarine, Color.Wheat, Color.Thistle, Color.PaleTurquoise, _
            Color.Gold, Color.LightCoral, Color.YellowGreen, Color.SandyBrown, Color.Orchid, Color.SkyBlue, Color.Tan, Color.PaleGreen, Color.HotPink, Color.Silver}
        ' Both marker arrays start with two empty slots, so the bound checks in Grid1_CellPainting
        ' always have an array to test.
        ReDim picarr(1)
        ReDim picarrX(1)
        ' Starts at the value that Grid1_KeyDown pairs with the default cursor; pressing Shift
        ' toggles it.
        KeyState1 = &HFF80
        DateTimePicker1.Value = Today
    End Sub

    Private Sub Frm_Occupancy_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The chart is built for the first time once the form is on screen.
        CreateOCC()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If GetDrv() = False Then e.Cancel = True
    End Sub

    Private Sub Grid1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grid1.CellMouseDown
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        ' A right click does not move the current cell by default, so it is moved here. The menu's
        ' GetDrv then reads the clicked room, not the one selected before.
        If e.Button = Global.System.Windows.Forms.MouseButtons.Right Then Grid1.CurrentCell = Grid1(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub Grid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEnter
        ' GetDrv is skipped while UpdatingGrid1 is set; CellPainting checks the same flag.
        If UpdatingGrid1 Then Exit Sub
        GetDrv()
    End Sub

    ''' <summary>
    ''' Keeps overlay PictureBoxes aligned with their cells as the grid repaints. picarrX(row)(col)
    ''' holds a mark in slot 0 and, in slot 1, a flag that shows the mark when it equals 1;
    ''' picarr(row)(col) holds an icon. The boxes sit in the grid's container, which is why
    ''' Grid1.Left and Grid1.Top are added. Example: with the grid at (10,20) and a cell spanning x
    ''' 100 to 160 and y 20 to 40, the mark goes to (112,48) and the icon to (149,41).
    ''' </summary>
    Private Sub Grid1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        If UpdatingGrid1 Or e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        ' Rows or columns beyond the arrays, and cells with no entry, have no overlay and are
        ' skipped.
        If e.RowIndex > picarrX.GetUpperBound(0) Then Exit Sub
        If IsNothing(picarrX(e.RowIndex)) OrElse e.ColumnIndex > picarrX(e.RowIndex).GetUpperBound(0) Then Exit Sub
        If IsNothing(picarrX(e.RowIndex)(e.ColumnIndex)) Then Exit Sub
        Dim Mark As PictureBox = picarrX(e.RowIndex)(e.ColumnIndex)(0)
        If Not IsNothing(Mark) Then
            Mark.Location = New Point(Grid1.Left + e.CellBounds.Left + 2, Grid1.Top + e.CellBounds.Bottom - 12)
            Mark.Visible = picarrX(e.RowIndex)(e.ColumnIndex)(1) = 1
            ' BringToFront keeps the box above the grid in the z-order.
            Mark.BringToFront()
        End If
        If e.ColumnIndex <= picarr(e.RowIndex).GetUpperBound(0) AndAlso Not IsNothing(picarr(e.RowIndex)(e.ColumnIndex)) Then
            picarr(e.RowIndex)(e.ColumnIndex).Location = New Point(Grid1.Left + e.CellBounds.Right - 21, Grid1.Top + e.CellBounds.Top + 1)
            picarr(e.RowIndex)(e.ColumnIndex).Visible = True
            picarr(e.RowIndex)(e.ColumnIndex).BringToFront()
        End If
    End Sub

    Private Sub Grid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DoubleClick
        If GetDrv() = False Then Exit Sub
        ' An empty room opens quick check-in; an occupied one opens the guest's name and address.
        If m_GNo = 0 Then
            QuickCheckInToolStripMenuItem_Click(sender, e)
        Else
            EditNameAddressToolStripMenuItem_Click(sender, e)
        End If
    End Sub

    Private Sub Grid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.ShiftKey Then
            ' Shift flips KeyState1 between &HFF80 and 0, and the cursor shows a hand while the
            ' value is 0.
            KeyState1 = IIf(KeyState1 = &HFF80, 0, &HFF80)
            Grid1.Cursor = IIf(KeyState1 = &HFF80, Cursors.Default, Cursors.Hand)
        End If
        ' F5 rebuilds the chart.
        If e.KeyCode = Keys.F5 Then CreateOCC()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Each tab reloads its data whenever it is selected, so switching tabs also acts as a
        ' refresh.
        Select Case TabControl1.SelectedIndex
            Case 0
                CreateOCC()
            Case 1
                FillGrid2()
            Case 2
                FillGrid3()
            Case 3
                FillOccOfDay()
        End Select
    End Sub

    Private Sub TabControl3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl3.SelectedIndexChanged
        If TabControl3.SelectedIndex <> 1 Then Exit Sub
        ListBox1.Items.Clear()
        ' Dict and Dict1 share keys. Each line shows a key and the value Dict1 holds for it, for
        ' example "Deluxe : 4 Room(s)".
        For Each D As DictionaryEntry In Dict
            ListBox1.Items.Add(D.Key & " : " & Dict1(D.Key) & " Room(s)")
        Next
    End Sub

    Sub FillGrid2()
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' Only rooms whose gno is not 0 are listed, each joined to its guest row. Pax adds
            ' male, female and child, and Company is the name looked up from gcompany.
            Dim DA As New SqlDataAdapter("select [Room]=room.rnoa,[Guest Name]=guest.name,[City]=guest.city,[Check-In]=guest.ci_date,[Exp.Departure]=guest.expecteddep," & _
                "[Pax]=guest.male+guest.female+guest.child,[Rent]=guest.nettrent,[Group]=room.grpname,[Company]=(select name from gcompany where comno=guest.company) " & _
                "from room join guest on guest.gno=room.gno where room.gno<>0 order by room.rno", CN)
            DA.Fill(DT)
        End Using
        Grid2.DataSource = DT
        ' There is one row per occupied room, so the row count is the occupied-room total.
        Label12.Text = "Occupied Rooms : " & DT.Rows.Count
    End Sub

    Private Sub Grid2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid2.RowEnter
        If e.RowIndex < 0 Then Exit Sub
        With Grid2.Rows(e.RowIndex)
            Label23.Text = "Room " & .Cells("Room").Value & " : " & .Cells("Guest Name").Value
            Label24.Text = "City : " & .Cells("City").Value
            Label25.Text = "Check-In : " & Format(GiveNull(.Cells("Check-In").Value, "", 0), "dd/MM/yy HH:mm")
            Label26.Text = "Exp.Departure : " & Format(GiveNull(.Cells("Exp.Departure").Value, "", 0), "dd/MM/yy HH:mm")
            Label27.Text = "Pax : " & .Cells("Pax").Value
            Label28.Text = "Rent : " & Format(GiveNull(.Cells("Rent").Value, 0, 0), "0.00")
        End With
    End Sub

    Sub FillGrid3()
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' Vacant rooms are those with gno 0; a blank or single-space status is shown as Ready.
            Dim DA As New SqlDataAdapter("select [Room]=rnoa,[Room Type]=roomtype,[Status]=case when status in ('',' ') then 'Ready' else status end from room where gno=0 order by rno", CN)
            DA.Fill(DT)
        End Using
        Grid3.DataSource = DT
    End Sub

    ''' <summary>
    ''' A guest counts as in the house on the picked day D when checked in on or before D and the
    ''' stay ends after D. The end is co_date; for a guest not yet out, it is expecteddep if that is
    ''' still in the future, otherwise tomorrow. Example: a guest in on the 10th and out on the
    ''' 12th. On D = 11th both datediffs are 1, so the guest counts. On the 12th the second datediff
    ''' is 0, so the check-out day is left out.
    ''' </summary>
    Sub FillOccOfDay()
        Dim DT4 As New DataTable
        Dim DT5 As New DataTable
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select [Room]=room.rnoa,[Guest Name]=guest.name,[Check-In]=guest.ci_date from guest join room on room.rno=guest.rno " & _
                "where datediff(d,guest.ci_date,@dt)>=0 and datediff(d,@dt,isnull(guest.co_date,case when guest.expecteddep>getdate() then guest.expecteddep else getdate()+1 end))>0 order by room.rno", CN)
            DA.SelectCommand.Parameters.AddWithValue("@dt", DateTimePicker1.Value.Date)
            DA.Fill(DT4)
            ' The same command and @dt parameter are reused. This query returns the rooms whose
            ' rno is not among the guests meeting the first query's condition.
            DA.SelectCommand.CommandText = "select [Room]=rnoa,[Room Type]=roomtype from room where rno not in (select guest.rno from guest " & _
                "where datediff(d,guest.ci_date,@dt)>=0 and datediff(d,@dt,isnull(guest.co_date,case when guest.expecteddep>getdate() then guest.expecteddep else getdate()+1 end))>0) order by rno"
            DA.Fill(DT5)
        End Using
        Grid4.DataSource = DT4
        Grid5.DataSource = DT5
        Label46.Text = DT4.Rows.Count
        Label47.Text = DT5.Rows.Count
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Refreshes only while the date-wise tab (index 3) is showing; otherwise selecting that
        ' tab loads it.
        If TabControl1.SelectedIndex = 3 Then FillOccOfDay()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Steps the date back one day; the ValueChanged handler does the reload.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
    End Sub

    Private Sub ButtonRefreshGrid2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRefreshGrid2.Click
        FillGrid2()
    End Sub

    ''' <summary>
    ''' Hands the table, report number and title to the report viewer through the shared G_Cry
    ''' object, then shows the viewer modally. G_Cry must therefore be filled before ShowDialog.
    ''' </summary>
    Sub PrintTable(ByVal DT As DataTable, ByVal CryNo As Integer, ByVal Title As String)
        With G_Cry
            .CryNo = CryNo
            .CryPara1 = DT
            .CryTitle = Title
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub BTNPrintWIN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTNPrintWIN.Click
        ' Reloads Grid2 first, so the printout shows current data rather than the data from when
        ' the tab was last opened.
        FillGrid2()
        PrintTable(Grid2.DataSource, 160, "Occupancy Chart as on " & FormatDate(Now, "dd MMM yyyy HH:mm"))
    End Sub

    Private Sub ButtonPrintOld_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPrintOld.Click
        ' Reloads Grid4 for the picked date before printing it.
        FillOccOfDay()
        PrintTable(Grid4.DataSource, 161, "Occupancy as on " & FormatDate(DateTimePicker1.Value, "dd MMM yyyy"))
    End Sub

    Private Sub BTNHKReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTNHKReport.Click
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' The left join keeps vacant rooms. Their guest columns are null, so Pax falls back to
            ' 0 and Occupied is blank.
            Dim DA As New SqlDataAdapter("select [Room]=room.rnoa,[Room Type]=room.roomtype,[Occupied]=case when room.gno<>0 then 'Yes' else '' end,[Pax]=isnull(guest.male+guest.female+guest.child,0)," & _
                "[Exp.Departure]=guest.expecteddep,[Status]=room.status,[Status From]=room.statusdate from room left join guest on guest.gno=room.gno order by room.rno", CN)
            DA.Fill(DT)
        End Using
        PrintTable(DT, 162, "House Keeping Report as on " & FormatDate(Now, "dd MMM yyyy HH:mm"))
    End Sub

    Private Sub BTNPrintDMP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTNPrintDMP.Click
        ' Sections are loaded only the first time. A copy of the table is bound, so a later refill
        ' of DS.Tables("sections") does not change the combo's list.
        If IsNothing(ComboBoxRoomSection.DataSource) Then
            ExecuteSQLDs(DS, "select ctrlno,name from roomsection order by ctrlno", "sections", 10000000, 0, "org")
            ComboBoxRoomSection.DataSource = DS.Tables("sections").Copy
            ComboBoxRoomSection.DisplayMember = "name"
            ComboBoxRoomSection.ValueMember = "ctrlno"
        End If
        ' Switches to the vacant-rooms tab and shows GroupBox2 with the section picker; Button7
        ' then does the printing.
        TabControl1.SelectedTab = TabVacantRooms
        GroupBox2.Visible = True
        ComboBoxRoomSection.Focus()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ComboBoxRoomSection.SelectedIndex < 0 Then MsgBox("Please select the Section") : Exit Sub
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select [Room]=room.rnoa,[Room Type]=room.roomtype,[Guest Name]=isnull(guest.name,''),[Exp.Departure]=guest.expecteddep,[Status]=room.status " & _
                "from room left join guest on guest.gno=room.gno where room.section=@section order by room.rno", CN)
            ' Rooms are filtered by the section's ctrlno, which is the combo's ValueMember.
            DA.SelectCommand.Parameters.AddWithValue("@section", ComboBoxRoomSection.SelectedValue)
            DA.Fill(DT)
        End Using
        PrintTable(DT, 163, "Sectionwise Occupancy Chart - " & ComboBoxRoomSection.Text)
    End Sub

    Private Sub BTNCoDue_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTNCoDue.MouseDown
        ' Colours saved by a previous press are dropped before repainting.
        DueColors.Clear()
        For Each R As DataRow In DS.Tables("OCC").Rows
            ' A room is due when it has a guest and its expected departure date is today or
            ' earlier; the time of day is ignored.
            If GiveNull(R("gno"), 0, 0) <> 0 AndAlso Not IsDBNull(R("expecteddep")) AndAlso CDate(R("expecteddep")).Date <= Today Then
                For Each GR As DataGridViewRow In Grid1.Rows
                    For Each C As DataGridViewCell In GR.Cells
                        ' Every cell of the grid is compared with the trimmed rnoa, and a matching
                        ' cell is taken as that room. Because of Option Compare Text, the match
                        ' ignores case.
                        If Givenothing(C.Value, "").ToString = R("rnoa").ToString.Trim Then
                            ' The colour before painting is saved first, so MouseUp can restore
                            ' it.
                            DueColors(C) = C.Style.BackColor
                            C.Style.BackColor = Color.OrangeRed
                            C.Style.SelectionBackColor = Color.OrangeRed
                        End If
                    Next
                Next
            End If
        Next
    End Sub

    Private Sub BTNCoDue_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BTNCoDue.MouseUp
        For Each D As KeyValuePair(Of DataGridViewCell, Color) In DueColors
            D.Key.Style.BackColor = D.Value
            D.Key.Style.SelectionBackColor = D.Value
        Next
        DueColors.Clear()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        LoadForm(Frm_ResAV)
    End Sub

    Private Sub ButtonGuestCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGuestCount.Click
        LoadForm(Frm_OccupancyFoodPlan)
    End Sub

    Private Sub DeleteTheCheckInToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteTheCheckInToolStripMenuItem.Click
        ' Like most guest actions, this stops at once unless GetDrv finds a room and that room has
        ' a guest (m_GNo not 0).
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' A check-in with any advance row cannot be deleted.
        If GetDRParams("select top 1 gno from advance where gno=@gno", New SqlParameter("@gno", m_GNo)) IsNot Nothing Then
            MsgBox("Advance has been received for this Check-In. It can not be deleted")
            Exit Sub
        End If
        If MsgBox("Do you want to delete the Check-In of Room " & DRV("rnoa").ToString.Trim & " (" & DRV("name").ToString.Trim & ")?", MsgBoxStyle.YesNo, "Delete Check-In") <> MsgBoxResult.Yes Then Exit Sub
        ' One batch frees the room (gno 0, with qcheck and grpname cleared), deletes the guest row
        ' and writes the deletion to acclog with the user and computer. All three steps are keyed
        ' by the same @gno.
        ExecuteSQLWithParams("update room set gno=0,qcheck='',grpname='' where gno=@gno delete from guest where gno=@gno " & _
            "insert into acclog (gno,narration,usernm,computer,txndt) values (@gno,@narration,@usernm,@computer,getdate())", _
            New SqlParameter("@gno", m_GNo), New SqlParameter("@narration", "Check-In deleted : Room " & DRV("rnoa").ToString.Trim & " " & DRV("name").ToString.Trim), _
            New SqlParameter("@usernm", User.Name), New SqlParameter("@computer", ThisComputerName))
        CreateOCC()
    End Sub

    Private Sub QuickCheckInToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuickCheckInToolStripMenuItem.Click
        If GetDrv() = False Then Exit Sub
        If m_GNo <> 0 Then MsgBox("Room " & DRV("rnoa").ToString.Trim & " is Occupied") : Exit Sub
        ' A room counts as ready only when its status is exactly a single space.
        If DRV("status") <> " " Then MsgBox("" & DRV("rno") & " is not ready", MsgBoxStyle.OkOnly, "Room Not Ready") : Exit Sub
        ' The room and reservation numbers reach the check-in form through globals. Quick check-in
        ' passes 0 here; reservation check-ins pass the reservation's myctrlno.
        Q_RNo = m_RNo
        G_RS_myCtrlNo = 0
        LoadForm(Frm_QCheckUNew)
    End Sub

    Sub CheckInReserved(ByVal MyCtrlNo As Object)
        ' Nothing means no matching reservation was found; otherwise its myctrlno is handed to the
        ' check-in form.
        If IsNothing(MyCtrlNo) Then MsgBox("There is no reservation to check in to this room today") : Exit Sub
        Q_RNo = m_RNo
        G_RS_myCtrlNo = MyCtrlNo
        LoadForm(Frm_QCheckUNew)
    End Sub

    Private Sub QuickCheckInTheReservedGuestToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuickCheckInTheReservedGuestToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo <> 0 Then Exit Sub
        ' Picks the earliest reservation for this very room that is not yet marked status1 'Y' and
        ' whose stay, from arrival to departure, includes today.
        Dim DR As DataRow = GetDRParams("select top 1 myctrlno from sptbrooms_v where rno=@rno and isnull(status1,'')<>'Y' and datediff(d,arrivaldate,getdate())>=0 and datediff(d,getdate(),departuredate)>=0 order by arrivaldate", _
            New SqlParameter("@rno", m_RNo))
        CheckInReserved(If(IsNothing(DR), Nothing, DR("myctrlno")))
    End Sub

    Private Sub CheckInFromReservationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckInFromReservationToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo <> 0 Then Exit Sub
        ' Picks today's earliest open reservation (status blank) that still has rooms left and
        ' whose room type matches this room's wing description. Example: 3 rooms booked, 1 arrived
        ' and 1 cancelled leaves 1, so it qualifies; with 2 cancelled it leaves 0 and is skipped.
        Dim DR As DataRow = GetDRParams("select top 1 myctrlno from sptbrs_v1 where datediff(d,arrivaldate,getdate())=0 and isnull(status,'') in ('',' ') " & _
            "and noofrooms-isnull(arrivedrooms,0)-isnull(cancelledrooms,0)>0 and roomtype=(select description from wings where wingno=(select roomwing from room where rno=@rno)) order by arrivaldate", _
            New SqlParameter("@rno", m_RNo))
        CheckInReserved(If(IsNothing(DR), Nothing, DR("myctrlno")))
    End Sub

    Private Sub QuickCheckInCompletionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuickCheckInCompletionToolStripMenuItem.Click
        EditNameAddressToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub TSMCheckout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMCheckout.Click
        GetDrv()
        ' G_CO_GNo carries the guest number to the dialogs opened next. With no guest nothing
        ' opens, but the chart is still rebuilt.
        G_CO_GNo = m_GNo
        If G_CO_GNo <> 0 Then
            ' A guest in a group is offered the group's check-out (Frm_GrpCheckOut opens on co_Grpname), as Frm_CoDate offers its group update.
            co_Grpname = Trim(GiveNull(DRV("grpname"), "", 0))
            If co_Grpname <> "" AndAlso MsgBox("This Room belongs to Group " & co_Grpname & "." & vbCr & "Check out the entire group?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Frm_GrpCheckOut.ShowDialog() Else Frm_Checkout.ShowDialog()
        End If
        CreateOCC()
    End Sub

    Private Sub TSMGuestServiceBillsDue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMGuestServiceBillsDue.Click
        GetDrv()
        G_CO_GNo = m_GNo
        ' The service-bills dialog opens only for a room with a guest.
        If G_CO_GNo <> 0 Then Frm_GuestServiceBills.ShowDialog()
    End Sub

    Private Sub StatusMarkingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusMarkingToolStripMenuItem.Click
        LoadForm(Frm_RoomStatusClear)
    End Sub

    Private Sub ToolStripMenuShift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuShift.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        Dim FromRno As String = DRV("rnoa").ToString.Trim
        ' The target is typed as a display room number (rnoa) and looked up by that number.
        Dim ToRno As String = InputBox("Shift the Guest of Room " & FromRno & " to Room No.", "Shifting").Trim
        If ToRno = "" Then Exit Sub
        Dim DR As DataRow = GetDRParams("select gno,status from room where rnoa=@rnoa", New SqlParameter("@rnoa", ToRno))
        If IsNothing(DR) Then MsgBox("Room " & ToRno & " does not exist") : Exit Sub
        ' The target must exist, be vacant and be ready, using the same tests as quick check-in.
        If DR("gno") <> 0 Then MsgBox(ToRno & " is Occupied", MsgBoxStyle.OkOnly, "Room is Occupied") : Exit Sub
        If DR("status") <> " " Then MsgBox(ToRno & " is not ready", MsgBoxStyle.OkOnly, "Room Not Ready") : Exit Sub
        ' The move itself is done by the spshrm procedure, which receives both display numbers.
        ExecuteSQLWithParams("exec spshrm @from,@to", New SqlParameter("@from", FromRno), New SqlParameter("@to", ToRno))
        CreateOCC()
    End Sub

    Private Sub ReservationDetailsForThisEntryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReservationDetailsForThisEntryToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' The guest's reserve_ref is matched to sptbrs1.myctrlno. The reservation's ctrlno is
        ' passed to the details form through G_ResDetailsCno.
        Dim DR As DataRow = GetDRParams("select ctrlno from sptbrs1 where myctrlno=(select reserve_ref from guest where gno=@gno)", New SqlParameter("@gno", m_GNo))
        If IsNothing(DR) Then MsgBox("This Check-In is not from a Reservation") : Exit Sub
        G_ResDetailsCno = DR("ctrlno")
        LoadForm(Frm_Res_Details)
    End Sub

    Private Sub AutoBillingDetailsUpdateEditToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoBillingDetailsUpdateEditToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' The input takes the form "Item,Quantity,Amount", and an amount of 0 turns auto billing
        ' off.
        Dim Auto As String = InputBox("Auto Billing Item,Quantity,Amount per Day (Amount 0 to stop Auto Billing)", "Auto Billing - Room " & DRV("rnoa").ToString.Trim)
        If Auto = "" Then Exit Sub
        ' Two extra commas guarantee at least three parts, so missing parts come out empty and Val
        ' reads them as 0. Example: "Tea" splits to "Tea", "", "", "".
        Dim A() As String = (Auto & ",,").Split(",")
        ' The item must be an active (status ' ') item with norate 'Y', in the outlet set as
        ' g_autobilloutlet in the settings row, and is matched by name.
        Dim Item As DataRow = GetDRParams("select code from kitmast_v where outlet=@outlet and status=' ' and norate='Y' and name=@name", New SqlParameter("@outlet", Val(GiveNull(RSSETTING("g_autobilloutlet"), 0, 0))), New SqlParameter("@name", A(0).Trim))
        ' A positive amount needs both a found item and a non-zero quantity: "Tea,2,50" passes,
        ' while "Tea,0,50" is refused. A zero amount skips this check and sets autobill to 'N'.
        If Val(A(2)) > 0 And (IsNothing(Item) Or Val(A(1)) = 0) Then MsgBox("Item, Quantity and Rate for the Autobilling Details are not entered properly") : Exit Sub
        ExecuteSQLWithParams("update guest set autobill=case when @amt>0 then 'Y' else 'N' end,autoamt=@amt,autoitem=@item,autoqty=@qty where gno=@gno", New SqlParameter("@amt", Val(A(2))), _
            New SqlParameter("@item", If(IsNothing(Item), 0, Item("code")).ToString), New SqlParameter("@qty", Val(A(1)).ToString), New SqlParameter("@gno", m_GNo))
    End Sub

    Private Sub ReceiveAdvanceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceiveAdvanceToolStripMenuItem.Click
        GetDrv()
        G_CO_GNo = m_GNo
        If G_CO_GNo <> 0 Then Frm_Advance.ShowDialog()
        ' The chart is rebuilt after the advance dialog closes, even if no guest was selected.
        CreateOCC()
    End Sub

    Private Sub AdvanceDetailsToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvanceDetailsToolStripMenuItem1.Click
        GetDrv()
        G_CO_GNo = m_GNo
        If G_CO_GNo <> 0 Then LoadForm(Frm_AdvInd)
    End Sub

    Private Sub MemorandumToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MemorandumToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' GSTSBILL_GNO is the guest number read by the memo form.
        GSTSBILL_GNO = m_GNo
        LoadForm(Frm_GuestMemo)
    End Sub

    Private Sub ChannelBillSummaryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChannelBillSummaryToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        Dim DR As DataRow = GetDRParams("select ischannel,channelamt,channelexbed,nettrent from guest where gno=@gno", New SqlParameter("@gno", m_GNo))
        ' An ischannel of 0 or null means this is not a channel booking.
        If GiveNull(DR("ischannel"), 0, 0) = 0 Then MsgBox("This is not a Channel Booking") : Exit Sub
        MsgBox("Room " & DRV("rnoa").ToString.Trim & vbCr & "Channel Amount : " & Format(GiveNull(DR("channelamt"), 0, 0), "0.00") & vbCr & _
            "Channel Extra Bed : " & Format(GiveNull(DR("channelexbed"), 0, 0), "0.00") & vbCr & "Nett Rent : " & Format(GiveNull(DR("nettrent"), 0, 0), "0.00"), MsgBoxStyle.Information, "Channel Bill Summary")
    End Sub

    Private Sub ExtrasGroupRoomsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtrasGroupRoomsToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        If DRV("grpname").ToString.Trim = "" Then MsgBox("This room is not in a Group") : Exit Sub
        ' The trimmed group name reaches the group-extras form through G_Grp_Name.
        G_Grp_Name = DRV("grpname").ToString.Trim
        LoadForm(Frm_GrpExtras)
    End Sub

    Sub SetCallPrivilege(ByVal CallSet As String)
        If GetDrv() = False Then Exit Sub
        ' The level is written to the epbxstatus row of the room's extension. As the menu items
        ' pass them: zero-dial close writes 0, zero-dial open and STD close write 1, STD open and
        ' ISD close write 2, and ISD open writes 3.
        ExecuteSQLWithParams("update epbxstatus set callset=@callset where extn=(select extn from room where rno=@rno)", New SqlParameter("@callset", CallSet), New SqlParameter("@rno", m_RNo))
    End Sub

    Private Sub ZeroDialingOpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZeroDialingOpenToolStripMenuItem.Click
        SetCallPrivilege("1")
    End Sub

    Private Sub ZeroDialingCloseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZeroDialingCloseToolStripMenuItem.Click
        SetCallPrivilege("0")
    End Sub

    Private Sub STDOpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles STDOpenToolStripMenuItem.Click
        SetCallPrivilege("2")
    End Sub

    Private Sub STDDialingCloseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles STDDialingCloseToolStripMenuItem.Click
        SetCallPrivilege("1")
    End Sub

    Private Sub ISDOpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ISDOpenToolStripMenuItem.Click
        SetCallPrivilege("3")
    End Sub

    Private Sub ISDDialingCloseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ISDDialingCloseToolStripMenuItem.Click
        SetCallPrivilege("2")
    End Sub

    Private Sub WakeUpCallSettingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WakeUpCallSettingToolStripMenuItem.Click
        If GetDrv() = False Then Exit Sub
        Dim WakeUp As String = InputBox("Wake-Up Time (HH:mm) for Room " & DRV("rnoa").ToString.Trim, "Wake-Up Call").Trim
        If WakeUp = "" Then Exit Sub
        ' IsDate accepts any date or time text, but only the time is kept, as HH:mm; for example
        ' "6:30 pm" is stored as 18:30.
        If Not IsDate(WakeUp) Then MsgBox("Invalid Time") : Exit Sub
        ExecuteSQLWithParams("update epbxstatus set alarm1=@alarm where extn=(select extn from room where rno=@rno)", New SqlParameter("@alarm", Format(CDate(WakeUp), "HH:mm")), New SqlParameter("@rno", m_RNo))
    End Sub

    Private Sub WakeUpCallCancellationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WakeUpCallCancellationToolStripMenuItem.Click
        If GetDrv() = False Then Exit Sub
        ExecuteSQLWithParams("update epbxstatus set alarm1='' where extn=(select extn from room where rno=@rno)", New SqlParameter("@rno", m_RNo))
    End Sub

    Private Sub EditNameAddressToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditNameAddressToolStripMenuItem.Click
        GetDrv()
        G_CO_GNo = m_GNo
        If G_CO_GNo <> 0 Then LoadForm(Frm_GuestNameAddress)
    End Sub

    Private Sub EditHeadsAndGRNOToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditHeadsAndGRNOToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' The prompt is prefilled with the current male, female, child and eno values.
        Dim Heads As String = InputBox("Male,Female,Child,GR No. of Room " & DRV("rnoa").ToString.Trim, "Heads and GRNO", DRV("male") & "," & DRV("female") & "," & DRV("child") & "," & DRV("eno"))
        If Heads = "" Then Exit Sub
        ' Padding with three commas guarantees four parts; missing parts become 0 through Val.
        Dim H() As String = (Heads & ",,,").Split(",")
        ' At least one adult is required, so "0,0,2,15" is refused.
        If Val(H(0)) + Val(H(1)) = 0 Then MsgBox("Number of Adult Occupants should not be zero") : Exit Sub
        ExecuteSQLWithParams("update guest set male=@male,female=@female,child=@child,eno=@eno where gno=@gno", New SqlParameter("@male", Val(H(0))), New SqlParameter("@female", Val(H(1))), _
            New SqlParameter("@child", Val(H(2))), New SqlParameter("@eno", Val(H(3))), New SqlParameter("@gno", m_GNo))
        CreateOCC()
    End Sub

    Private Sub EditRentDiscountEtcToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditRentDiscountEtcToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        Dim Rents As String = InputBox("Rent,Discount %,Service Charge % of Room " & DRV("rnoa").ToString.Trim, "Rent, Discount", DRV("rent") & "," & DRV("discount") & "," & DRV("sc"))
        If Rents = "" Then Exit Sub
        Dim R() As String = (Rents & ",,").Split(",")
        ' Discount and service charge must each lie between 0 and 99: "2500,10,5" passes, while
        ' "2500,100,5" is refused.
        If Val(R(1)) < 0 Or Val(R(1)) > 99 Or Val(R(2)) < 0 Or Val(R(2)) > 99 Then MsgBox("Enter a Valid DISCOUNT / SERVICE CHARGE Rate") : Exit Sub
        ExecuteSQLWithParams("update guest set rent=@rent,discount=@discount,sc=@sc where gno=@gno", New SqlParameter("@rent", Val(R(0))), New SqlParameter("@discount", Val(R(1))), _
            New SqlParameter("@sc", Val(R(2))), New SqlParameter("@gno", m_GNo))
        CreateOCC()
    End Sub

    Private Sub ChangeInRentDuringTheStayToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangeInRentDuringTheStayToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        Dim Rent As String = InputBox("New Rent of Room " & DRV("rnoa").ToString.Trim & " from today", "Change in Rent", DRV("rent"))
        If Rent = "" Then Exit Sub
        ' Zero, negative or non-numeric text (which Val turns into 0) is refused.
        If Val(Rent) <= 0 Then MsgBox("Enter a valid Rent") : Exit Sub
        ' The stay's rent segments (grent): the rent so far from the check-in day up to today's check-out hour, the new one
        ' from it on; a second change the same day replaces the first.
        ExecuteSQLWithParams("if not exists(select * from grent where gno=@gno) insert into grent (gno,rno,male,female,rent,nettrent,discount,ci_date,co_date) " & _
            "select gno,rno,male,female,rent,case when lttype=1 then nettrent else rent end,discount,@ci,@from from guest where gno=@gno " & _
            "delete from grent where gno=@gno and ci_date>=@from update grent set co_date=@from where gno=@gno and co_date>@from " & _
            "insert into grent (gno,rno,male,female,rent,nettrent,discount,ci_date,co_date) select gno,rno,male,female,@rent,@rent,discount,@from,@to from guest where gno=@gno " & _
            "update guest set rent=@rent,nettrent=@rent where gno=@gno insert into acclog (gno,narration,usernm,computer,txndt) values (@gno,@narration,@usernm,@computer,getdate())", _
            New SqlParameter("@ci", CDate(DRV("ci_date")).Date), New SqlParameter("@from", CDate(Format(Now, "dd MMM yyyy") & " " & G_12NoonSTR)), New SqlParameter("@to", #12/31/2099#), _
            New SqlParameter("@rent", Val(Rent)), New SqlParameter("@gno", m_GNo), New SqlParameter("@narration", "Rent changed during the stay from " & DRV("rent") & " to " & Val(Rent)), _
            New SqlParameter("@usernm", User.Name), New SqlParameter("@computer", ThisComputerName))
        ' Example: a guest checked in on day 10 at 2500 changes to 3000 on day 13. grent then
        ' holds 2500 from day 10 to day 13 at the G_12NoonSTR time, and 3000 from that moment to
        ' the fixed end date. If the rent changes again to 3500 on day 15, the 3000 row is cut off
        ' at day 15 at that time, and a 3500 row starts there.
        CreateOCC()
    End Sub

    Private Sub ChangeTheCheckInDateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangeTheCheckInDateToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        Dim CI As String = InputBox("Check-In Date/Time of Room " & DRV("rnoa").ToString.Trim, "Check-In Date", FormatDate(DRV("ci_date"), "dd MMM yyyy HH:mm"))
        If CI = "" Then Exit Sub
        ' Future check-in times are refused; the prompt is prefilled with the current check-in
        ' time.
        If Not IsDate(CI) OrElse CDate(CI) > Now Then MsgBox("Invalid Date") : Exit Sub
        ' Style 108 in convert gives hh:mi:ss, so ci_time stays in step with the time part of
        ' ci_date.
        ExecuteSQLWithParams("update guest set ci_date=@ci,ci_time=convert(varchar(8),@ci,108) where gno=@gno", New SqlParameter("@ci", CDate(CI)), New SqlParameter("@gno", m_GNo))
        CreateOCC()
    End Sub

    Private Sub IncludeExcludeChangeGroupIDToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IncludeExcludeChangeGroupIDToolStripMenuItem.Click
        GetDrv()
        G_CO_GNo = m_GNo
        If G_CO_GNo <> 0 Then FRM_GROUPNAME.ShowDialog()
    End Sub

    Private Sub ChangeExpectedCheckOutDateTimeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangeExpectedCheckOutDateTimeToolStripMenuItem.Click
        GetDrv()
        G_CO_GNo = m_GNo
        If G_CO_GNo <> 0 Then Frm_CoDate.ShowDialog()
    End Sub

    Private Sub EditDefaultSplitBillSettingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditDefaultSplitBillSettingToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        Dim Ans As MsgBoxResult = MsgBox("Split the Bills of Room " & DRV("rnoa").ToString.Trim & " by default?", MsgBoxStyle.YesNoCancel, "Split Bill Setting")
        ' Cancel keeps the current setting; Yes stores 'Y' and No stores 'N'.
        If Ans = MsgBoxResult.Cancel Then Exit Sub
        ExecuteSQLWithParams("update guest set split=@split where gno=@gno", New SqlParameter("@split", IIf(Ans = MsgBoxResult.Yes, "Y", "N")), New SqlParameter("@gno", m_GNo))
    End Sub

    Private Sub ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraBedCompositSupplyADDEDITDELELETEToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' The same amount goes to both extrabedcharges and extrabed, and 0 clears both. A
        ' non-numeric entry is also stored as 0 through Val.
        Dim EB As String = InputBox("Extra Bed Charges per Day for Room " & DRV("rnoa").ToString.Trim & " (0 to delete)", "Extra Bed", GiveNull(DRV("extrabedcharges"), 0, 0))
        If EB = "" Then Exit Sub
        ExecuteSQLWithParams("update guest set extrabedcharges=@eb,extrabed=@eb where gno=@gno", New SqlParameter("@eb", Val(EB)), New SqlParameter("@gno", m_GNo))
    End Sub

    Private Sub AEditSTOPSERVICEBILLSSettingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AEditSTOPSERVICEBILLSSettingToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' A stopservice of 1 means service bills are stopped. The prompt offers the opposite
        ' state, and the update flips the value.
        Dim Stopped As Boolean = GiveNull(DRV("stopservice"), 0, 0) = 1
        If MsgBox(IIf(Stopped, "Allow", "Stop") & " Service Bills for Room " & DRV("rnoa").ToString.Trim & "?", MsgBoxStyle.YesNo, "Stop Service Bills") <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQLWithParams("update guest set stopservice=@stop where gno=@gno", New SqlParameter("@stop", IIf(Stopped, 0, 1)), New SqlParameter("@gno", m_GNo))
        CreateOCC()
    End Sub

    Private Sub BGuestsLikesAndDislikesOrAnyInfoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BGuestsLikesAndDislikesOrAnyInfoToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' Likes are kept against the regular-guest number cno, so a guest without one is sent to
        ' convert first.
        If GiveNull(DRV("cno"), 0, 0) = 0 Then MsgBox("Convert this guest to Regular Guest first") : Exit Sub
        G_LCNo = DRV("cno")
        Frm_GuestLikes.ShowDialog()
    End Sub

    Private Sub CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CConvertThisGuestToREGULARGUESTCategoryToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        If GiveNull(DRV("cno"), 0, 0) <> 0 Then MsgBox("This guest is already a Regular Guest") : Exit Sub
        If MsgBox("Convert " & DRV("name").ToString.Trim & " to Regular Guest?", MsgBoxStyle.YesNo, "Regular Guest") <> MsgBoxResult.Yes Then Exit Sub
        ' One batch does three things. It takes the next cno as the highest in guestad plus 1 (1
        ' when the table is empty). It copies the guest's address fields into a new guestad row.
        ' It then links the guest to that row.
        ExecuteSQLWithParams("declare @cno int select @cno=isnull(max(cno),0)+1 from guestad " & _
            "insert into guestad (cno,name,add1,add2,add3,city,state,pin,phone,fax,email,address,gstin) select @cno,name,add1,add2,add3,city,state,pin,phone,fax,email,address,gstin from guest where gno=@gno " & _
            "update guest set cno=@cno where gno=@gno", New SqlParameter("@gno", m_GNo))
        CreateOCC()
    End Sub

    Private Sub DEditCommissionDetailsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DEditCommissionDetailsToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' Uses the same reservation lookup as the details menu, but passes on both ctrlno and
        ' myctrlno for the commission edit.
        Dim DR As DataRow = GetDRParams("select ctrlno,myctrlno from sptbrs1 where myctrlno=(select reserve_ref from guest where gno=@gno)", New SqlParameter("@gno", m_GNo))
        If IsNothing(DR) Then MsgBox("This Check-In is not from a Reservation") : Exit Sub
        G_RS_CtrlNo = DR("ctrlno")
        G_RS_myCtrlNo = DR("myctrlno")
        LoadForm(Frm_ResOTACommnEdit)
    End Sub

    ''' <summary>
    ''' Returns the current room's lock number from room.code, trimmed; a null code gives an empty
    ''' string.
    ''' </summary>
    Function CardLockNo() As String
        Return GiveNull(GetDRParams("select code from room where rno=@rno", New SqlParameter("@rno", m_RNo))("code"), "", 0).ToString.Trim
    End Function

    ''' <summary>
    ''' Writing a card needs an occupied room, a card read by rdCard and a lock number. LockOld
    ''' comes straight from the menu item (1 or 0) and is passed to GuestCard unchanged.
    ''' </summary>
    Sub IssueGuestCard(ByVal LockOld As Integer)
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        If rdCard() = False Then Exit Sub
        Dim LockNo As String = CardLockNo()
        If LockNo = "" Then MsgBox("Lock Number of Room " & DRV("rnoa").ToString.Trim & " is not set") : Exit Sub
        ' Times are ten-digit yyMMddHHmm strings. The card runs from now until the expected
        ' departure, with Now plus one day given to GiveNull as the fallback.
        Dim BTime As String = Format(Now, "yyMMddHHmm")
        Dim ETime As String = Format(GiveNull(DRV("expecteddep"), Now.AddDays(1), 0), "yyMMddHHmm")
        ' A 128-character buffer is handed to the encoder call. A status st other than 0 is shown
        ' as an error, and the method stops there.
        bufHexStr = Space(128)
        st = GuestCard(flagUSB, HotelID, 0, 0, LockOld, 0, BTime, ETime, LockNo, bufHexStr)
        If st <> 0 Then MsgBox("Card Encoder Error: " & st, MsgBoxStyle.Critical) : Exit Sub
        ' The buzzer sounds only after a successful write.
        Buzzer(flagUSB, 50)
        MsgBox("Guest Card issued for Room " & DRV("rnoa").ToString.Trim)
    End Sub

    Private Sub GuestCardIssueCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuestCardIssueCard.Click
        IssueGuestCard(1)
    End Sub

    Private Sub GuestCardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuestCardToolStripMenuItem.Click
        IssueGuestCard(0)
    End Sub

    Private Sub OneTmeCardONITYToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OneTmeCardONITYToolStripMenuItem.Click
        If GetDrv() = False Then Exit Sub
        If rdCard() = False Then Exit Sub
        Dim LockNo As String = CardLockNo()
        If LockNo = "" Then MsgBox("Lock Number of Room " & DRV("rnoa").ToString.Trim & " is not set") : Exit Sub
        bufHexStr = Space(128)
        ' Only a start time is given, taken from now, together with the room's lock number.
        st = LimitCard(flagUSB, HotelID, 0, 0, Format(Now, "yyMMddHHmm"), LockNo, bufHexStr)
        If st <> 0 Then MsgBox("Card Encoder Error: " & st, MsgBoxStyle.Critical) : Exit Sub
        Buzzer(flagUSB, 50)
        MsgBox("One-Time Card issued for Room " & DRV("rnoa").ToString.Trim)
    End Sub

    Private Sub ReadCardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadCardToolStripMenuItem.Click
        If rdCard() = False Then Exit Sub
        ' Fixed-width buffers are filled from the card data in bufCard and trimmed before use.
        Dim LockNo As String = Space(128)
        Dim ETime As String = Space(128)
        GetGuestLockNoByCardDataStr(HotelID, bufCard, LockNo)
        GetGuestETimeByCardDataStr(HotelID, bufCard, ETime)
        ' The lock number is mapped back to a room through room.code; an unknown code shows the
        ' lock number alone.
        Dim DR As DataRow = GetDRParams("select rnoa from room where code=@code", New SqlParameter("@code", LockNo.Trim))
        MsgBox("Lock No. : " & LockNo.Trim & If(IsNothing(DR), "", " (Room " & GiveNull(DR("rnoa"), "", 0).ToString.Trim & ")") & vbCr & "Valid upto : " & ETime.Trim, MsgBoxStyle.Information, "Card")
    End Sub

    Private Sub ClearCardContentsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearCardContentsToolStripMenuItem.Click
        If rdCard() = False Then Exit Sub
        bufHexStr = Space(128)
        ' Erasing uses the same buffer and the same status rule as issuing a card.
        st = CardErase(flagUSB, HotelID, bufHexStr)
        If st <> 0 Then MsgBox("Card Encoder Error: " & st, MsgBoxStyle.Critical) : Exit Sub
        Buzzer(flagUSB, 50)
        MsgBox("Card Cleared")
    End Sub

    Private Sub HoldCreditCardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoldCreditCardToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' Hold type 1 and the guest number reach the hold forms through globals.
        G_HoldType = 1
        G_HoldGno = m_GNo
        LoadForm(Frm_CRCardHold)
    End Sub

    Private Sub ListOfCreditCardHoldToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListOfCreditCardHoldToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        G_HoldType = 1
        G_HoldGno = m_GNo
        LoadForm(Frm_CrCardHoldList)
    End Sub

    Private Sub CaptureWebCamPhotoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaptureWebCamPhotoToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' The photo is taken from an image file picked in a file dialog and saved as its raw
        ' bytes.
        Dim OFD As New OpenFileDialog
        OFD.Filter = "Pictures|*.jpg;*.jpeg;*.bmp;*.png;*.gif"
        If OFD.ShowDialog <> DialogResult.OK Then Exit Sub
        SavePhoto(File.ReadAllBytes(OFD.FileName))
    End Sub

    ''' <summary>
    ''' Writes to the images database (CnStringImages), not the main one. In one batch, the picture
    ''' is inserted into gimages and this guest's existing gimageref rows lose their priority. A new
    ''' reference to the inserted row, found by scope_identity, is then marked priority 'Y', so the
    ''' latest photo is the marked one. scope_identity must follow the gimages insert within the
    ''' same batch.
    ''' </summary>
    Sub SavePhoto(ByVal Pic() As Byte)
        Using CN As New SqlConnection(CnStringImages)
            Dim CMD As New SqlCommand("insert into gimages (company,eno,rno,picdata) values (@company,@eno,@rno,@pic) " & _
                "update gimageref set priority='' where gno=@gno insert into gimageref (gno,pctrlno,priority) values (@gno,scope_identity(),'Y')", CN)
            CMD.Parameters.AddWithValue("@company", G_Company)
            CMD.Parameters.AddWithValue("@eno", GiveNull(DRV("eno"), 0, 0))
            CMD.Parameters.AddWithValue("@rno", DRV("rnoa").ToString.Trim)
            ' The bytes are sent as an Image-typed parameter rather than through AddWithValue.
            CMD.Parameters.Add("@pic", SqlDbType.Image).Value = Pic
            CMD.Parameters.AddWithValue("@gno", m_GNo)
            CN.Open()
            CMD.ExecuteNonQuery()
        End Using
        CreateOCC()
    End Sub

    Private Sub ShowPhotoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowPhotoToolStripMenuItem.Click, PictureBox2.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        TabControl2.SelectedTab = Tab_Photo
        ' Reads picdata from the selected chart row; a null value clears the picture box.
        If IsDBNull(DRV("picdata")) Then
            PictureBox2.Image = Nothing
            MsgBox("No Photo for Room " & DRV("rnoa").ToString.Trim)
        Else
            ' The stored bytes are wrapped in a stream and decoded as an image.
            PictureBox2.Image = Image.FromStream(New MemoryStream(CType(DRV("picdata"), Byte())))
        End If
    End Sub

    ''' <summary>
    ''' Builds the internet-access message: the user ID is the display room number and the password
    ''' is the guest number.
    ''' </summary>
    Function InetMessage() As String
        Return "Dear " & DRV("name").ToString.Trim & ", Internet Access for Room " & DRV("rnoa").ToString.Trim & " : User ID " & DRV("rnoa").ToString.Trim & " Password " & DRV("gno")
    End Function

    Private Sub SendSMSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SendSMSToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        If DRV("phone").ToString.Trim = "" Then MsgBox("Phone Number of the guest is not entered") : Exit Sub
        Try
            ' The SMS account settings come from smssername. A URL template is fetched from the
            ' smslink page under MyHTTP, using the key stored in smslink. Its numeric placeholder
            ' tokens are replaced with the user, password, first comma-part of the sender ID
            ' ("NIL" when null), header number, flash setting, prefixed phone and message. The
            ' resulting URL is then requested.
            Dim SMSUser As DataRow = GetDR("select top 1 * from smssername", 0, 1000000)
            Dim Link As String = GetPageAsString(MyHTTP + "/smslink.aspx?key=" & GetDR("select * from smslink where typename='id'", 0, 1000000)("strvar"), "", 5000)
            Link = Link.Replace("11111", SMSUser("smsusername")).Replace("22222", SMSUser("smspassword")).Replace("44444", GiveNull(SMSUser("smssenderid"), "NIL", 0).ToString.Split(",")(0))
            Link = Link.Replace("55555", SMSUser("smsheadernumber")).Replace("77777", SMSUser("smsflash"))
            Link = Link.Replace("33333", SMSUser("G_prefix") & DRV("phone").ToString.Trim).Replace("66666", InetMessage())
            GetPageAsString(Link, "", 5000)
            ' The guest is marked as sent only if no step above threw; an exception is shown and
            ' nothing is marked.
            ExecuteSQLWithParams("update guest set inetsmssent='Y' where gno=@gno", New SqlParameter("@gno", m_GNo))
            MsgBox("SMS sent to " & DRV("phone").ToString.Trim)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SendEmailToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SendEmailToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        If ValidEmail(DRV("email").ToString.Trim) = False Then MsgBox("E-Mail of the guest is not entered properly") : Exit Sub
        SendThis("Internet Access", InetMessage(), G_PEmail, DRV("email").ToString.Trim)
        ' The sent flag is set after SendThis returns.
        ExecuteSQLWithParams("update guest set inetemailsent='Y' where gno=@gno", New SqlParameter("@gno", m_GNo))
        MsgBox("E-Mail sent to " & DRV("email").ToString.Trim)
    End Sub

    Private Sub SendLoginMessageTo24OnlineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SendLoginMessageTo24OnlineToolStripMenuItem.Click
        ' Runs both sends. Each checks its own guards and may stop with its own message without
        ' stopping the other.
        SendSMSToolStripMenuItem_Click(sender, e)
        SendEmailToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub AccessLogDetailsForThisAccountToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccessLogDetailsForThisAccountToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' Lists every acclog line for this guest, oldest first, including rent-change entries.
            Dim DA As New SqlDataAdapter("select [Date]=txndt,[User]=usernm,[Computer]=computer,[Narration]=narration from acclog where gno=@gno order by txndt", CN)
            DA.SelectCommand.Parameters.AddWithValue("@gno", m_GNo)
            DA.Fill(DT)
        End Using
        ' An empty log is reported instead of printing a blank report.
        If DT.Rows.Count = 0 Then MsgBox("No Acclog Entry for this Account") : Exit Sub
        PrintTable(DT, 164, "Acclog Entries - Room " & DRV("rnoa").ToString.Trim & " " & DRV("name").ToString.Trim)
    End Sub

    Private Sub PrintResCardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintResCardToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' All guest columns, plus the display room number, feed the registration card report.
            Dim DA As New SqlDataAdapter("select room.rnoa,guest.* from guest join room on room.gno=guest.gno where guest.gno=@gno", CN)
            DA.SelectCommand.Parameters.AddWithValue("@gno", m_GNo)
            DA.Fill(DT)
        End Using
        PrintTable(DT, 165, "Guest Registration Card - Room " & DRV("rnoa").ToString.Trim)
    End Sub

    Private Sub KAVACHIncreaseNoOfUsersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KAVACHIncreaseNoOfUsersToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        M_KavachRno = DRV("rnoa").ToString.Trim
        Frm_Kavach1.ShowDialog()
    End Sub

    Private Sub LogInToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogInToolStripMenuItem.Click
        If GetDrv() = False Or m_GNo = 0 Then Exit Sub
        ' Sets the room's ol24ci flag to 'Y'. Logging out sets 'N' and does not require a guest.
        ExecuteSQLWithParams("update room set ol24ci='Y' where rno=@rno", New SqlParameter("@rno", m_RNo))
    End Sub

    Private Sub LogOutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogOutToolStripMenuItem.Click
        If GetDrv() = False Then Exit Sub
        ExecuteSQLWithParams("update room set ol24ci='N' where rno=@rno", New SqlParameter("@rno", m_RNo))
    End Sub

End Class
