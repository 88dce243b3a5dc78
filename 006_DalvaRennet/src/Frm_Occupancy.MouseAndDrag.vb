' Drives the room occupancy grid through mouse and drag events: hovering a room cell fills
' RichTextBox1 with that room's guest details and colours key phrases, right-clicking enables
' context menu items from permission checks and the room's state, and pressing the left button on
' an occupied room starts a drag whose cursor is a screenshot of the cell. Dropping onto another
' room validates the target, runs a SQL batch that raises an error for conflicting reservations,
' asks for confirmation and permission, then calls the shift procedure and CreateOCC. Every
' handler sets or uses Grid1.CurrentCell and then calls GetDrv before reading DRV, m_RNo and
' m_GNo. MouseDown stores m_DragRno and m_DragGno for DragDrop to read, CellMouseEnter saves
' OldFont for CellMouseLeave to restore, and CurRno stops the text from being rebuilt for the same
' room. Option Compare Text makes string comparisons such as DRV("blocked") = "N"
' case-insensitive.
Option Compare Text
Imports System.Math
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Net.Mail
Imports System.Drawing.Drawing2D
Imports System.IO

Imports DorlaZo
Imports QRCoder
Imports JalroDex.PowerCls
Imports PowerReports
Partial Public Class Frm_Occupancy
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens Frm_ExpDep through LoadForm.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        LoadForm(Frm_ExpDep)
    End Sub

    ''' <summary>
    ''' Opens Frm_Search through LoadForm.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        LoadForm(Frm_Search)

    End Sub



    ''' <summary>
    ''' Hovering makes the cell current, so a later right-click and GetDrv act on the room under the
    ''' mouse.
    ''' </summary>
    Private Sub Grid1_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellMouseEnter

        ' Header row events carry RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Return
        Grid1.CurrentCell = Grid1(e.ColumnIndex, e.RowIndex)
        Dim userchkin As String = ""
        Dim CompStr = ""
        Dim RoomTariffStr = ""
        Dim GrpNameStr = ""
        Dim CompanyStr = "", Fplan = ""

        ' Saved here so CellMouseLeave can put back the cell's own font after the 16pt enlargement
        ' below.
        OldFont = Grid1.CurrentCell.Style.Font
        ' Copying the normal colours into the selection colours keeps the hovered cell in its own
        ' colours instead of the selection highlight.
        Grid1.CurrentCell.Style.SelectionBackColor = Grid1.CurrentCell.Style.BackColor
        Grid1.CurrentCell.Style.SelectionForeColor = Grid1.CurrentCell.Style.ForeColor

        ' An empty cell resets CurRno to 0, so hovering any room after it rebuilds the details.
        If Givenothing(Grid1(e.ColumnIndex, e.RowIndex).Value, "") = "" Then
            CurRno = 0
            RichTextBox1.Text = ""

            Exit Sub
        End If
        ' Xor toggles bold: a regular grid font becomes bold 16pt, while a font that is already
        ' bold loses bold and stays 16pt.
        If IsNothing(Grid1.CurrentCell.Style.Font) Then

            Grid1.CurrentCell.Style.Font = New Font(Grid1.Font.Name, 16, Grid1.Font.Style Xor FontStyle.Bold)
        Else

            Grid1.CurrentCell.Style.Font = New Font(Grid1.Font.Name, 16, Grid1.CurrentCell.Style.Font.Style Xor FontStyle.Bold)
        End If


        GetDrv()
        If m_RNo = 208 Then m_RNo = 208
        ' The font is enlarged before this check, but the text is rebuilt only when the room
        ' differs from the last one shown, so moving across cells of the same room does not
        ' repaint it.
        If CurRno = m_RNo Then Exit Sub

        CurRno = m_RNo


        Label13.Text = ""
        If m_RNo <> 0 Then
            ' Clears the formatting left by the previous room before the text is replaced and
            ' coloured again.
            With RichTextBox1
                .SelectAll()
                .SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
                .SelectionColor = Color.Black
                .SelectionBackColor = Color.Transparent

                ' Kept in a variable because the same string is searched for later to colour it
                ' bold red; a null rent1 prints as 0.00.
                RoomTariffStr = DRV("rnoa").ToString.Trim & " " & DRV("RoomType").ToString.Trim & " Tariff : " & Format(GiveNull(DRV("rent1"), 0, 0), "0.00")
                .Text = RoomTariffStr
                CompStr = ""
                ' A non-zero gno means the room has a guest. Without one, only the tariff line and
                ' the status date are shown.
                If DRV("gno") <> 0 Then
                    RichTextBox1.AppendText(ControlChars.Cr & "Sys.No." & DRV("gno").ToString.Trim)
                    RichTextBox1.AppendText(ControlChars.Cr & DRV("name").ToString.Trim)
                    RichTextBox1.AppendText(ControlChars.Cr & DRV("add1").ToString.Trim)
                    RichTextBox1.AppendText(ControlChars.Cr & DRV("add2").ToString.Trim)
                    RichTextBox1.AppendText(ControlChars.Cr & DRV("add3").ToString.Trim)
                    RichTextBox1.AppendText(ControlChars.Cr & DRV("city").ToString.Trim)
                    GrpNameStr = ""
                    If DRV("grpname").ToString.Trim <> "" Then
                        ' The group name is shown together with its lookup in Dict1 and kept in
                        ' GrpNameStr for green-on-yellow highlighting.
                        GrpNameStr = "Group Name:" & DRV("grpname").ToString.Trim & " " & Dict1(DRV("grpname"))
                        RichTextBox1.AppendText(ControlChars.Cr & "" & GrpNameStr)
                    End If
                    ' A null or zero total prints "Advance : NIL". Either way CompStr is set and
                    ' is highlighted white on blue.
                    If GiveNull(DRV("total"), 0, 0) <> 0 Then
                        CompStr = "Advance : " & Format(DRV("total"), "#0.00")
                        RichTextBox1.AppendText(ControlChars.Cr & "" & CompStr)
                    Else

                        CompStr = "Advance : NIL "
                        RichTextBox1.AppendText(ControlChars.Cr & "" & CompStr)

                    End If
                    Label13.Text = DRV("details")
                    ' Kept with its leading " User :" so that Find matches the exact text appended
                    ' in the check-in line.
                    userchkin = " User :" & DRV("userchkin")

                    ' The pattern uses 24-hour HH together with the tt designator, so 14:30 prints
                    ' as "14:30 PM".
                    RichTextBox1.AppendText(ControlChars.Cr & "Check-In : " & Format(DRV("CI_DATE"), "dd/MM/yy HH:mm tt") & " User :" & DRV("userchkin"))
                    RichTextBox1.AppendText(ControlChars.Cr & "Exp.Dep  : " & Format(GiveNull(DRV("expecteddep"), "", 0), "dd/MM/yy HH:mm tt"))
                    Fplan = "Food Plan : " & DRV("fp")
                    RichTextBox1.AppendText(ControlChars.Cr & "" & Fplan & " Pax : M" & DRV("male") & "F" & DRV("female") & "C" & DRV("child"))
                    If DRV("company") <> 0 Then
                        CompanyStr = DRV("coname").ToString.Trim
                    Else
                        CompanyStr = ""
                    End If
                    RichTextBox1.AppendText(ControlChars.Cr & "Company : " & CompanyStr)
                    ' lttype 2 shows "Rent+" followed by G_HeadOtherChgs, 0 shows "LT Extra", and
                    ' any other value shows "All Incl.".
                    RichTextBox1.AppendText(ControlChars.Cr & "Entry No. : " & DRV("eno") & " Rent : " & Format(DRV("nettrent"), "#0.00") & "-" & IIf(DRV("lttype") = 2, "Rent+" & G_HeadOtherChgs, IIf(DRV("lttype") = 0, "LT Extra", "All Incl.")))
                    RichTextBox1.AppendText(ControlChars.Cr & "Nationality : " & DRV("nationality"))

                End If

                ' A blank statusdate clears Label11 instead of formatting an empty value.
                If DRV("statusdate").ToString.Trim <> "" Then
                    Label11.Text = "Status From : " & Format(DRV("statusdate"), "dd/MM/yy HH:mm")
                Else
                    Label11.Text = ""
                End If


                Dim fnt As Font

                ' The guest picture is decoded only while the second tab of TabControl2 is
                ' selected. A null picdata clears the picture box.
                If TabControl2.SelectedIndex = 1 Then

                    If IsDBNull(DRV("picdata")) Then
                        PictureBox2.Image = Nothing
                    Else

                        aByte = DRV("picdata")

                        Dim ms As New MemoryStream(aByte)
                        Try
                            ' Picture data that fails to decode leaves PictureBox2 empty.
                            PictureBox2.Image = System.Drawing.Image.FromStream(ms)
                        Catch ex As Exception
                            PictureBox2.Image = Nothing
                        End Try
                    End If

                End If

                ' RichTextBox.Find selects the matched text, so the font and colour set next apply
                ' only to that phrase. The blocks below run in order, each restyling the first
                ' match of its phrase.
                .SelectionStart = .Find(RoomTariffStr)
                fnt = New Font(RichTextBox1.Font, FontStyle.Bold)
                .SelectionFont = fnt
                .SelectionColor = Color.Red

                If GrpNameStr <> "" Then
                    .SelectionStart = .Find(GrpNameStr)
                    fnt = New Font(RichTextBox1.Font, FontStyle.Bold)
                    .SelectionFont = fnt
                    .SelectionColor = Color.ForestGreen
                    .SelectionBackColor = Color.Yellow
                End If
                ' Fplan stays empty for a vacant room, so this colouring only happens when a guest
                ' block was written.
                If Fplan <> "" Then
                    .SelectionStart = .Find(Fplan)
                    .SelectionColor = Color.Salmon

                End If



                If CompStr <> "" Then
                    .SelectionStart = .Find(CompStr)
                    fnt = New Font(RichTextBox1.Font, FontStyle.Bold)
                    .SelectionFont = fnt
                    .SelectionBackColor = Color.Blue
                    .SelectionColor = Color.White
                End If

                ' Any exception from Find is swallowed. The underline and maroon styling are then
                ' applied to whatever text is selected at that point.
                If CompanyStr <> "" Then
                    Dim fnO As Font

                    Try
                        .SelectionStart = .Find(CompanyStr)

                    Catch ex As Exception

                    End Try


                    fnO = New Font(RichTextBox1.Font, FontStyle.Underline)
                    .SelectionFont = fnO
                    .SelectionBackColor = Color.White
                    .SelectionColor = Color.Maroon

                End If

                If userchkin <> "" Then
                    .SelectionStart = .Find(userchkin)
                    .SelectionColor = Color.Maroon
                    .SelectionBackColor = Color.Yellow
                End If




            End With
        Else
            ' m_RNo of 0 clears both the details box and the details label.
            RichTextBox1.Text = ""
            Label13.Text = ""

        End If


    End Sub

    ''' <summary>
    ''' Restores the cell made current on enter. This relies on CurrentCell still being that cell
    ''' and on OldFont having been saved by CellMouseEnter.
    ''' </summary>
    Private Sub Grid1_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellMouseLeave
        Grid1.CurrentCell.Style.SelectionBackColor = Grid1.CurrentCell.Style.BackColor
        Grid1.CurrentCell.Style.SelectionForeColor = Grid1.CurrentCell.Style.ForeColor
        Grid1.CurrentCell.Style.Font = OldFont
    End Sub

    Private Sub Grid1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Grid1.DragDrop
        Dim mstr1 As String, mstr2 As String, mstr3 As String
        ' Only string drag data is handled. Other payloads are ignored.
        If Not e.Data.GetDataPresent(GetType(System.String)) Then
            Exit Sub
        End If

        Dim clientPoint As New Point
        ' The cursor becomes the default when KeyState1 equals &HFF80, and a hand otherwise.
        If KeyState1 = &HFF80 Then
            Grid1.Cursor = Cursors.Default
        Else

            Grid1.Cursor = Cursors.Hand

        End If

        Try
            ' Drop coordinates arrive in screen space and are converted to grid client space for
            ' HitTest.
            clientPoint = Grid1.PointToClient(New Point(e.X, e.Y))

            Dim hti As DataGridView.HitTestInfo = Grid1.HitTest(clientPoint.X, clientPoint.Y)
            ' A drop on a header or outside a cell does nothing.
            If hti.RowIndex < 0 Then Exit Sub
            If hti.ColumnIndex < 0 Then
                Exit Sub
            End If
            Grid1.CurrentCell = Grid1(hti.ColumnIndex, hti.RowIndex)
            GetDrv()

            ' Loads the dragged guest's row, which supplies the expected departure used in the
            ' reservation check.
            Dim drTemp As DataRow = GetDR("select * from guest where gno=" & m_DragGno, 0, 1000000)

            ' Dropping back onto the source room does nothing.
            If DRV("rnoa") = m_DragRno Then Exit Sub

            If m_RNo = 0 Then Exit Sub

            If DRV("gno") <> 0 Then
                MsgBox("" & DRV("rno") & " is Occupied", MsgBoxStyle.OkOnly, "Room is Occupied")
                Exit Sub


            End If

            ' Only a status of a single space counts as ready. Any other status blocks the shift
            ' with a message.
            If DRV("status") <> " " Then
                MsgBox("" & DRV("rno") & " is not ready", MsgBoxStyle.OkOnly, "Room Not Ready")
                Exit Sub


            End If
            ' chkDt is today at midnight when the expected departure is already past, and the
            ' expected departure otherwise. A null departure counts as tomorrow, so it yields
            ' tomorrow's date. For example, with a departure due in three days at 11:00, chkDt is
            ' that date at 11:00.
            Dim chkDt As String = IIf(Now > GiveNull(drTemp("expecteddep"), Today.AddDays(1), 0), Format(Today, "dd MMM yyyy HH:mm:ss"), Format(GiveNull(drTemp("expecteddep"), Today.AddDays(1), 0), "dd MMM yyyy HH:mm:ss"))

            ' Matches reservations arriving today or later where chkDt lies between arrival and
            ' departure (compared in seconds since 1/1/90), or where chkDt's day is after the
            ' arrival day.
            mstr2 = " datediff(d,getdate(),arrivaldate) >= 0 and (datediff(s,'1/1/90','" & chkDt & "') between datediff(s,'1/1/90',arrivaldate) and datediff(s,'1/1/90',departuredate) or datediff(d,'1/1/90','" & chkDt & "') > datediff(d,'1/1/90',arrivaldate))"
            ' Excludes the dragged guest's own reservation through reserve_ref, excludes rows with
            ' status1 'Y', and limits matches to the target room.
            mstr1 = " select * from sptbrooms_v where myctrlno<>(select reserve_ref from guest where gno=" & m_DragGno & ") and status1<>'Y' and rno=" & DRV("rno") & " and " & mstr2


            ' If any conflicting reservation exists, the batch reuses the query with * replaced by
            ' variable assignments, fills @arr and @dep from the rows ordered by arrival date, and
            ' raises a severity 16 error naming both rooms, the dates and chkDt.
            mstr3 = "declare @errmsg varchar(5000) set @errmsg = '' declare @arr datetime declare @dep datetime if exists (" & mstr1 & ") begin " &
            "set nocount on " &
                Replace(mstr1, "*", "@arr=arrivaldate,@dep=departuredate", , , Microsoft.VisualBasic.CompareMethod.Text) & " order by arrivaldate " &
                " set @errmsg = 'The room (" & DRV("rno") & ") where you try to shift is blocked" & vbCr &
            "for the period during which" & vbCr &
            "the expected departure of this room (" & m_DragRno & ") falls' + nChar(13) + " &
            "'---------------------------------------------------------------' + nchar(13) +'" & DRV("rno") & " - Arrival Date : ' + convert(varchar(20),@arr) + nChar(13) + '" &
            "        - Departure : ' + convert(varchar(20),@dep) + nchar(13) + '" & m_DragRno & "- Expected Departure Date : " & chkDt & "' " &
                " raiserror(@errmsg,16,-1) " &
                "set nocount off end "

            ExecuteSQL(mstr3, 0, 999999999, "org")
            ' Any answer other than Yes, including Cancel, abandons the shift.
            If MsgBox("Do you want to shift the Guest from " & m_DragRno.Trim & " to " & DRV("rnoa").ToString.Trim & "?", MsgBoxStyle.YesNoCancel, "Shifting") <> MsgBoxResult.Yes Then Exit Sub

            ' Uses permission 118, the same check that enables the Shift menu item.
            If PWCheck1(118, 0, 0, 0) = False Then MsgBox("You are not authorised for Shifting of Rooms") : Exit Sub

            ' Single quotes in both room names are doubled so the values stay inside their SQL
            ' string literals.
            mstr3 = "exec spshrm '" & Replace(m_DragRno, "'", "''") & "','" & Replace(DRV("Rnoa").ToString, "'", "''") & "'"
            ExecuteSQL(mstr3, 0, 999999999, "org")
            CreateOCC()
        Catch ex As Exception
            ' Errors from the validation batch or the shift are shown as a message box.
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub Grid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid1.MouseDown

        ' Menu states are recomputed on every right press from the current cell, which hovering
        ' has already moved to the room under the mouse.
        If e.Button = Global.System.Windows.Forms.MouseButtons.Right Then

            GetDrv()
            DeleteTheCheckInToolStripMenuItem.Enabled = IIf(m_GNo <> 0, PWCheck1(89, 0, 0, 0), False)
            QuickCheckInToolStripMenuItem.Enabled = (m_GNo = 0 And DRV("status").ToString.Trim = "" And DRV("blocked") = "N")
            QuickCheckInCompletionToolStripMenuItem.Enabled = m_GNo <> 0 And DRV("qcheck") = "Y"
            TSMCheckout.Enabled = DRV("gno") <> 0 And PWCheck1(2, 0, 0, 0)
            GenerateSafeLockKeyToolStripMenuItem.Enabled = PWCheck1(504, 0, 0, 0)
            GuestCardToolStripMenuItem.Enabled = m_GNo <> 0
            OneTmeCardONITYToolStripMenuItem.Enabled = m_GNo = 0
            EditHeadsAndGRNOToolStripMenuItem.Enabled = PWCheck1(811, 0, 0, 0)
            EditRentDiscountEtcToolStripMenuItem.Enabled = PWCheck1(805, 0, 0, 0)
            QuickCheckInTheReservedGuestToolStripMenuItem.Enabled = DRV("blocked") = "Y"

            ' This overrides the previous line: the item needs a vacant room with status " ",
            ' permission 1 and a red cell foreground.
            QuickCheckInTheReservedGuestToolStripMenuItem.Enabled = (m_GNo = 0 And DRV("status") = " " And PWCheck1(1, 0, 0, 0) And Grid1.CurrentCell.Style.ForeColor = Color.Red)

            CheckInFromReservationToolStripMenuItem.Enabled = ((m_GNo = 0) And DRV("status") = " " And (PWCheck1(1, 0, 0, 0)))

            EditNameAddressToolStripMenuItem.Enabled = PWCheck1(87, 0, 0, 0)
            CreditCardHoldToolStripMenuItem.Enabled = PWCheck1(1, 0, 0, 0)
            AutoBillingDetailsUpdateEditToolStripMenuItem.Enabled = PWCheck1(1, 0, 0, 0)
            MemorandumToolStripMenuItem.Enabled = PWCheck1(1, 0, 0, 0)


            IncludeExcludeChangeGroupIDToolStripMenuItem.Enabled = PWCheck1(1, 0, 0, 0)
            ChangeTheCheckInDateToolStripMenuItem.Enabled = PWCheck1(146, 0, 0, 0)
            ChangeInRentDuringTheStayToolStripMenuItem.Enabled = PWCheck1(88, 0, 0, 0) And PWCheck1(805, 0, 0, 0)


            ReceiveAdvanceToolStripMenuItem.Enabled = PWCheck1(85, 0, 0, 0)
            ISDDialingCloseToolStripMenuItem.Enabled = PWCheck1(195, 0, 0, 0)
            ISDOpenToolStripMenuItem.Enabled = PWCheck1(195, 0, 0, 0)
            ToolStripMenuShift.Enabled = PWCheck1(118, 0, 0, 0)


            EditDefaultSplitBillSettingToolStripMenuItem.Enabled = PWCheck1(148, 0, 0, 0)

            ' When G_Quick is 1, both quick check-in items are recomputed with permission 1 in
            ' place of the earlier conditions.
            If G_Quick = 1 Then
                QuickCheckInToolStripMenuItem.Enabled = (m_GNo = 0 And DRV("status") = " " And PWCheck1(1, 0, 0, 0))
                QuickCheckInCompletionToolStripMenuItem.Enabled = DRV("qcheck") = "Y" And PWCheck1(1, 0, 0, 0)

            End If
            ' The sl flag chooses between the two card items, so an occupied room enables the
            ' card-issue item when sl is "Y" and the guest-card item otherwise.
            GuestCardIssueCard.Enabled = m_GNo <> 0 And DRV("sl") = "Y"
            GuestCardToolStripMenuItem.Enabled = (m_GNo <> 0 And DRV("sl") <> "Y" And PWCheck1(844, 0, 0, 0))


        End If

        ' The second press of a double-click never starts a drag.
        If e.Clicks = 2 Then

            Exit Sub
        End If
        '16/05/09 - To avoid single click actions when applicalble

        If e.Button = Global.System.Windows.Forms.MouseButtons.Left And Not (KeyState1 = &HFF80) Then

            If e.Clicks = 2 Then
                Exit Sub
            End If

            GetDrv()

            ' Only occupied rooms can be dragged. The room and guest stored here are what DragDrop
            ' reads.
            If m_GNo <> 0 Then


                m_DragRno = DRV("rnoa")
                m_DragGno = DRV("gno")
                DragDropRectangle = Grid1.GetCellDisplayRectangle(Grid1.CurrentCell.ColumnIndex, Grid1.CurrentCell.RowIndex, False)

                ' Turns the cell rectangle into form coordinates by adding the grid's location and
                ' the tab header height, plus small offsets, before converting to screen
                ' coordinates for the capture.
                p.X = DragDropRectangle.X + Grid1.Location.X + 3
                p.Y = DragDropRectangle.Y + Grid1.Location.Y + TabControl1.ItemSize.Height + 4

                p = Me.PointToScreen(p)
                DragDripBMP = captureScreen(p.X, p.Y, DragDropRectangle.Width - 2, DragDropRectangle.Height - 1)

                GRPH = Graphics.FromImage(DragDripBMP)
                ' The captured bitmap's icon handle becomes the drag cursor, and the mouse is
                ' centred on the captured cell.
                sptr = DragDripBMP.GetHicon

                bMouseIsDown = True

                Cursor.Position = New Point(CInt(p.X + (DragDropRectangle.Width - 2) / 2), CInt(p.Y + (DragDropRectangle.Height - 1) / 2))
                Grid1.Cursor = New Global.System.Windows.Forms.Cursor(sptr)

                Grid1.Cursor.Draw(GRPH, New System.Drawing.Rectangle(Cursor.Position, DragDripBMP.Size))

                ' DoDragDrop blocks until the drop ends, and Grid1_DragDrop runs during this call.
                Grid1.DoDragDrop(Grid1.CurrentCell.Value, DragDropEffects.Move)
            End If
        End If

    End Sub




    Private Sub Grid1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Grid1.DragEnter
        ' Accepting every effect on entry allows a drop onto the grid.
        e.Effect = DragDropEffects.All
    End Sub

    ''' <summary>
    ''' Sets G_CO_GNo from the current room and FPScannerState to 0, then opens Frm_LTI modally only
    ''' when a guest is present. It has no Handles clause, so it runs only if wired elsewhere.
    ''' </summary>
    Private Sub TestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        GetDrv()
        G_CO_GNo = m_GNo
        FPScannerState = 0
        If G_CO_GNo <> 0 Then

            Frm_LTI.ShowDialog()
        End If
    End Sub







    ''' <summary>
    ''' The handler is empty, so the grid keeps its default wheel scrolling.
    ''' </summary>
    Private Sub Grid1_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Grid1.MouseWheel


    End Sub


End Class
