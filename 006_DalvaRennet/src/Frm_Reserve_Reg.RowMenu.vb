' Drives the right-click menu and row display of the reservation grid DGV1, and the actions
' launched from that menu. Option Compare Text makes string comparisons in this file
' case-insensitive. Each time the menu opens, item states are recomputed from the current row's
' total, arrived and cancelled room counts, its arrival and departure dates, its advance amounts
' and Boolean results from PWCheck1. Click handlers copy the row's Control No. and myctrlno into
' shared globals before calling ShowDialog, so the values are already set when the modal form
' opens. CellPainting and RowEnter classify rows with the same room-count comparison, and the
' database-writing handlers call UpDateDGV afterwards to reload the grid.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports DalvaRen.net.ModuleJALLELIN
Imports System.Data

Partial Public Class Frm_Reserve_Reg
    Inherits System.Windows.Forms.Form

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' With Resume Next, a failing line is skipped and execution continues. For example, a
        ' DBNull date cell leaves ArrivalDate at its default instead of aborting the whole
        ' enabling pass.
        On Error Resume Next
        ' An empty grid has no current row to judge, so the menu is not shown at all.
        If Me.DGV1.Rows.Count <= 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Items are first reset to disabled so that nothing stays enabled from the previously
        ' selected row; the checks below re-enable only what applies.
        Me.ToolStripMenuItem3.Enabled = False
        Me.ReceiveAdvanceToolStripMenuItem.Enabled = False
        Me.DeleteToolStripMenuItem.Enabled = False
        Me.CancelRoomsORPartOfRoomsToolStripMenuItem.Enabled = False
        Me.ReviveToolStripMenuItem.Enabled = False
        Me.EditDetailsToolStripMenuItem.Enabled = False
        Me.BlockRoomsToolStripMenuItem.Enabled = False
        Me.MarkArrivedToolStripMenuItem.Enabled = False
        Dim NoOfRooms, ArrivedRooms, CancelledRooms As Integer
        Dim ArrivalDate, DepartureDate As Date
        Dim AdvanceReceived, AdvanceAdjusted As Decimal
        With Me.DGV1.CurrentRow
            NoOfRooms = GiveNull(.Cells("No.of Rooms").Value, 0, 0)
            ArrivedRooms = GiveNull(.Cells("Arrived Rooms").Value, 0, 0)
            CancelledRooms = GiveNull(.Cells("Cancelled Room").Value, 0, 0)
            ArrivalDate = .Cells("Arrival Date").Value
            DepartureDate = .Cells("Departure Date").Value

            AdvanceReceived = GiveNull(.Cells("Advance Received").Value, 0, 0)
            AdvanceAdjusted = GiveNull(.Cells("Advance Adjusted/Refunded").Value, 0, 0)
        End With
        ' Refund is offered only while part of the advance is still unadjusted. For example, 5000
        ' received and 2000 adjusted gives 3000 > 0, so it is enabled; 5000 and 5000 gives 0, so
        ' it is disabled.
        Me.RefundOfAdvanceToolStripMenuItem.Enabled = AdvanceReceived - AdvanceAdjusted > 0
        Me.RefundDetailsToolStripMenuItem.Visible = AdvanceReceived <> 0
        ' Because of Option Compare Text, a lowercase "y" also counts as tentative.
        Me.ConfirmTentativeToolStripMenuItem.Enabled = Me.DGV1.CurrentRow.Cells("Tentative").Value = "Y"
        Me.NoShowChargesListToolStripMenuItem.Enabled = CancelledRooms <> 0

        Me.ListOfNoShowChargesToolStripMenuItem.Enabled = GiveNull(Me.DGV1.CurrentRow.Cells("Noshow Charges").Value, 0, 0) <> 0

        Me.BlockedRoomDetailsToolStripMenuItem.Enabled = Me.DGV1.CurrentRow.Cells("Blocked Rooms").Value.ToString.Trim <> ""
        Me.ArrivedRooomDetailsToolStripMenuItem.Enabled = ArrivedRooms <> 0
        ' DateDiff by day counts calendar-day boundaries and ignores the time of day. The result
        ' is <= 0 while today is on or before the departure day, so cancelled rooms can be revived
        ' up to and including departure day.
        Me.ReviveToolStripMenuItem.Enabled = (CancelledRooms <> 0) And Microsoft.VisualBasic.DateDiff(Microsoft.VisualBasic.DateInterval.Day, DepartureDate, Microsoft.VisualBasic.Now) <= 0

        'ARRIVAL DATE CHECK
        Me.ToolStripMenuItem3.Enabled = IIf(Microsoft.VisualBasic.DateDiff(Microsoft.VisualBasic.DateInterval.Day, Microsoft.VisualBasic.Now, ArrivalDate) < 0, False, (NoOfRooms - (ArrivedRooms + CancelledRooms)) > 0)
        ' This block is skipped when every room is cancelled or every room has arrived. Example: 3
        ' rooms with 1 arrived and 1 cancelled enters it with 3 - (1 + 1) = 1 outstanding room.
        If (Not NoOfRooms = CancelledRooms) And (Not NoOfRooms = ArrivedRooms) Then
            ' The inner checks apply only when the arrival day is today or later; once arrival has
            ' passed, blocking, advances, deletion and editing stay disabled here.
            If Not Microsoft.VisualBasic.DateDiff(Microsoft.VisualBasic.DateInterval.Day, Microsoft.VisualBasic.Now, ArrivalDate) < 0 Then
                Me.BlockRoomsToolStripMenuItem.Enabled = ((NoOfRooms - (ArrivedRooms + CancelledRooms)) > 0 And PWCheck1(218, 0, 0, 0))
                ' IIf evaluates both of its arguments, so PWCheck1(200, ...) is called even when
                ' some rooms have already arrived; only its result is discarded.
                Me.ReceiveAdvanceToolStripMenuItem.Enabled = IIf(ArrivedRooms = 0, PWCheck1(200, 0, 0, 0), False)
                Me.DeleteToolStripMenuItem.Enabled = IIf(PWCheck1(158, 0, 0, 0), (ArrivedRooms = 0), False)
                Me.EditDetailsToolStripMenuItem.Enabled = IIf(PWCheck1(162, 0, 0, 0), (ArrivedRooms + CancelledRooms = 0), False)
            End If
            ' Cancelling and marking arrival ignore the arrival date, so both stay available after
            ' arrival day while rooms remain outstanding.
            Me.CancelRoomsORPartOfRoomsToolStripMenuItem.Enabled = IIf((ArrivedRooms + CancelledRooms) < NoOfRooms, PWCheck1(163, 0, 0, 0), False)
            Me.MarkArrivedToolStripMenuItem.Enabled = NoOfRooms - (ArrivedRooms + CancelledRooms) <> 0
        End If
        ' Being the last assignment, this decides the final state of Edit Details from
        ' PWCheck1(162, ...) alone, replacing the value set inside the date block.
        Me.EditDetailsToolStripMenuItem.Enabled = PWCheck1(162, 0, 0, 0)
        ' A row with zero rooms can always be deleted, overriding the checks above.
        If NoOfRooms = 0 Then Me.DeleteToolStripMenuItem.Enabled = True
    End Sub


    Private Sub MarkArrivedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkArrivedToolStripMenuItem.Click
        ' Here G_GCNo receives myctrlno, whereas Revive and Advance Details put Control No. into
        ' the same global.
        G_GCNo = CInt(Me.DGV1.CurrentRow.Cells("myctrlno").Value)
        Frm_ResMarkArrived.ShowDialog()
    End Sub


    Private Sub ReceiveAdvanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReceiveAdvanceToolStripMenuItem.Click
        ' CalledByReservation, G_GCNo and the two G_RS_ globals are all assigned before the modal
        ' form opens.
        CalledByReservation = 1
        G_GCNo = CInt(Me.DGV1.CurrentRow.Cells("myctrlno").Value)
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        Frm_ResADV.ShowDialog()
    End Sub

    Private Sub CancelRoomsORPartOfRoomsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelRoomsORPartOfRoomsToolStripMenuItem.Click
        CalledByReservation = 1
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        Frm_ResCancell.ShowDialog()
    End Sub

    Private Sub ReviveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReviveToolStripMenuItem.Click
        CalledByReservation = 1
        ' CInt of the cell value throws if Control No. is empty or not numeric, before the dialog
        ' opens.
        G_GCNo = CInt(Me.DGV1.CurrentRow.Cells("Control No.").Value)
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        Frm_ResRevive.ShowDialog()
    End Sub

    Private Sub AdvanceDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdvanceDetailsToolStripMenuItem.Click
        CalledByReservation = 1
        G_GCNo = CInt(Me.DGV1.CurrentRow.Cells("Control No.").Value)
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        Frm_ResAD.ShowDialog()
    End Sub

    Private Sub NoShowChargesListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NoShowChargesListToolStripMenuItem.Click

    End Sub

    Private Sub BlockRoomsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlockRoomsToolStripMenuItem.Click
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        ' A myctrlno of 0 stops the action without opening the block form.
        If G_RS_myCtrlNo = 0 Then
            Exit Sub
        End If
        Frm_ResBlock.ShowDialog()
    End Sub

    Private Sub ArrivedRooomDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArrivedRooomDetailsToolStripMenuItem.Click
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        Frm_Res_ArrRoom.ShowDialog()
    End Sub

    Private Sub BlockedRoomDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlockedRoomDetailsToolStripMenuItem.Click
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        ' The arrived-room details form is reused here; the Blocked flag and the caption are set
        ' on the default instance before it is shown.
        Frm_Res_ArrRoom.Blocked = True
        Frm_Res_ArrRoom.Text = "Blocked Room Details"
        Frm_Res_ArrRoom.ShowDialog()
    End Sub

    Private Sub AdvanceRefundToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdvanceRefundToolStripMenuItem.Click

    End Sub

    Private Sub ConfirmTentativeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfirmTentativeToolStripMenuItem.Click
        ' Any answer other than Yes leaves the booking unchanged.
        If MsgBox("Are you sure to confirm this booking", vbYesNo, "Booking Confirmation") <> vbYes Then Exit Sub
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        ' A single batch runs two statements. The update clears the tentative flag and records in
        ' tent_user the first comuser name for this computer; the insert logs a narration in
        ' acclog.
        SQL = "update sptbrs set tentative='N',tent_user=(select top 1 usernm from comuser where computer='" & ThisComputerName & "') where ctrlno=" & G_RS_CtrlNo & _
            " insert into acclog (narration) values ('Reservation Entry " & G_RS_CtrlNo & " Tentative converted to confirmed') "
        ExecuteSQL(SQL, 0, 999999999, "org")
        ' Reloading the grid makes the row's Tentative cell show N, so Confirm Tentative is
        ' disabled the next time the menu opens.
        UpDateDGV()
    End Sub

    Private Sub EditNameAddressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditNameAddressToolStripMenuItem.Click
        CalledByReservation = 1
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        Frm_Res_EditAddress.ShowDialog()
    End Sub

    Private Sub CrcardHoldEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrcardHoldEntryToolStripMenuItem.Click
        ' Both credit-card hold handlers set the same pair of globals, G_HoldGno from Control No.
        ' and G_HoldType, before opening their form.
        G_HoldGno = CInt(Me.DGV1.CurrentRow.Cells("Control No.").Value)
        G_HoldType = 2
        Frm_CRCardHold.ShowDialog()
    End Sub

    Private Sub CrcardholdlistToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrcardholdlistToolStripMenuItem.Click
        G_HoldGno = CInt(Me.DGV1.CurrentRow.Cells("Control No.").Value)
        G_HoldType = 2
        Frm_CrCardHoldList.ShowDialog()
    End Sub

    Private Sub ChangeTAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeTAToolStripMenuItem.Click
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        Frm_Res_ChgCompany.ShowDialog()
    End Sub

    Private Sub PrintCardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintCardToolStripMenuItem.Click
        Try
            G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
            G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
            ' The first sptbrs1 row for this myctrlno supplies lttype as the report parameter. Any
            ' failure here or below ends in the message box shown by the Catch.
            Dim DR As DataRow = GetDR("select top 1  * from sptbrs1 where myctrlno=" & G_RS_myCtrlNo, 0, 1000000)
            G_Cry.CryPara1 = DR("lttype")
            ' Detail rows from sptbrs1 are joined to their sptbrs header on ctrlno. Company and
            ' food-plan names use left joins, so missing ones come back as nulls. The inner joins
            ' to companylogo and company (both on company 1) return no rows unless those records
            ' exist.
            G_Cry_Saletax(0) = "select sptbrs1.* ,sptbrs.*,gcompany.name companyname,gfoodplan.name foodplanname, logodata," & _
                "company.name as coname,company.add1 as coadd1,company.add2 as coadd2,company.city as cocity,company.phone as cophone ,company.website as cowebsite,company.email as coemail ,company.fax as cofax" & _
                 " from sptbrs1  join sptbrs on sptbrs1.ctrlno=sptbrs.ctrlno" & _
                " left join gcompany on sptbrs.company=gcompany.comno left join gfoodplan on sptbrs1.fptype=gfoodplan.plantype join companylogo on companylogo.company=1 join company on company.company= 1 where sptbrs1.myctrlno= " & G_RS_myCtrlNo
            ' The report query and CryNo are both set before the viewer opens.
            G_Cry.CryNo = 3
            Frm_Cry_ReportViewer.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonMatrix_Click(sender As Object, e As EventArgs) Handles ButtonMatrix.Click
        LoadForm(Frm_BlockStatus)
    End Sub

    ''' <summary>
    ''' This runs for every painted cell, but work is done only for column 0 of data rows (index
    ''' &gt;= 0 excludes the header). Setting the row's DefaultCellStyle then colours the whole row.
    ''' </summary>
    Private Sub DGV1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DGV1.CellPainting
        Dim index As Integer = e.RowIndex
        Try

            If index >= 0 Then

                If e.ColumnIndex = 0 Then
                    ' Colour scheme: all rooms cancelled is green; partly cancelled with all
                    ' remaining rooms arrived is DarkSlateGray (e.g. 4 rooms, 1 cancelled, 3
                    ' arrived, since 4 - 1 = 3); partly cancelled with rooms still outstanding is
                    ' blue; all arrived is black; anything else is RedBackColor. The values are
                    ' compared as raw cell objects, so a DBNull can throw, and the empty Catch
                    ' swallows it, leaving that row unstyled.
                    If Me.DGV1.Rows(index).Cells("No.of Rooms").Value = Me.DGV1.Rows(index).Cells("Cancelled Room").Value Then
                        Me.DGV1.Rows(index).DefaultCellStyle.ForeColor = Color.Green
                    ElseIf Not Me.DGV1.Rows(index).Cells("Cancelled Room").Value = 0 Then
                        If Me.DGV1.Rows(index).Cells("No.of Rooms").Value - Me.DGV1.Rows(index).Cells("Cancelled Room").Value = Me.DGV1.Rows(index).Cells("Arrived Rooms").Value Then
                            Me.DGV1.Rows(index).DefaultCellStyle.ForeColor = DarkSlateGray
                        Else
                            Me.DGV1.Rows(index).DefaultCellStyle.ForeColor = Color.Blue
                        End If
                    ElseIf Me.DGV1.Rows(index).Cells("No.of Rooms").Value = Me.DGV1.Rows(index).Cells("Arrived Rooms").Value Then
                        Me.DGV1.Rows(index).DefaultCellStyle.ForeColor = Color.Black
                    Else
                        Me.DGV1.Rows(index).DefaultCellStyle.ForeColor = RedBackColor
                        ' For the outstanding case, the grid-wide alternating-row colour is also
                        ' set, not just this row's.
                        Me.DGV1.AlternatingRowsDefaultCellStyle.ForeColor = RedBackColor
                    End If
                    ' A row with any blocked-room text is drawn in bold Arial 9; all other rows
                    ' are drawn in regular Arial 9.
                    If Not Me.DGV1.Rows(index).Cells("Blocked Rooms").Value.ToString.Trim = "" Then
                        Me.DGV1.Rows(index).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
                    Else
                        Me.DGV1.Rows(index).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
                        If Me.DGV1.Rows(index).Cells("myctrlno").Value = 9414 Then
                            NotBlocked = True
                        End If
                        ' This handler only ever makes LabelBlocked visible, once any unblocked
                        ' row with rooms not all cancelled is painted; it never hides it.
                        If Me.DGV1.Rows(index).Cells("Cancelled Room").Value < Me.DGV1.Rows(index).Cells("No.of Rooms").Value Then
                            Me.LabelBlocked.Visible = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        Try
            ' The reservation row is read before spdrs runs, so the arrival and departure dates
            ' used below reflect the state before that procedure.
            If IsNothing(Me.DGV1.CurrentRow) Then Exit Sub
            G_GCNo = CInt(Me.DGV1.CurrentRow.Cells("Control No.").Value)
            Dim DR As DataRow = GetDR("select * from sptbrs where ctrlno=" & G_GCNo, 0, 1000000)
            ' The PWCheck gate and the user's confirmation both come before anything is executed,
            ' so refusing either one leaves the data untouched.
            If Not PWCheck(158, 0, 0, "None", 0) Then Exit Sub
            If MsgBox("Reserved Guest : " & Trim(CStr(Me.DGV1.CurrentRow.Cells("guest name").Value)) & " Delete? Are you sure", vbYesNo, "Delete Reservation Entry") = vbNo Then Exit Sub
            ExecuteSQL("exec spdrs " & G_GCNo, 0, 999999999, "org")
            Dim ArrivalDate As Date = DR("arrivaldate")
            Dim DepartureDate As Date = DR("departuredate")
            ' One staahinv row covering arrival to departure is queued, unless a row with blank
            ' status already exists for the same arrival day.
            ExecuteSQL("if not exists (select * from staahinv where status='' and datediff(d,txndt,'" & Format(ArrivalDate, "dd MMM yyyy") & "') = 0) insert into staahinv (txndt,edt) values ('" & Format(ArrivalDate, "dd MMM yyyy") & "','" & Format(DepartureDate, "dd MMM yyyy") & "')", 0, 999999999, "org")
            ' The loop walks day by day from arrival to departure inclusive and stops once the
            ' date passes departure. For example, arrival on the 10th and departure on the 12th
            ' queue crsinv rows for the 10th, 11th and 12th, skipping any day that already has a
            ' blank-status row.
            Do Until DateDiff(DateInterval.Day, ArrivalDate, DR("departuredate")) < 0
                ExecuteSQL("if not exists (select * from crsinv where status='' and datediff(d,txndt,'" & Format(ArrivalDate, "dd MMM yyyy") & "') = 0) insert into crsinv (txndt,status,message) values ('" & Format(ArrivalDate, "dd MMM yyyy") & "','','')", 0, 999999999, "org")
                ArrivalDate = ArrivalDate.AddDays(1)
            Loop
            MsgBox("Reservation Entry Deleted Successfully")
            UpDateDGV()
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ComboBoxMktMGR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMktMGR.SelectedIndexChanged
        ' Changing the marketing-manager filter reloads the grid.
        UpDateDGV()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' Nothing is set or opened unless PWCheck(303, ...) returns True.
        If Not PWCheck(303, 0, 0, "None", 0) Then Exit Sub
        G_MktMGREditCaller = 0
        G_MktMGR = CInt(Me.DGV1.CurrentRow.Cells("control no.").Value)
        Frm_MktMGRChange.ShowDialog()
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.DoubleClick
        ' A double-click with no current row (for example, on an empty grid) is ignored before any
        ' cell is read.
        If Me.DGV1.CurrentRow Is Nothing Then Exit Sub
        G_ResDetailsCno = CInt(Me.DGV1.CurrentRow.Cells("Control No.").Value)
        G_G_Res_AD_MyCtrlno = CInt(Me.DGV1.CurrentRow.Cells("MYCTRLNo").Value)
        ' The row index is stored along with both control numbers before the details form opens.
        G_RowNo = Me.DGV1.CurrentRow.Index
        Frm_Res_Details.ShowDialog()
    End Sub


    Private Sub DGV1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.RowEnter
        If IsNothing(Me.DGV1.CurrentRow) Then Exit Sub
        ' e.RowIndex is used instead of CurrentRow because, during RowEnter, CurrentRow still
        ' refers to the row being left.
        Dim index As Integer = e.RowIndex
        ' This is the same classification as CellPainting, but cells pass through GiveNull first.
        ' Each outcome sets a status text and an ImageList image (indexes 0 to 4). For example, 2
        ' rooms with 0 cancelled and 2 arrived gives "Arrived Entry" and image 1.
        If GiveNull(Me.DGV1.Rows(index).Cells("No.of Rooms").Value, 0, 0) = GiveNull(Me.DGV1.Rows(index).Cells("Cancelled Room").Value, 0, 0) Then
            Me.Label2.Text = "Cancelled Entry"
            Me.PictureBox1.Image = Me.ImageList1.Images(0)
        ElseIf Not GiveNull(Me.DGV1.Rows(index).Cells("Cancelled Room").Value, 0, 0) = 0 Then
            If GiveNull(Me.DGV1.Rows(index).Cells("No.of Rooms").Value, 0, 0) - GiveNull(Me.DGV1.Rows(index).Cells("Cancelled Room").Value, 0, 0) = GiveNull(Me.DGV1.Rows(index).Cells("Arrived Rooms").Value, 0, 0) Then
                Me.Label2.Text = "Partly Cancelled & Arrived Entry"
                Me.PictureBox1.Image = Me.ImageList1.Images(4)
            Else
                Me.Label2.Text = "Partly Cancelled Entry"
                Me.PictureBox1.Image = Me.ImageList1.Images(3)
            End If
        ElseIf GiveNull(Me.DGV1.Rows(index).Cells("No.of Rooms").Value, 0, 0) = GiveNull(Me.DGV1.Rows(index).Cells("Arrived Rooms").Value, 0, 0) Then
            Me.Label2.Text = "Arrived Entry"
            Me.PictureBox1.Image = Me.ImageList1.Images(1)
        Else
            Me.Label2.Text = "Outstanding Entry"
            Me.PictureBox1.Image = Me.ImageList1.Images(2)
        End If
        ' Label3 shows whenever the entered row has non-blank blocked-room text.
        Me.Label3.Visible = Not Me.DGV1.Rows(index).Cells("Blocked Rooms").Value.ToString.Trim = ""
    End Sub

    Private Sub DGV1_DataMemberChanged(sender As Object, e As EventArgs) Handles DGV1.DataMemberChanged

    End Sub

    Private Sub ListOfNoShowChargesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListOfNoShowChargesToolStripMenuItem.Click
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        Frm_ResNSList.ShowDialog()

    End Sub

    Private Sub MAkeNoShowChargesDebitNoteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MAkeNoShowChargesDebitNoteToolStripMenuItem.Click
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        ' G_NSMode is set together with the control numbers before the no-show edit form opens.
        G_NSMode = 2
        Frm_ResNSEdit.ShowDialog()
    End Sub


    Private Sub TbNumber1_TextChanged(sender As Object, e As EventArgs) Handles TbNumber1.TextChanged

    End Sub

    Private Sub RBPublicINet_CheckedChanged(sender As Object, e As EventArgs) Handles RBPublicINet.CheckedChanged
        ' CheckedChanged fires both for the radio button being unchecked and for the one being
        ' checked. Testing Checked therefore reloads the grid once per switch, not twice.
        If Me.RBPublicINet.Checked = True Then UpDateDGV()
    End Sub

    Private Sub RBOnlineInet_CheckedChanged(sender As Object, e As EventArgs) Handles RBOnlineInet.CheckedChanged
        If Me.RBOnlineInet.Checked = True Then UpDateDGV()
    End Sub

    Private Sub RefundOfAdvanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefundOfAdvanceToolStripMenuItem.Click
        G_RS_CtrlNo = Me.DGV1.CurrentRow.Cells("Control No.").Value
        G_RS_myCtrlNo = Me.DGV1.CurrentRow.Cells("myctrlno").Value
        Dim NoOfRooms, ArrivedRooms, CancelledRooms As Integer
        Dim AdvanceReceived, AdvanceAdjusted As Decimal
        With Me.DGV1.CurrentRow
            NoOfRooms = GiveNull(.Cells("No.of Rooms").Value, 0, 0)
            ArrivedRooms = GiveNull(.Cells("Arrived Rooms").Value, 0, 0)
            CancelledRooms = GiveNull(.Cells("Cancelled Room").Value, 0, 0)
            AdvanceReceived = GiveNull(.Cells("Advance Received").Value, 0, 0)
            AdvanceAdjusted = GiveNull(.Cells("Advance Adjusted/Refunded").Value, 0, 0)
        End With
        ' This re-checks the rules in the handler itself. Equal amounts (e.g. 1000 received, 1000
        ' adjusted) mean nothing is refundable.
        If AdvanceReceived = AdvanceAdjusted Then
            MsgBox("There is nothing to refund")
        ElseIf NoOfRooms - (ArrivedRooms + CancelledRooms) <> 0 Then
            MsgBox("There are rooms to be cancelled or to be arrived. Cancel/mark arrive those rooms and adjust the avance there of" & vbCr & _
                   "This option is only for refunding the advance for those entries which have already been checked in or cancelled")
            Exit Sub
        Else
            ' G_Res_Refund is reset to 0 before the refund form opens, and only when every room
            ' has arrived or been cancelled.
            G_Res_Refund = 0
            Frm_ResRefund.ShowDialog()
        End If
    End Sub

End Class
