' Saves changes to an existing reservation from the edit form. The update button first runs a
' series of checks; any failed check shows a message and leaves before anything is written. It
' then fills a work table, whose name is held in m_Temp and which is created from DUMMYRESERVE,
' with one row per room line. It passes the header fields and that table's name to sprsup1 in a
' single batch. Around that call it reads the stored stay dates first, so that afterwards both the
' old and the new date ranges are recorded in staahinv and crsinv, and then it refreshes the
' register grid and closes.
Option Compare Text
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class Frm_ReserveEdit
    Inherits System.Windows.Forms.Form

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        ' Booked-by is checked before anything else, whichever tab is showing, and focus moves to
        ' the tab that holds it (index 1).
        If TbNumberBookedBy.Text = "" Then
            MsgBox("Please give details of the person who booked this reservation")
            TabControl1.SelectedIndex = 1
            TbNumberBookedBy.Focus()
            Exit Sub
        End If

        ' The guest name is required only while the first tab of TabControl2 is selected.
        If TabControl2.SelectedIndex = 0 Then
            If TbNumberNGName.Text = "" Then
                MsgBox("Name column can not be blank")
                TabControl1.SelectedIndex = 0
                TbNumberNGName.Focus()
                Exit Sub
            End If
        End If
        ' IBU totals the room counts in column 2 of DGV1. Val turns blank or non-numeric cells
        ' into 0, so rows holding 2, blank and 1 give 3.
        Dim IBU As Integer
        IBU = 0

        If DGV1.Rows.Count > 0 Then
            For I As Integer = 0 To DGV1.Rows.Count - 1
                If Not Val(DGV1.Rows(I).Cells(2).Value) = 0 Then
                    IBU = IBU + Val(DGV1.Rows(I).Cells(2).Value)
                End If
            Next
        End If
        If IBU = 0 Then
            MsgBox("You have not reserved any room")
            Exit Sub
        End If

        If Chk_Tent.Checked Then
            Dim K As Long
            ' DateDiff counts the days from the tentative date to the arrival date in
            ' DateTimePicker1. A tentative date of 10 Mar with an 8 Mar arrival gives -2 and is
            ' rejected. The same day gives 0 and is accepted.
            K = DateDiff("d", DTTent.Value, DateTimePicker1.Value)
            If K < 0 Then
                MsgBox("You can not make an Tentative Booking for bookings with past date for tentative cancellation", MsgBoxStyle.Critical, "Tentative booking rejected")
                Exit Sub
            End If
        End If

        Dim TotRooms As Integer
        ' GridBlock holds the room type in column 0, the rooms reserved in column 1 and a
        ' comma-separated block list in column 2. When G_BlockRooms is 1, the count of blocked
        ' entries must equal the rooms reserved and a blank list fails, so "101,102" against 2
        ' rooms passes and "101" does not.
        For I As Integer = 0 To GridBlock.Rows.Count - 1
            If G_BlockRooms = 1 Then
                If IIf(IsNothing(GridBlock.Rows(I).Cells(2).Value), "", GridBlock.Rows(I).Cells(2).Value).ToString <> "" Then
                    If IIf(IsNothing(GridBlock.Rows(I).Cells(2).Value), "", GridBlock.Rows(I).Cells(2).Value).ToString.Split(",").Length <> Val(GridBlock.Rows(I).Cells(1).Value) Then
                        MsgBox("Room Type : " & GridBlock.Rows(I).Cells(0).Value & " - The Blocked Rooms do not match the number of rooms reserved")
                        Exit Sub
                    End If
                Else
                    MsgBox("Room Type : " & GridBlock.Rows(I).Cells(0).Value & " - The Blocked Rooms do not match the number of rooms reserved")
                    Exit Sub
                End If
            End If
            ' For each named room type, the reserved rooms are added to TotRooms, which starts at
            ' 0. More blocked entries than reserved rooms are refused, so "101,102,103" against 2
            ' rooms stops the save.
            If Trim(GridBlock.Rows(I).Cells(0).Value.ToString.Trim) <> "" Then
                Dim J, K As Integer
                J = GridBlock.Rows(I).Cells(1).Value
                TotRooms = TotRooms + J
                If Convert.ToString(GridBlock.Rows(I).Cells(2).Value) <> "" Then
                    K = UBound(Split(GridBlock.Rows(I).Cells(2).Value, ",")) + 1
                Else
                    K = 0
                End If
                If K > J Then
                    MsgBox("You have selected more than the reserved rooms for the Room Type " & Trim(GridBlock.Rows(I).Cells(0).Value.ToString), MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
        Next

        ' Extra-bed rooms cannot exceed the total reserved: 3 rooms with 4 extra beds is refused,
        ' while 3 with 3 passes.
        If TotRooms < Val(TBExtraBeds.Text) Then
            MsgBox("The Extra Bed Chargable Rooms are more than the Reserved Rooms")
            Exit Sub
        End If

        ' A positive minute difference means the departure in DateTimePicker2 is earlier than the
        ' arrival. Equal times pass.
        If DateDiff(DateInterval.Minute, DateTimePicker2.Value, DateTimePicker1.Value) > 0 Then
            MsgBox("Inconsistant Date and Time between Arrival Date and Departure Date" & Chr(13) & "Please Check")
            Exit Sub
        End If

        Dim Str1, Str2, Str3, Str4, RI, Ti As String
        If MsgBox("Can this Reservation Entry be updated?", MsgBoxStyle.YesNo, "Reservation") = MsgBoxResult.No Then Exit Sub
        Dim DRS1 As DataRow
        ' The stored arrival and departure are read now because sprsup1 overwrites them, and the
        ' old range is still needed after the update.
        DRS1 = GetDR("select * from sptbrs where ctrlno=" & G_RS_CtrlNo, 0, 1000000)
        Dim DD1, DD2 As Date
        DD1 = DRS1.Item("arrivaldate")
        DD2 = DRS1.Item("departuredate")

        Try
            Cursor = Cursors.WaitCursor


            ' SELECT INTO fails if the target already exists, so the work table is dropped first
            ' and then recreated with DUMMYRESERVE's columns.
            DROPfile(m_Temp)
            Using cn As New SqlClient.SqlConnection(CnString)
                cn.Open()

                Str1 = ("SELECT * INTO " & m_Temp & " FROM DUMMYRESERVE")
                Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(Str1, cn)
                Dim da1 As New SqlClient.SqlDataAdapter
                cmd.ExecuteNonQuery()
                ' Each DGV1 line with rooms becomes one insert, and the GridBlock row at the same
                ' index supplies its block list, so both grids must list room types in the same
                ' order. Leaving at the repeated block check here leaves the work table partly
                ' filled, and the next save drops it first.
                For I As Integer = 0 To DGV1.Rows.Count - 1
                    If Not Val(DGV1.Rows(I).Cells(2).Value) = 0 Then
                        If G_BlockRooms = 1 Then
                            If IIf(IsNothing(GridBlock.Rows(I).Cells(2).Value), "", GridBlock.Rows(I).Cells(2).Value).ToString <> "" Then
                                If IIf(IsNothing(GridBlock.Rows(I).Cells(2).Value), "", GridBlock.Rows(I).Cells(2).Value).ToString.Split(",").Length <> Val(GridBlock.Rows(I).Cells(1).Value) Then
                                    MsgBox("Room Type : " & GridBlock.Rows(I).Cells(0).Value & " - The Blocked Rooms do not match the number of rooms reserved")
                                    Exit Sub
                                End If
                            Else
                                MsgBox("Room Type : " & GridBlock.Rows(I).Cells(0).Value & " - The Blocked Rooms do not match the number of rooms reserved")
                                Exit Sub
                            End If
                        End If
                        ' The food plan is found by name from column 1 to get plantype, and the
                        ' wing by description from column 0 to get WINGNO. Fill appends rows, so
                        ' each table is cleared first so that Rows(0) is this line's match. With
                        ' no match, Rows(0) throws and the Catch shows the message.
                        Str1 = "select * from gfoodplan where name=@name"
                        cmd.CommandText = Str1
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@name", Convert.ToString(DGV1.Rows(I).Cells(1).Value))
                        da1.SelectCommand = cmd
                        If DS.Tables.Contains("rs") Then DS.Tables("rs").Clear()
                        da1.Fill(DS, "rs")
                        cmd.CommandText = "select * from wings where description=@description"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@description", Convert.ToString(DGV1.Rows(I).Cells(0).Value))
                        If DS.Tables.Contains("rs2") Then DS.Tables("rs2").Clear()
                        da1.Fill(DS, "rs2")

                        ' Cell numbers are joined straight into the text, with Val giving 0 for
                        ' blank cells. Column 7 contributes only its first character, placed
                        ' unquoted, and renttype is always 1. Room type and block list go in as
                        ' parameters.
                        Str1 = "insert into " & m_Temp & " (roomtype,noofrooms,rent1,rent2,discount,sc,lttype,fptype,renttype,wingno,food,blocked,extrabed,autobillamt) values ( "
                        Str1 = Str1 & "@roomtype," & Val(DGV1.Rows(I).Cells(2).Value) & "," & Val(DGV1.Rows(I).Cells(3).Value) & "," & Val(DGV1.Rows(I).Cells(4).Value) & "," & Val(DGV1.Rows(I).Cells(5).Value)
                        Str1 = Str1 & "," & Val(DGV1.Rows(I).Cells(6).Value) & "," & DGV1.Rows(I).Cells(7).Value.ToString.Substring(0, 1)
                        Str1 = Str1 & "," & DS.Tables("rs").Rows(0).Item("plantype") & ",1," & DS.Tables("rs2").Rows(0).Item("WINGNO") & "," & Val(DGV1.Rows(I).Cells(8).Value) & ",@blocked," & Val(DGV1.Rows(I).Cells(9).Value) & "," & Val(DGV1.Rows(I).Cells(10).Value) & ")"
                        cmd.CommandText = Str1
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@roomtype", Convert.ToString(DGV1.Rows(I).Cells(0).Value))
                        cmd.Parameters.AddWithValue("@blocked", Convert.ToString(GridBlock.Rows(I).Cells(2).Value))
                        cmd.ExecuteNonQuery()
                        ' Clearing the parameters lets the next lookup, and the final procedure
                        ' call, which uses none, start from an empty list.
                        cmd.Parameters.Clear()
                    End If

                Next
                Dim TrType As Integer
                Dim TrRfNo, IfAdvanceEntry, UnitSchemeCode As Integer
                Dim RecFrom As String


                TrRfNo = 0
                IfAdvanceEntry = 0
                UnitSchemeCode = 0
                TrRfNo = 0


                ' The state name comes from the state control's current row after a refresh, and
                ' it is blank when there is none.
                RecFrom = TbNumberNGName.Text
                Ti = TbNumberNGAdd1.Text
                RI = TbNumberNGAdd2.Text
                Dim Str5, Str6, Str7, Str8 As String
                Str5 = TbNumberNGadd3.Text
                Str6 = TbNumberNGCity.Text
                TBNumberNGState.RefreshDRV()
                Str7 = If(IsNothing(TBNumberNGState.DRV), "", TBNumberNGState.DRV.Item("name"))
                Str8 = TbNumberNGPIN.Text
                Dim Phone, Fax, EMail, NGAddress As String
                Phone = TbNumberNGPhone.Text
                Fax = TbNumberNGFax.Text
                EMail = TbNumberNGEMail.Text
                NGAddress = ComboBoxNGAddress.Text
                If EMail <> "" Then EMail = ValidEMailSTR(EMail)

                Dim GLCode As Integer
                Dim PayMode, ChName, CardType As String
                GLCode = 0
                PayMode = ""
                ChName = ""
                CardType = ""

                If TabControlAdvanceMode.SelectedIndex = 0 Then
                    TrType = LSEnum.CASH
                ElseIf TabControlAdvanceMode.SelectedIndex = 1 Then
                    TrType = LSEnum.CREDIT
                    ChName = CrCardHolder.Text
                    PayMode = CrCardNo.Text
                    CardType = CrCardType.Text
                ElseIf TabControlAdvanceMode.SelectedIndex = 2 Then
                    TrType = LSEnum.CHEQUE
                    ChName = TbDrawer.Text
                    PayMode = TbChqNumber.Text
                    CardType = TbChequeBank.Text
                ElseIf TabControlAdvanceMode.SelectedIndex = 3 Then


                    TrType = LSEnum.GL

                    If G_FinAccount = 1 Then
                        GLCode = ComboBoxGL.SelectedValue

                    Else
                        GLCode = 0
                    End If
                End If
                ' Each of these texts goes through MkSQLStr before it is placed between quotes in
                ' the batch. The remaining texts below double their single quotes inline instead.
                RecFrom = MkSQLStr(RecFrom)
                Ti = MkSQLStr(Ti)
                RI = MkSQLStr(RI)
                Str5 = MkSQLStr(Str5)
                Str6 = MkSQLStr(Str6)
                Str7 = MkSQLStr(Str7)
                Str8 = MkSQLStr(Str8)
                Phone = MkSQLStr(Phone)
                Fax = MkSQLStr(Fax)
                EMail = MkSQLStr(EMail)

                ChName = MkSQLStr(ChName)
                PayMode = MkSQLStr(PayMode)
                CardType = MkSQLStr(CardType)


                ' Only the amount for the selected TabControlAdvance tab keeps its value, and the
                ' other one is set to 0.
                If TabControlAdvance.SelectedIndex = 1 Then
                    TbNumberAdvance.Text = 0
                Else
                    TbNumberHoldAmount.Text = 0
                End If
                ' sprsup1 takes its values by position, so the order across Str1 to Str4 must
                ' match its parameter list. Arrival is sent with its time, departure as a date
                ' followed by the ComboBoxHours text, and m_Temp's name is passed so the procedure
                ' can read the lines just inserted.
                Str1 = "declare @resno numeric exec sprsup1 " & Str(G_RS_CtrlNo) & "," & Str(UnitSchemeCode) & ",'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy HH:mm:ss tt") & "','" & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & " " & ComboBoxHours.Text.Replace("'", "''") & "','" & User.Name & "','','"
                Str2 = Trim(RecFrom) & "','" & Trim(Ti) & "','" & Trim(RI) & "','" & Trim(Str5) & "','" & Trim(Str6) & "','" & Trim(Str7) & "','" & Trim(Str8) & "','" & Trim(Phone) & "','" & Trim(Fax) & "','" & Trim(EMail) & "','"
                Str3 = m_Temp & "','" & NGAddress.Replace("'", "''") & "','" & MkSQLStr(TbNumberBookedBy.Text) & "','"
                Str4 = TbNumberPickUp.Text.Replace("'", "''") & "','" & FormatDate(DateTimePicker3.Value, "dd MMM yyyy HH:mm tt") & "'," & IIf(CheckBoxPickUp.Checked, 1, 0) & ",'" & ComboBoxPickup.Text.Replace("'", "''") & "','" & TbNumberPickUpFlightno.Text.Replace("'", "''") & "'," & IIf(Chk_Tent.Checked, 1, 0) & ",'" & FormatDate(DTTent.Value, "dd MMM yyyy HH:mm tt") & "','" & TbNumberMemo.Text.Replace("'", "''") & "'," & ComboBoxRentType.SelectedValue & "," & Val(TBExtraBeds.Text) & "," & Val(TBExtraBedCharges.Text) & ",'" & TBStaahID.Text.Replace("'", "''") & "','" & TBGSTIN.Text.Replace("'", "''") & "',"
                Str4 = Str4 & Val(TBCommRate.Text) & "," & Val(TBGSTRate.Text) & "," & Val(TBTCSRate.Text) & "," & Val(TBTDSRate.Text) & "," & Val(TBCommAmt.Text) & "," & Val(TBGSTAmt.Text) & "," & Val(TBTCSAmt.Text) & "," & Val(TBTDSAmt.Text)

                ' The whole batch runs as one command. A failure here reaches the Catch after the
                ' work table has already been filled.
                cmd.CommandText = Str1 & Str2 & Str3 & Str4
                cmd.ExecuteNonQuery()
                cn.Close()


                Dim StrDate1 As Date
                Dim StrDate As Date

                ' Both the old range and the new range are recorded, so that days released and
                ' days taken by the edit are both marked. staahinv gets one row per range, keyed
                ' by the first day with the end date in edt. It is skipped when a blank-status row
                ' already exists for that day, and datediff(d)=0 matches the day whatever its
                ' time.
                StrDate = DD1
                StrDate1 = DD2
                ExecuteSQL("if not exists (select * from staahinv where status='' and datediff(d,txndt,'" & FormatDate(StrDate, "dd MMM yyyy") & "') = 0) insert into staahinv (txndt,edt) values ('" & FormatDate(StrDate, "dd MMM yyyy") & "','" & FormatDate(StrDate1, "dd MMM yyyy") & "')", 0, 999999999, "org")
                ' crsinv gets one row per day from start to end inclusive, so 3 Mar to 5 Mar gives
                ' 3, 4 and 5 Mar. Each day is skipped if a blank-status row for it already exists.
                While Not DateDiff(DateInterval.Day, StrDate, DD2) < 0
                    ExecuteSQL("if not exists (select * from crsinv where status='' and datediff(d,txndt,'" & FormatDate(StrDate, "dd MMM yyyy") & "') = 0) insert into crsinv (txndt,status,message) values ('" & FormatDate(StrDate, "dd MMM yyyy") & "','','')", 0, 999999999, "org")
                    StrDate = StrDate.AddDays(1)
                End While

                ' The same marking is repeated for the new dates taken from the pickers.
                StrDate = DateTimePicker1.Value
                StrDate1 = DateTimePicker2.Value

                ExecuteSQL("if not exists (select * from staahinv where status='' and datediff(d,txndt,'" & FormatDate(StrDate, "dd MMM yyyy") & "') = 0) insert into staahinv (txndt,edt) values ('" & FormatDate(StrDate, "dd MMM yyyy") & "','" & FormatDate(StrDate1, "dd MMM yyyy") & "')", 0, 999999999, "org")
                While Not DateDiff(DateInterval.Day, StrDate, DateTimePicker2.Value) < 0
                    ExecuteSQL("if not exists (select * from crsinv where status='' and datediff(d,txndt,'" & FormatDate(StrDate, "dd MMM yyyy") & "') = 0) insert into crsinv (txndt,status,message) values ('" & FormatDate(StrDate, "dd MMM yyyy") & "','','')", 0, 999999999, "org")
                    StrDate = StrDate.AddDays(1)
                End While

                Cursor = Cursors.Default
                ' The register grid is refreshed before this form closes, so it shows the edited
                ' values.
                Frm_Reserve_Reg.UpDateDGV()
                MsgBox("Reservation Detail Modified Successfully", MsgBoxStyle.Information, "Editing Successfull !!!!")
                Close()
            End Using

        Catch ex As Exception
            ' Any exception from the connection onward ends here with a message, and the form
            ' stays open for another try.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "E R R O R")
        End Try
        ' The cursor is reset here too, because the Catch path skips the reset inside the Try.
        Cursor = Cursors.Default

    End Sub

    Private Sub ButtonUpdate_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.GotFocus
        ' The button image follows focus, with one image while focused and another once focus
        ' leaves.
        ButtonUpdate.ImageKey = "Green-Off.gif"
    End Sub

    Private Sub ButtonUpdate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.LostFocus
        ButtonUpdate.ImageKey = "Red-On.gif"
    End Sub

    Private Sub Label59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label59.Click

    End Sub

    Private Sub ComboBoxRoomType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRoomType.SelectedIndexChanged
        ' Changes to room type, rent type and food plan all call FindGCom.
        FindGCom()

    End Sub

    Private Sub TabPageName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageName.Click

    End Sub

    Private Sub ComboBoxRentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxRentType.SelectedIndexChanged
        FindGCom()

    End Sub

    Private Sub ComboBoxFoodPlan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFoodPlan.SelectedIndexChanged
        FindGCom()

    End Sub

    Private Sub TabPageArrival_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageArrival.Click

    End Sub

    Private Sub TbNumberBookedBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumberBookedBy.TextChanged

    End Sub

End Class
