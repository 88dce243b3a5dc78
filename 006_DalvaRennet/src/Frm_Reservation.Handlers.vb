' Runs the reservation entry form. It collects the guest from one of three pages (new guest,
' regular guest or company guest), the room lines in DGV1, the blocked rooms in GridBlock, and the
' advance and payment mode, then validates all of it in ButtonUpdate_Click. That handler copies
' the room lines into a freshly named work table and passes its name to the sprsup procedure,
' which returns the reservation number. It then adds per-day rows to staahinv and crsinv. The
' form's Load fills every lookup combo and grid column and sets Started last, so the date handlers
' stay idle until setup ends. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_Reservation

    ''' <summary>
    ''' Saves the reservation. It runs a chain of checks that each show a message and exit before
    ''' anything is written, asks for confirmation, and only then touches the database. The
    ''' room-count, blocking and extra-bed checks read the grids by fixed column index, so they
    ''' depend on the column order built in Frm_Reservation_Load.
    ''' </summary>
    Private Sub ButtonUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        If TbNumberBookedBy.Text = "" Then
            MsgBox("Please give details of the person who booked this reservation")
            ' Changing the tab fires TabControl1_SelectedIndexChanged, which focuses
            ' DateTimePicker1. The Focus call on the next line must come after it so the booked-by
            ' box ends up with the caret.
            TabControl1.SelectedIndex = 1
            TbNumberBookedBy.Focus()
            Exit Sub
        End If

        ' Each guest field is filled from whichever TabControl2 page is active. Page 0 is typed
        ' in, page 1 is a regular guest picked from the list, and any other page is a company
        ' guest. ComNo stays 0 unless the company page is used, and it is later sent as @company.
        Dim GName, GAdd1, GAdd2, GAdd3, GCity, GState, GPin, GPhone, GFax, GEMail, GAddress As String
        Dim ComNo As Integer = 0
        If TabControl2.SelectedIndex = 0 Then
            If TbNumberNGName.Text = "" Then
                MsgBox("Name column can not be blank")
                TabControl1.SelectedIndex = 0
                TbNumberNGName.Focus()
                Exit Sub
            End If
            GName = TbNumberNGName.Text : GAdd1 = TbNumberNGAdd1.Text : GAdd2 = TbNumberNGAdd2.Text : GAdd3 = TbNumberNGadd3.Text
            GCity = TbNumberNGCity.Text : GPin = TbNumberNGPIN.Text : GPhone = TbNumberNGPhone.Text : GFax = TbNumberNGFax.Text
            GEMail = TbNumberNGEMail.Text : GAddress = ComboBoxNGAddress.Text
            ' RefreshDRV is called before DRV is read so the state reflects the current picker
            ' text. When DRV is Nothing the state is sent as an empty string.
            TBNumberNGState.RefreshDRV()
            GState = If(IsNothing(TBNumberNGState.DRV), "", Givenothing(TBNumberNGState.DRV.Item("name"), "").ToString)
        ElseIf TabControl2.SelectedIndex = 1 Then
            If IsNothing(ComboBoxRGGuestNames.SelectedItem) Then
                MsgBox("Please select the Regular Guest")
                TabControl1.SelectedIndex = 0
                Exit Sub
            End If
            ' The selected item is a row of the "rg" table loaded by
            ' ButtonRefreshNGComboboxGuestName_Click, so every guest field, including the state,
            ' comes straight from that row's columns.
            Dim R As DataRowView = CType(ComboBoxRGGuestNames.SelectedItem, DataRowView)
            GName = R("name").ToString : GAdd1 = R("add1").ToString : GAdd2 = R("add2").ToString : GAdd3 = R("add3").ToString
            GCity = R("city").ToString : GState = R("state").ToString : GPin = R("pin").ToString : GPhone = R("phone").ToString
            GFax = R("fax").ToString : GEMail = R("email").ToString : GAddress = R("address").ToString
        Else
            If IsNothing(ComboBoxCGCompanyName.SelectedItem) Or TbNumberCGName.Text = "" Then
                MsgBox("Please select the Company and give the Guest Name")
                TabControl1.SelectedIndex = 0
                TbNumberCGName.Focus()
                Exit Sub
            End If
            ' The company number comes from the comno column of the selected gcompany row, the
            ' same column LoadCompanies sets as ValueMember.
            ComNo = CType(ComboBoxCGCompanyName.SelectedItem, DataRowView)("comno")
            GName = TbNumberCGName.Text : GAdd1 = TbNumberCGAdd1.Text : GAdd2 = TbNumberCGAdd2.Text : GAdd3 = TbNumberCGAdd3.Text
            GCity = TbNumberCGCity.Text : GPin = TbNumberCGPin.Text : GPhone = TbNumberCGPhone.Text : GFax = TbNumberCGFax.Text
            GEMail = TbNumberCGEmail.Text : GAddress = ComboBoxCGAddress.Text
            TBNumberCGState.RefreshDRV()
            GState = If(IsNothing(TBNumberCGState.DRV), "", Givenothing(TBNumberCGState.DRV.Item("name"), "").ToString)
        End If
        ' The address goes through ValidEMailSTR only when something was typed; an empty address
        ' is passed on as is.
        If GEMail <> "" Then GEMail = ValidEMailSTR(GEMail)

        ' Adds up the Rooms column (index 2) of every room line. Val turns blank or non-numeric
        ' cells into 0, so lines of 2 and 1 rooms give 3, and an empty grid gives 0 and stops the
        ' save.
        Dim IBU As Integer = 0
        For I As Integer = 0 To DGV1.Rows.Count - 1
            IBU = IBU + Val(DGV1.Rows(I).Cells(2).Value)
        Next
        If IBU = 0 Then
            MsgBox("You have not reserved any room")
            Exit Sub
        End If

        ' DateDiff in days from the tentative-until date to the arrival is negative when that date
        ' is later than the arrival. For example, a tentative date of the 10th against an arrival
        ' on the 8th at the same time gives -2 and is rejected; the same moment gives 0 and
        ' passes.
        If Chk_Tent.Checked Then
            If DateDiff("d", DTTent.Value, DateTimePicker1.Value) < 0 Then
                MsgBox("You can not make an Tentative Booking for bookings with past date for tentative cancellation", MsgBoxStyle.Critical, "Tentative booking rejected")
                Exit Sub
            End If
        End If

        ' GridBlock holds one row per room line: the type (cell 0), the room count (cell 1) and a
        ' comma-separated list of blocked rooms (cell 2). K counts the list's pieces: "101,102"
        ' gives 2, an empty cell gives 0, and an empty piece after a trailing comma also counts.
        ' When G_BlockRooms is 1 the count must match exactly; otherwise it must only not exceed
        ' the rooms. GridBlock is rebuilt only when the fifth tab is opened, so these checks see
        ' the room lines as they were then.
        Dim TotRooms As Integer = 0
        For I As Integer = 0 To GridBlock.Rows.Count - 1
            Dim Blocked As String = Givenothing(GridBlock.Rows(I).Cells(2).Value, "").ToString
            Dim K As Integer = IIf(Blocked = "", 0, Split(Blocked, ",").Length)
            If G_BlockRooms = 1 And K <> Val(GridBlock.Rows(I).Cells(1).Value) Then
                MsgBox("Room Type : " & GridBlock.Rows(I).Cells(0).Value & " - The Blocked Rooms do not match the number of rooms reserved")
                Exit Sub
            End If
            If K > Val(GridBlock.Rows(I).Cells(1).Value) Then
                MsgBox("You have selected more than the reserved rooms for the Room Type " & Trim(GridBlock.Rows(I).Cells(0).Value.ToString), MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            TotRooms = TotRooms + Val(GridBlock.Rows(I).Cells(1).Value)
        Next

        ' TotRooms is the sum of the GridBlock room counts. If GridBlock is empty, any non-zero
        ' extra-bed count stops the save here.
        If TotRooms < Val(TBExtraBeds.Text) Then
            MsgBox("The Extra Bed Chargable Rooms are more than the Reserved Rooms")
            Exit Sub
        End If

        ' A positive minute difference from departure to arrival means the arrival is later than
        ' the departure. Arrival at 14:00 and departure at 12:00 on the same day gives +120 and is
        ' rejected; equal times pass.
        If DateDiff(DateInterval.Minute, DateTimePicker2.Value, DateTimePicker1.Value) > 0 Then
            MsgBox("Inconsistant Date and Time between Arrival Date and Departure Date" & Chr(13) & "Please Check")
            Exit Sub
        End If

        ' The confirmation comes after every validation and before any database work, so answering
        ' No leaves nothing written.
        If MsgBox("Can this Reservation Entry be saved?", MsgBoxStyle.YesNo, "Reservation") = MsgBoxResult.No Then Exit Sub

        ' Cash is the default for page 0 of the payment-mode tabs. The card and cheque pages reuse
        ' the same three variables (holder or drawer, number, card type or bank). The GL page sets
        ' GLCode only when G_FinAccount is 1 and an account is selected, otherwise it sends 0.
        Dim TrType As Integer = LSEnum.CASH
        Dim GLCode As Integer = 0
        Dim PayMode As String = "", ChName As String = "", CardType As String = ""
        If TabControlAdvanceMode.SelectedIndex = 1 Then
            TrType = LSEnum.CREDIT : ChName = CrCardHolder.Text : PayMode = CrCardNo.Text : CardType = CrCardType.Text
        ElseIf TabControlAdvanceMode.SelectedIndex = 2 Then
            TrType = LSEnum.CHEQUE : ChName = TbDrawer.Text : PayMode = TbChqNumber.Text : CardType = TbChequeBank.Text
        ElseIf TabControlAdvanceMode.SelectedIndex = 3 Then
            TrType = LSEnum.GL
            If G_FinAccount = 1 And Not IsNothing(ComboBoxGL.SelectedValue) Then GLCode = ComboBoxGL.SelectedValue
        End If
        ' Only one of the two amounts survives. TbNumberAdvance is the only amount passed to the
        ' procedure (as @advance), so choosing page 1 of TabControlAdvance always sends an advance
        ' of 0.
        If TabControlAdvance.SelectedIndex = 1 Then
            TbNumberAdvance.Text = 0
        Else
            TbNumberHoldAmount.Text = 0
        End If

        Try
            Cursor = Cursors.WaitCursor
            ' Any work-table name left from an earlier save, including one that failed before its
            ' cleanup, is handed to DROPfile before a new "RS" name is made.
            DROPfile(m_Temp)
            m_Temp = "RS" & RandFile()
            Dim ResNo As Object
            Using cn As New SqlConnection(CnString)
                cn.Open()
                ' SELECT INTO creates the work table with DUMMYRESERVE's columns. The table name
                ' is concatenated because SQL Server cannot take a table name as a parameter.
                Dim cmd As New SqlCommand("SELECT * INTO " & m_Temp & " FROM DUMMYRESERVE", cn)
                cmd.ExecuteNonQuery()
                ' Writes one work-table row per room line that has a non-zero room count. The same
                ' command is reused, so its parameters are cleared each time. The food plan type
                ' and wing number are looked up by name with TOP 1, giving one value even when
                ' names repeat and NULL when nothing matches. @blocked reads GridBlock at the same
                ' index I, so it relies on GridBlock rows lining up with DGV1 rows.
                For I As Integer = 0 To DGV1.Rows.Count - 1
                    If Not Val(DGV1.Rows(I).Cells(2).Value) = 0 Then
                        cmd.CommandText = "insert into " & m_Temp & " (roomtype,noofrooms,rent1,rent2,discount,sc,lttype,fptype,renttype,wingno,food,blocked,extrabed,autobillamt) " & _
                            "select @roomtype,@noofrooms,@rent1,@rent2,@discount,@sc,@lttype,(select top 1 plantype from gfoodplan where name=@foodplan),@renttype," & _
                            "(select top 1 wingno from wings where description=@roomtype),@food,@blocked,@extrabed,@autobillamt"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@roomtype", Convert.ToString(DGV1.Rows(I).Cells(0).Value))
                        cmd.Parameters.AddWithValue("@foodplan", Convert.ToString(DGV1.Rows(I).Cells(1).Value))
                        cmd.Parameters.AddWithValue("@noofrooms", Val(DGV1.Rows(I).Cells(2).Value))
                        cmd.Parameters.AddWithValue("@rent1", Val(DGV1.Rows(I).Cells(3).Value))
                        cmd.Parameters.AddWithValue("@rent2", Val(DGV1.Rows(I).Cells(4).Value))
                        cmd.Parameters.AddWithValue("@discount", Val(DGV1.Rows(I).Cells(5).Value))
                        cmd.Parameters.AddWithValue("@sc", Val(DGV1.Rows(I).Cells(6).Value))
                        ' Cell 7 holds the GST combo text as typed, and Val keeps its leading
                        ' number, so "18 %" becomes 18.
                        cmd.Parameters.AddWithValue("@lttype", Val(Convert.ToString(DGV1.Rows(I).Cells(7).Value)))
                        cmd.Parameters.AddWithValue("@renttype", Val(Convert.ToString(ComboBoxRentType.SelectedValue)))
                        cmd.Parameters.AddWithValue("@food", Val(DGV1.Rows(I).Cells(8).Value))
                        cmd.Parameters.AddWithValue("@blocked", Givenothing(GridBlock.Rows(I).Cells(2).Value, "").ToString)
                        cmd.Parameters.AddWithValue("@extrabed", Val(DGV1.Rows(I).Cells(9).Value))
                        cmd.Parameters.AddWithValue("@autobillamt", Val(DGV1.Rows(I).Cells(10).Value))
                        cmd.ExecuteNonQuery()
                    End If
                Next

                ' sprsup takes its arguments by position, so the order here, including the literal
                ' fillers, must match the procedure's parameter list. @temp gives it the work
                ' table holding the room lines. The reservation number comes back through the
                ' @resno output and is selected as ano, which is the single value ExecuteScalar
                ' returns.
                cmd.CommandText = "declare @resno numeric exec sprsup 0,0,@arrival,@departure,@usernm,'',@name,@add1,@add2,@add3,@city,@state,@pin,@phone,@fax,@email,@temp," & _
                    "@advance,@mop,@crnum,@crname,@crtype,@glactno,@address,@company,@pickupinstrn,@pickuptime,@pickup,@pickupstation,@fltno,@resno out,@bookedby,@tentative,'',0,@tentupto," & _
                    "'','','','','','','','',@memo,0,'','','','','',1,@mktmgr,'','',1,0,'',0," & _
                    "@renttype,@extrabeds,@extrabedcharges,@staahid,@gstin,@commrate,@commgstrate,@commtcsrate,@commtdsrate,@commission,@commgst,@commtcs,@commtds select ano=@resno"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@arrival", DateTimePicker1.Value)
                cmd.Parameters.AddWithValue("@departure", DateTimePicker2.Value)
                cmd.Parameters.AddWithValue("@usernm", User.Name)
                ' Guest text is trimmed before sending; the salutation, pickup, memo and other
                ' free-text fields are sent untrimmed.
                cmd.Parameters.AddWithValue("@name", GName.Trim)
                cmd.Parameters.AddWithValue("@add1", GAdd1.Trim)
                cmd.Parameters.AddWithValue("@add2", GAdd2.Trim)
                cmd.Parameters.AddWithValue("@add3", GAdd3.Trim)
                cmd.Parameters.AddWithValue("@city", GCity.Trim)
                cmd.Parameters.AddWithValue("@state", GState.Trim)
                cmd.Parameters.AddWithValue("@pin", GPin.Trim)
                cmd.Parameters.AddWithValue("@phone", GPhone.Trim)
                cmd.Parameters.AddWithValue("@fax", GFax.Trim)
                cmd.Parameters.AddWithValue("@email", GEMail.Trim)
                cmd.Parameters.AddWithValue("@temp", m_Temp)
                cmd.Parameters.AddWithValue("@advance", Val(TbNumberAdvance.Text))
                cmd.Parameters.AddWithValue("@mop", TrType)
                cmd.Parameters.AddWithValue("@crnum", PayMode)
                cmd.Parameters.AddWithValue("@crname", ChName)
                cmd.Parameters.AddWithValue("@crtype", CardType)
                cmd.Parameters.AddWithValue("@glactno", GLCode)
                cmd.Parameters.AddWithValue("@address", GAddress)
                cmd.Parameters.AddWithValue("@company", ComNo)
                cmd.Parameters.AddWithValue("@pickupinstrn", TbNumberPickUp.Text)
                cmd.Parameters.AddWithValue("@pickuptime", DateTimePicker3.Value)
                cmd.Parameters.AddWithValue("@pickup", IIf(CheckBoxPickUp.Checked, 1, 0))
                cmd.Parameters.AddWithValue("@pickupstation", ComboBoxPickup.Text)
                cmd.Parameters.AddWithValue("@fltno", TbNumberPickUpFlightno.Text)
                cmd.Parameters.AddWithValue("@bookedby", TbNumberBookedBy.Text)
                ' The tentative flag is sent as "Y" or "N". @tentupto is always sent, even when
                ' the booking is not tentative.
                cmd.Parameters.AddWithValue("@tentative", IIf(Chk_Tent.Checked, "Y", "N"))
                cmd.Parameters.AddWithValue("@tentupto", DTTent.Value)
                cmd.Parameters.AddWithValue("@memo", TbNumberMemo.Text)
                cmd.Parameters.AddWithValue("@mktmgr", Val(Convert.ToString(ComboBoxMktMGR.SelectedValue)))
                cmd.Parameters.AddWithValue("@renttype", Val(Convert.ToString(ComboBoxRentType.SelectedValue)))
                cmd.Parameters.AddWithValue("@extrabeds", Val(TBExtraBeds.Text))
                cmd.Parameters.AddWithValue("@extrabedcharges", Val(TBExtraBedCharges.Text))
                cmd.Parameters.AddWithValue("@staahid", TBStaahID.Text)
                cmd.Parameters.AddWithValue("@gstin", TBGSTIN.Text)
                cmd.Parameters.AddWithValue("@commrate", Val(TBCommRate.Text))
                cmd.Parameters.AddWithValue("@commgstrate", Val(TBGSTRate.Text))
                cmd.Parameters.AddWithValue("@commtcsrate", Val(TBTCSRate.Text))
                cmd.Parameters.AddWithValue("@commtdsrate", Val(TBTDSRate.Text))
                cmd.Parameters.AddWithValue("@commission", Val(TBCommAmt.Text))
                cmd.Parameters.AddWithValue("@commgst", Val(TBGSTAmt.Text))
                cmd.Parameters.AddWithValue("@commtcs", Val(TBTCSAmt.Text))
                cmd.Parameters.AddWithValue("@commtds", Val(TBTDSAmt.Text))
                ResNo = cmd.ExecuteScalar()
            End Using
            ' The work table is handed back to DROPfile only after the connection is closed. If an
            ' exception skips this line, the next save's cleanup at the top of the Try block
            ' covers it.
            DROPfile(m_Temp)

            ' The staahinv row is keyed by the arrival day. SQL datediff in days of 0 matches any
            ' time on that calendar date, and a new row is added only when no row with an empty
            ' status exists for it. The departure is stored pre-formatted as "dd MMM yyyy".
            Dim StrDate As Date = DateTimePicker1.Value.Date
            ExecuteSQLWithParams("if not exists (select * from staahinv where status='' and datediff(d,txndt,@sdt) = 0) insert into staahinv (txndt,edt) values (@sdt,@edt)", _
                New SqlParameter("@sdt", StrDate), New SqlParameter("@edt", FormatDate(DateTimePicker2.Value, "dd MMM yyyy")))
            ' Walks day by day from the arrival date. It adds a crsinv row for each day that has
            ' no empty-status row yet, until DateDiff in days from that day to the departure value
            ' turns negative.
            While Not DateDiff(DateInterval.Day, StrDate, DateTimePicker2.Value) < 0
                ExecuteSQLWithParams("if not exists (select * from crsinv where status='' and datediff(d,txndt,@sdt) = 0) insert into crsinv (txndt,status,message) values (@sdt,'','')", _
                    New SqlParameter("@sdt", StrDate))
                StrDate = StrDate.AddDays(1)
            End While

            Cursor = Cursors.Default
            MsgBox("Reservation No. " & Givenothing(ResNo, "").ToString & " Saved Successfully", MsgBoxStyle.Information, "Reservation")
            ' With CBNoReset ticked, every entry stays on screen so a similar booking can be saved
            ' again.
            If Not CBNoReset.Checked Then ResetForm()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "E R R O R")
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds all form state. It binds each lookup combo to its own table in a new DS, sets up the
    ''' state and guest pickers, and creates the grid columns whose positions the rest of the form
    ''' reads by index. It then seeds the arrival and departure and finally sets Started.
    ''' </summary>
    Private Sub Frm_Reservation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DS = New DataSet
        ExecuteSQLDs(DS, "select * from wings order by description", "wings", 10000000, 0, "org")
        ComboBoxRoomType.DataSource = DS.Tables("wings")
        ComboBoxRoomType.DisplayMember = "description"
        ExecuteSQLDs(DS, "select * from gfoodplan order by name", "foodplan", 10000000, 0, "org")
        ComboBoxFoodPlan.DataSource = DS.Tables("foodplan")
        ComboBoxFoodPlan.DisplayMember = "name"
        ExecuteSQLDs(DS, "select * from renttype order by name", "rtype", 10000000, 0, "org")
        ComboBoxRentType.DataSource = DS.Tables("rtype")
        ComboBoxRentType.DisplayMember = "name"
        ComboBoxRentType.ValueMember = "ctrlno"
        ' The union adds a row with ctrlno 0, so SelectedValue = 0 picks "No Marketing Manager",
        ' and the save sends 0 for @mktmgr.
        ExecuteSQLDs(DS, "select ctrlno,name from mktmgr union select 0,'No Marketing Manager' order by name", "mm", 10000000, 0, "org")
        ComboBoxMktMGR.DataSource = DS.Tables("mm")
        ComboBoxMktMGR.DisplayMember = "name"
        ComboBoxMktMGR.ValueMember = "ctrlno"
        ComboBoxMktMGR.SelectedValue = 0
        ' The GL account list is loaded only when financial accounting is on. It is filtered to
        ' G_Company through a parameter, and is the same flag the save checks before reading
        ' ComboBoxGL.
        If G_FinAccount = 1 Then
            Using da As New SqlDataAdapter("select distinct cgp_actno,cgp_desc from glprimld where company=@company order by cgp_desc", CnString)
                da.SelectCommand.Parameters.AddWithValue("@company", G_Company)
                da.Fill(DS, "gl")
            End Using
            ComboBoxGL.DataSource = DS.Tables("gl")
            ComboBoxGL.DisplayMember = "cgp_desc"
            ComboBoxGL.ValueMember = "cgp_actno"
        End If
        LoadCompanies()
        ComboBoxNGAddress.Items.AddRange(New Object() {"Mr", "Mrs", "Ms", "Dr"})
        ComboBoxCGAddress.Items.AddRange(New Object() {"Mr", "Mrs", "Ms", "Dr"})
        ComboBoxNGAddress.SelectedIndex = 0
        ComboBoxCGAddress.SelectedIndex = 0
        ComboBoxRGFields.Items.AddRange(New Object() {"name", "phone", "city", "email"})
        ' Adds 24 entries from "00:00" to "23:00" by adding whole hours to today's midnight.
        For I As Integer = 0 To 23
            ComboBoxHours.Items.Add(Format(Date.Today.AddHours(I), "HH:mm"))
        Next
        ' The default departure hour is the first five characters of G_12NoonSTR when they match a
        ' list entry, so "14:00:00" gives "14:00". Anything else falls back to "12:00".
        ComboBoxHours.Text = IIf(ComboBoxHours.Items.Contains(Mid(Givenothing(G_12NoonSTR, ""), 1, 5)), Mid(Givenothing(G_12NoonSTR, ""), 1, 5), "12:00")
        ' Both state pickers and the guest picker share the same setup. Their query wraps each
        ' name in dots as name1 for display, the value member is the key column, and GetData loads
        ' the list.
        With TBNumberNGState
            .LSTWords = ListBox1
            .SHLSTBOX = True
            .CNSTR = CnString
            .SQL = "select '.' + name + '.' name1, * from states order by name"
            .DPMember = "name1"
            .VALMember = "ctrlno"
            .GetData()
        End With
        With TBNumberCGState
            .LSTWords = ListBox2
            .SHLSTBOX = True
            .CNSTR = CnString
            .SQL = "select '.' + name + '.' name1, * from states order by name"
            .DPMember = "name1"
            .VALMember = "ctrlno"
            .GetData()
        End With
        With PBList1
            .LSTWords = ListBox3
            .SHLSTBOX = True
            .CNSTR = CnString
            .SQL = "select '.' + name + '.' name1, * from guestad order by name"
            .DPMember = "name1"
            .VALMember = "cno"
            .GetData()
        End With
        ' Column order defines the indexes used elsewhere: 0 type, 1 food plan, 2 rooms, 3 and 4
        ' rents, 5 discount, 6 service charge, 7 GST, 8 food, 9 extra bed, 10 auto bill.
        ' Reordering breaks ButtonUpdate_Click, ButtonEdit_Click and FillGridBlock.
        DGV1.Columns.Add("roomtype", "Room Type")
        DGV1.Columns.Add("foodplan", "Food Plan")
        DGV1.Columns.Add("noofrooms", "Rooms")
        DGV1.Columns.Add("rent1", "Rent Single")
        DGV1.Columns.Add("rent2", "Rent Double")
        DGV1.Columns.Add("discount", "Discount")
        DGV1.Columns.Add("sc", "Ser.Charges")
        DGV1.Columns.Add("lttype", "GST")
        DGV1.Columns.Add("food", "Food Amt")
        DGV1.Columns.Add("extrabed", "Extra Bed")
        DGV1.Columns.Add("autobillamt", "Auto Bill Amt")
        ' GridBlock indexes are 0 type, 1 rooms and 2 blocked list, as read by FillGridBlock and
        ' the save.
        GridBlock.Columns.Add("roomtype", "Room Type")
        GridBlock.Columns.Add("noofrooms", "Rooms")
        GridBlock.Columns.Add("blocked", "Blocked")
        ComboBoxLT.SelectedIndex = 0
        CBADDCareOf.CheckState = My.Settings.addcareoff
        ' Started is still False here, so these assignments do not trigger SetDeparture through
        ' their change handlers. It is called once explicitly instead, and Started is set last so
        ' FindStatus never runs during Load.
        DateTimePicker1.Value = Now
        TbNumberDays.Text = "1"
        DTTent.Value = Now
        SetDeparture()
        Started = True
    End Sub

    ''' <summary>
    ''' Binds the company combo to gcompany rows by name, with comno as the value. It is used both
    ''' at load and by the refresh button.
    ''' </summary>
    Sub LoadCompanies()
        ' An existing company table is emptied before the refill; on the first call it does not
        ' yet exist in DS.
        If DS.Tables.Contains("company") Then DS.Tables("company").Clear()
        ExecuteSQLDs(DS, "select * from gcompany order by name", "company", 10000000, 0, "org")
        ComboBoxCGCompanyName.DataSource = DS.Tables("company")
        ComboBoxCGCompanyName.DisplayMember = "name"
        ComboBoxCGCompanyName.ValueMember = "comno"
    End Sub

    ''' <summary>
    ''' Departure is the date of arrival plus TbNumberDays, joined with the chosen hour. Arrival on
    ''' the 10th at 18:30 with 2 days and "12:00" gives the 12th at 12:00. Blank or non-numeric days
    ''' count as 0, giving the arrival day itself. An empty hour leaves the departure unchanged.
    ''' FindStatus runs only after Load has finished.
    ''' </summary>
    Sub SetDeparture()
        If ComboBoxHours.Text = "" Then Exit Sub
        DateTimePicker2.Value = CDate(FormatDate(DateTimePicker1.Value.AddDays(Val(TbNumberDays.Text)), "dd MMM yyyy ") & ComboBoxHours.Text)
        If Started Then FindStatus()
    End Sub

    ''' <summary>
    ''' Switches the room-line editor on or off. New and Edit are always the opposite of the entry
    ''' fields, so a line cannot be started while another is open.
    ''' </summary>
    Sub RoomFields(ByVal Editing As Boolean)
        ComboBoxRoomType.Enabled = Editing
        ComboBoxFoodPlan.Enabled = Editing
        TbNumberNOR.Enabled = Editing
        TbNumberRent1.Enabled = Editing
        TbNumberRent2.Enabled = Editing
        TbNumberDiscount.Enabled = Editing
        TbNumberSC.Enabled = Editing
        TbNumberFood.Enabled = Editing
        ComboBoxLT.Enabled = Editing
        TBExtraBed.Enabled = Editing
        TBNumberAutoBillAmt.Enabled = Editing
        ButtonUpdateR.Enabled = Editing
        ButtonCancel.Enabled = Editing
        ButtonNew.Enabled = Not Editing
        ButtonEdit.Enabled = Not Editing
    End Sub

    ''' <summary>
    ''' Rebuilds GridBlock from DGV1 while keeping blocked-room lists already typed. Entries are
    ''' keyed by type and room count, for example "Deluxe|2". If a line's count changes, its old
    ''' list is dropped. Two lines with the same type and count share one key, so both get the list
    ''' stored last.
    ''' </summary>
    Sub FillGridBlock()
        Dim Old As New Dictionary(Of String, String)
        For Each R As DataGridViewRow In GridBlock.Rows
            Old(R.Cells(0).Value & "|" & R.Cells(1).Value) = Givenothing(R.Cells(2).Value, "").ToString
        Next
        GridBlock.Rows.Clear()
        ListView1.Items.Clear()
        For Each R As DataGridViewRow In DGV1.Rows
            Dim Blocked As String = ""
            Old.TryGetValue(R.Cells(0).Value & "|" & R.Cells(2).Value, Blocked)
            GridBlock.Rows.Add(R.Cells(0).Value, R.Cells(2).Value, Blocked)
        Next
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Close()
    End Sub

    Private Sub Button1Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1Next.Click
        TabControl1.SelectedIndex = 1
    End Sub

    Private Sub Button2Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2Next.Click
        TabControl1.SelectedIndex = 2
    End Sub

    Private Sub Button3Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3Next.Click
        TabControl1.SelectedIndex = 3
    End Sub

    Private Sub Button4Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4Next.Click
        TabControl1.SelectedIndex = 4
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Each tab page prepares itself on entry. Page 2 runs FindStatus, page 3 fills the summary
        ' labels, and page 4 is the only place GridBlock is rebuilt from the room lines.
        Select Case TabControl1.SelectedIndex
            Case 0
                TabControl2_SelectedIndexChanged(sender, e)
            Case 1
                DateTimePicker1.Focus()
            Case 2
                FindStatus()
                ButtonNew.Focus()
            Case 3
                ' The summary name follows the guest page: the typed name for a new guest,
                ' LabelGuestName for a regular guest, and the company guest's name otherwise.
                LBL_Name.Text = IIf(TabControl2.SelectedIndex = 0, TbNumberNGName.Text, IIf(TabControl2.SelectedIndex = 1, LabelGuestName.Text, TbNumberCGName.Text))
                LBL_Date.Text = FormatDate(DateTimePicker1.Value, "dd MMM yyyy hh:mm tt")
                LBL_Days.Text = TbNumberDays.Text & " Day(s)"
                TbNumberAdvance.Focus()
            Case 4
                FillGridBlock()
                GridBlock.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Moves focus to the first input of the chosen guest page.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        If TabControl2.SelectedIndex = 0 Then ComboBoxNGAddress.Focus()
        If TabControl2.SelectedIndex = 1 Then ButtonRefreshNGComboboxGuestName.Focus()
        If TabControl2.SelectedIndex = 2 Then ComboBoxCGCompanyName.Focus()
    End Sub

    ''' <summary>
    ''' Header drawing for both tab controls is delegated to ModuleJALLELIN.TabHeader.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        ModuleJALLELIN.TabHeader(sender, e, TabControl1)
    End Sub

    Private Sub TabControl2_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl2.DrawItem
        ModuleJALLELIN.TabHeader(sender, e, TabControl2)
    End Sub

    Private Sub TabControlAdvance_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControlAdvance.SelectedIndexChanged
        If TabControlAdvance.SelectedIndex = 0 Then TbNumberAdvance.Focus() Else TbNumberHoldAmount.Focus()
    End Sub

    Private Sub TabControlAdvanceMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControlAdvanceMode.SelectedIndexChanged
        ' Focus goes to the first field of the chosen payment mode, matching the page order the
        ' save uses (cash, card, cheque, GL).
        Select Case TabControlAdvanceMode.SelectedIndex
            Case 0 : TbNumberAdvance.Focus()
            Case 1 : CrCardNo.Focus()
            Case 2 : TbChqNumber.Focus()
            Case 3 : ComboBoxGL.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Loads all guests with a renttype1 column taken from their first guestset row, or 0 when none
    ''' exists. The field selector defaults to its first entry ("name") so DisplayMember is always a
    ''' real column, and the hidden picker controls are then shown.
    ''' </summary>
    Private Sub ButtonRefreshNGComboboxGuestName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRefreshNGComboboxGuestName.Click
        If DS.Tables.Contains("rg") Then DS.Tables("rg").Clear()
        ExecuteSQLDs(DS, "select guestad.*,renttype1=isnull((select top 1 renttype1 from guestset where guestset.cno=guestad.cno),0) from guestad order by name", "rg", 10000000, 0, "org")
        If ComboBoxRGFields.SelectedIndex < 0 Then ComboBoxRGFields.SelectedIndex = 0
        ComboBoxRGGuestNames.DataSource = DS.Tables("rg")
        ComboBoxRGGuestNames.DisplayMember = ComboBoxRGFields.Text
        Label21.Visible = True
        ComboBoxRGFields.Visible = True
        ComboBoxRGGuestNames.Visible = True
        ComboBoxRGGuestNames.Focus()
    End Sub

    Private Sub ComboBoxRGFields_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxRGFields.SelectedIndexChanged
        ' Before the first refresh there is no bound list and no "rg" table, so nothing is done.
        ' Afterwards, choosing "phone" sorts the guests by phone and shows phone numbers in the
        ' list.
        If IsNothing(ComboBoxRGGuestNames.DataSource) Then Exit Sub
        DS.Tables("rg").DefaultView.Sort = ComboBoxRGFields.Text
        ComboBoxRGGuestNames.DisplayMember = ComboBoxRGFields.Text
    End Sub

    Private Sub ComboBoxRGFields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRGFields.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxRGGuestNames.Focus()
        If e.KeyCode = Keys.Escape Then ButtonRefreshNGComboboxGuestName.Focus()
    End Sub

    Private Sub ButtonCGRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCGRefresh.Click
        LoadCompanies()
        ComboBoxCGCompanyName.Focus()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The chosen company number is handed over through G_ComNo before the profile dialog opens
        ' modally.
        If IsNothing(ComboBoxCGCompanyName.SelectedValue) Then Exit Sub
        G_ComNo = ComboBoxCGCompanyName.SelectedValue
        Frm_CompanyProfile.ShowDialog()
    End Sub

    ''' <summary>
    ''' From here on, each KeyDown handler makes Enter move to the next field and Escape move to the
    ''' previous one. The state pickers are reached through their TXTSelection box.
    ''' </summary>
    Private Sub ComboBoxNGAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxNGAddress.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGName.Focus()
    End Sub

    Private Sub TbNumberNGName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGName.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGAdd1.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxNGAddress.Focus()
    End Sub

    Private Sub TbNumberNGAdd1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGAdd1.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGAdd2.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGName.Focus()
    End Sub

    Private Sub TbNumberNGAdd2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGAdd2.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGadd3.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGAdd1.Focus()
    End Sub

    Private Sub TbNumberNGadd3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGadd3.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGCity.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGAdd2.Focus()
    End Sub

    Private Sub TbNumberNGCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGCity.KeyDown
        ' Enter skips the PIN box and goes to the state picker; the PIN box's Escape comes back to
        ' it.
        If e.KeyCode = Keys.Return Then TBNumberNGState.TXTSelection.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGadd3.Focus()
    End Sub

    Private Sub TbNumberNGPIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGPIN.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGPhone.Focus()
        If e.KeyCode = Keys.Escape Then TBNumberNGState.TXTSelection.Focus()
    End Sub

    Private Sub TbNumberNGPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGPhone.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGFax.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGPIN.Focus()
    End Sub

    Private Sub TbNumberNGFax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGFax.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNGEMail.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGPhone.Focus()
    End Sub

    Private Sub TbNumberNGEMail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNGEMail.KeyDown
        ' The last guest field jumps to the Next button rather than to another field.
        If e.KeyCode = Keys.Return Then Button1Next.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNGFax.Focus()
    End Sub

    Private Sub ComboBoxCGCompanyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCGCompanyName.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxCGAddress.Focus()
    End Sub

    Private Sub ComboBoxCGAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCGAddress.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGName.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxCGCompanyName.Focus()
    End Sub

    Private Sub TbNumberCGName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGName.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGAdd1.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxCGAddress.Focus()
    End Sub

    Private Sub TbNumberCGAdd1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGAdd1.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGAdd2.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGName.Focus()
    End Sub

    Private Sub TbNumberCGAdd2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGAdd2.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGAdd3.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGAdd1.Focus()
    End Sub

    Private Sub TbNumberCGAdd3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGAdd3.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGCity.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGAdd2.Focus()
    End Sub

    Private Sub TbNumberCGCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGCity.KeyDown
        ' The company-guest chain mirrors the new-guest chain, going from city through the state
        ' picker to PIN.
        If e.KeyCode = Keys.Return Then TBNumberCGState.TXTSelection.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGAdd3.Focus()
    End Sub

    Private Sub TbNumberCGPin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGPin.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGPhone.Focus()
        If e.KeyCode = Keys.Escape Then TBNumberCGState.TXTSelection.Focus()
    End Sub

    Private Sub TbNumberCGPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGPhone.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGFax.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGPin.Focus()
    End Sub

    Private Sub TbNumberCGFax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGFax.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberCGEmail.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGPhone.Focus()
    End Sub

    Private Sub TbNumberCGEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberCGEmail.KeyDown
        If e.KeyCode = Keys.Return Then Button1Next.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberCGFax.Focus()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Guarded by Started so that the values set during Load do not recompute the departure
        ' before the hour list is ready.
        If Started Then SetDeparture()
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberDays.Focus()
    End Sub

    Private Sub TbNumberDays_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbNumberDays.TextChanged
        ' Any edit of the day count, including a blank one, recomputes the departure once Load has
        ' finished.
        If Started Then SetDeparture()
    End Sub

    Private Sub TbNumberDays_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberDays.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxHours.Focus()
        If e.KeyCode = Keys.Escape Then DateTimePicker1.Focus()
    End Sub

    Private Sub ComboBoxHours_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxHours.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberBookedBy.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberDays.Focus()
    End Sub

    Private Sub TbNumberBookedBy_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbNumberBookedBy.GotFocus
        Label33.Visible = True
    End Sub

    Private Sub TbNumberBookedBy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberBookedBy.KeyDown
        If e.KeyCode = Keys.Return Then CheckBoxPickUp.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxHours.Focus()
    End Sub

    Private Sub CheckBoxPickUp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxPickUp.CheckedChanged
        ' The pickup details group is visible only while pickup is ticked.
        GroupBox1.Visible = CheckBoxPickUp.Checked
    End Sub

    Private Sub CheckBoxPickUp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxPickUp.GotFocus
        CheckBoxPickUp.BackColor = Color.Cyan
    End Sub

    Private Sub CheckBoxPickUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxPickUp.KeyDown
        If e.KeyCode = Keys.Return Then
            ' When pickup is off, Enter skips the hidden pickup fields and goes straight to Next.
            If CheckBoxPickUp.Checked Then TbNumberPickUp.Focus() Else Button2Next.Focus()
        End If
        If e.KeyCode = Keys.Escape Then TbNumberBookedBy.Focus()
    End Sub

    Private Sub TbNumberPickUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberPickUp.KeyDown
        If e.KeyCode = Keys.Return Then DateTimePicker3.Focus()
        If e.KeyCode = Keys.Escape Then CheckBoxPickUp.Focus()
    End Sub

    Private Sub DateTimePicker3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker3.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxPickup.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberPickUp.Focus()
    End Sub

    Private Sub ComboBoxPickup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxPickup.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberPickUpFlightno.Focus()
        If e.KeyCode = Keys.Escape Then DateTimePicker3.Focus()
    End Sub

    Private Sub TbNumberPickUpFlightno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberPickUpFlightno.KeyDown
        If e.KeyCode = Keys.Return Then Button2Next.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxPickup.Focus()
    End Sub

    ''' <summary>
    ''' Starts a new room line with 1 room and zero amounts, then unlocks the editor. It invokes the
    ''' room-type change handler directly, because the selection itself has not changed.
    ''' </summary>
    Private Sub ButtonNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        TbNumberNOR.Text = "1"
        TbNumberDiscount.Text = "0"
        TbNumberSC.Text = "0"
        TbNumberFood.Text = "0"
        TBExtraBed.Text = "0"
        TBNumberAutoBillAmt.Text = "0"
        RoomFields(True)
        ComboBoxRoomType_SelectedIndexChanged(sender, e)
        ComboBoxRoomType.Focus()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        ' Copies cells 5 to 10 of the current line back into the editor before BEDIT runs. Room
        ' type, food plan, room count and rents are not copied here.
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        Dim R As DataGridViewRow = DGV1.CurrentRow
        TbNumberDiscount.Text = Givenothing(R.Cells(5).Value, "")
        TbNumberSC.Text = Givenothing(R.Cells(6).Value, "")
        ComboBoxLT.Text = Givenothing(R.Cells(7).Value, "")
        TbNumberFood.Text = Givenothing(R.Cells(8).Value, "")
        TBExtraBed.Text = Givenothing(R.Cells(9).Value, "")
        TBNumberAutoBillAmt.Text = Givenothing(R.Cells(10).Value, "")
        RoomFields(True)
        BEDIT()
    End Sub

    Private Sub ButtonUpdateR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUpdateR.Click
        ' A line needs a room type, a food plan and a positive room count. Val("abc") gives 0, so
        ' non-numeric counts are rejected too. Rows.Add always appends a new line, storing the GST
        ' as combo text and the other amounts as numbers.
        If ComboBoxRoomType.Text = "" Or ComboBoxFoodPlan.Text = "" Then
            MsgBox("Please select the Room Type and the Food Plan")
            ComboBoxRoomType.Focus()
            Exit Sub
        End If
        If Val(TbNumberNOR.Text) <= 0 Then
            MsgBox("No.of Rooms can not be zero")
            TbNumberNOR.Focus()
            Exit Sub
        End If
        DGV1.Rows.Add(ComboBoxRoomType.Text, ComboBoxFoodPlan.Text, Val(TbNumberNOR.Text), Val(TbNumberRent1.Text), Val(TbNumberRent2.Text), Val(TbNumberDiscount.Text), _
            Val(TbNumberSC.Text), ComboBoxLT.Text, Val(TbNumberFood.Text), Val(TBExtraBed.Text), Val(TBNumberAutoBillAmt.Text))
        RoomFields(False)
        ButtonNew.Focus()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        RoomFields(False)
        ButtonNew.Focus()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Handled stops the grid's own Enter handling before the current line is opened for
        ' editing; Delete passes to DeleteROW.
        If e.KeyCode = Keys.Return Then e.Handled = True : ButtonEdit_Click(sender, e)
        If e.KeyCode = Keys.Delete Then DeleteROW()
    End Sub

    Private Sub ComboBoxRoomType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxRoomType.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxFoodPlan.Focus()
        If e.KeyCode = Keys.Escape Then ButtonCancel.Focus()
    End Sub

    Private Sub ComboBoxFoodPlan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxFoodPlan.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberNOR.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxRoomType.Focus()
    End Sub

    Private Sub TbNumberNOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberNOR.KeyDown
        ' FindStatus runs again once the room count is entered, before moving to the rent.
        If e.KeyCode = Keys.Return Then FindStatus() : TbNumberRent1.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxFoodPlan.Focus()
    End Sub

    Private Sub TbNumberRent1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberRent1.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberRent2.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberNOR.Focus()
    End Sub

    Private Sub TbNumberRent2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberRent2.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberDiscount.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberRent1.Focus()
    End Sub

    Private Sub TbNumberDiscount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberDiscount.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberSC.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberRent2.Focus()
    End Sub

    Private Sub TbNumberSC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberSC.KeyDown
        If e.KeyCode = Keys.Return Then ComboBoxLT.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberDiscount.Focus()
    End Sub

    Private Sub ComboBoxLT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxLT.KeyDown
        If e.KeyCode = Keys.Return Then TbNumberFood.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberSC.Focus()
    End Sub

    Private Sub TbNumberFood_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberFood.KeyDown
        If e.KeyCode = Keys.Return Then TBExtraBed.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxLT.Focus()
    End Sub

    Private Sub TbNumberAdvance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumberAdvance.KeyDown
        ' Enter continues into the fields of the active payment mode, or goes to the tentative box
        ' for cash. Escape returns to the third tab.
        If e.KeyCode = Keys.Return Then
            Select Case TabControlAdvanceMode.SelectedIndex
                Case 1 : CrCardNo.Focus()
                Case 2 : TbChqNumber.Focus()
                Case 3 : ComboBoxGL.Focus()
                Case Else : Chk_Tent.Focus()
            End Select
        End If
        If e.KeyCode = Keys.Escape Then TabControl1.SelectedIndex = 2
    End Sub

    Private Sub CrCardNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardNo.KeyDown
        If e.KeyCode = Keys.Return Then CrCardHolder.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberAdvance.Focus()
    End Sub

    Private Sub CrCardHolder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardHolder.KeyDown
        If e.KeyCode = Keys.Return Then CrCardType.Focus()
        If e.KeyCode = Keys.Escape Then CrCardNo.Focus()
    End Sub

    Private Sub CrCardType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CrCardType.KeyDown
        If e.KeyCode = Keys.Return Then Chk_Tent.Focus()
        If e.KeyCode = Keys.Escape Then CrCardHolder.Focus()
    End Sub

    Private Sub TbChqNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbChqNumber.KeyDown
        If e.KeyCode = Keys.Return Then TbChequeBank.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberAdvance.Focus()
    End Sub

    Private Sub TbChequeBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbChequeBank.KeyDown
        If e.KeyCode = Keys.Return Then TbDrawer.Focus()
        If e.KeyCode = Keys.Escape Then TbChqNumber.Focus()
    End Sub

    Private Sub TbDrawer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbDrawer.KeyDown
        If e.KeyCode = Keys.Return Then Chk_Tent.Focus()
        If e.KeyCode = Keys.Escape Then TbChequeBank.Focus()
    End Sub

    Private Sub ComboBoxGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGL.KeyDown
        If e.KeyCode = Keys.Return Then TbGLACTEXT.Focus()
        If e.KeyCode = Keys.Escape Then TbNumberAdvance.Focus()
    End Sub

    Private Sub TbGLACTEXT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbGLACTEXT.KeyDown
        If e.KeyCode = Keys.Return Then Chk_Tent.Focus()
        If e.KeyCode = Keys.Escape Then ComboBoxGL.Focus()
    End Sub

    Private Sub Chk_Tent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Tent.CheckedChanged
        ' The tentative-until date can be edited only while the booking is tentative, although the
        ' save sends it either way.
        DTTent.Enabled = Chk_Tent.Checked
    End Sub

    Private Sub Chk_Tent_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Tent.GotFocus
        Chk_Tent.BackColor = Color.Cyan
    End Sub

    Private Sub Chk_Tent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Chk_Tent.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter goes to the date only when tentative, otherwise on to the memo.
            If Chk_Tent.Checked Then DTTent.Focus() Else TbNumberMemo.Focus()
        End If
        If e.KeyCode = Keys.Escape Then TbNumberAdvance.Focus()
    End Sub

    ''' <summary>
    ''' Clears the room lines, blocking and key guest fields for the next booking. Unticking the two
    ''' boxes also disables DTTent and hides the pickup group through their handlers. Other fields,
    ''' such as addresses, dates and payment details, keep their values.
    ''' </summary>
    Sub ResetForm()
        DGV1.Rows.Clear()
        GridBlock.Rows.Clear()
        ListView1.Items.Clear()
        TbNumberNGName.Text = ""
        TbNumberCGName.Text = ""
        TbNumberBookedBy.Text = ""
        TbNumberAdvance.Text = ""
        TbNumberMemo.Text = ""
        Chk_Tent.Checked = False
        CheckBoxPickUp.Checked = False
        TabControl1.SelectedIndex = 0
    End Sub
End Class
