' Completes a check-in when Finish is pressed. It checks the form in a fixed order, stops at the
' first failure with a message (often switching to the tab at fault), asks for confirmation, then
' sends one batch that runs the stored procedure pbpc1iq for each room. A single check-in uses
' Q_RNo and the form's fields. A group check-in loops over GGrid rows, and the first saved guest
' supplies the top-occupant number and commission number that later rooms reuse. Each room gets
' three scratch tables, filled with passport rows, co-occupants and split outlets, whose names
' pbpc1iq receives. Option Compare Text makes = comparisons such as "Indian" case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Frm_QCheckUNew
    Inherits System.Windows.Forms.Form

    Private Sub ButtonFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFinish.Click

        ' Without a rent type, Finish does nothing, because the rent-period check below needs the
        ' type's value.
        If ComboBoxRentType.SelectedIndex < 0 Then Exit Sub

        ' The state check uses the state picker of the tab in use: tab 0 for a new guest and tab 2
        ' for a company guest. Tab 1, the regular guest, is not checked here.
        If TabControl2.SelectedIndex = 0 Then
            If TBNumberNGState.TXTSelection.Text.Contains("Other") And ComboBoxNationality.Text = "Indian" Then
                MsgBox("You have selected state as 'Other Countries' but the Nationality as 'Indian' which is inconsistant..." + vbCr + "Please enter the nationality properly or change the State ", MsgBoxStyle.Critical)
                Exit Sub
            End If
        ElseIf TabControl2.SelectedIndex = 2 Then
            If PbtbListCGState.TXTSelection.Text.Contains("Other") And ComboBoxNationality.Text = "Indian" Then
                MsgBox("You have selected state as 'Other Countries' but the Nationality as 'Indian' which is inconsistant..." + vbCr + "Please enter the nationality properly or change the State ", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        ' Auto-billing needs a nonzero quantity and amount, unless the stay is a package.
        If CheckBoxAutoBill.Checked Then
            If Not CheckBoxIsPackage.Checked Then
                If Val(TbNumberAutoBillQuantity.Text) = 0 Or Val(TbNumberAutoBillAmount.Text) = 0 Then
                    MsgBox("Quantity and Rate for the Autobilling Details are not entered properly")
                    Exit Sub
                End If
            End If
        End If

        ' Each guest tab has its own identity check. On tab 1, G_GCNo must be nonzero, meaning a
        ' regular guest has been chosen.
        Select Case TabControl2.SelectedIndex
            Case 0
                If TbNumberNGName.Text = "" Then
                    TabControl1.SelectedIndex = 0
                    TbNumberNGName.Focus()
                    MsgBox("Enter Guest Name")
                    Exit Sub
                End If
            Case 1
                If G_GCNo = 0 Then
                    TabControl1.SelectedIndex = 0
                    MsgBox("Please select a guest from the Regular Guest List")
                    Exit Sub
                End If
            Case 2
                If ComboBoxCGCompanyName.SelectedIndex < 0 Then
                    TabControl1.SelectedIndex = 0
                    ComboBoxCGCompanyName.Focus()
                    MsgBox("Please select a company from the list")

                    Exit Sub
                End If
                If TbNumberCGName.Text = "" Then
                    TabControl1.SelectedIndex = 0
                    TbNumberCGName.Focus()
                    MsgBox("Please enter the guest name")
                    Exit Sub
                End If
        End Select

        ' A single check-in checks the form's occupant and rent fields. A group checks every GGrid
        ' row instead.
        If IsGroup = False Then
            If Val(TbNumber2Male.Text) + Val(TbNumber2Female.Text) = 0 Then
                MsgBox("Number of Adult Occupants should not be zero")
                TabControl1.SelectedIndex = 1
                Exit Sub
            End If
            ' A nonzero rent with a zero net rent means the net rent was not worked out, so the
            ' check-in stops.
            If Val(TbNumber2Rent.Text) <> 0 And Val(Label2NettRent.Text) = 0 Then
                MsgBox("The Nett Rent Calculation is incorrect...Please re-try")
                Exit Sub
            End If
        Else
            With GGrid
                For I As Long = 0 To .Rows.Count - 1
                    If Val(.Rows(I).Cells("male").Value) + Val(.Rows(I).Cells("female").Value) = 0 Then
                        MsgBox("Number of Occupants in the Group rooms are zero.." + "Room No." _
                               & .Rows(I).Cells("rno").Value)
                        Exit Sub
                    Else
                        ' The same rent and net-rent rule, applied to each group row. The cells
                        ' are compared without Val, so they must hold numbers.
                        If .Rows(I).Cells("rent").Value <> 0 And .Rows(I).Cells("nett").Value = 0 Then
                            MsgBox("The Nett Rent Calculation is incorrect...Please re-try (Room No." & .Rows(I).Cells("rno").Value & ")")
                            Exit Sub
                        End If
                    End If
                Next I
            End With
            ' For LT choice 2, FindErrorInRent is cleared before each SetRent call and read after
            ' it. A true value rejects that room's rent and names the room.
            If Me.ComboBoxLT.SelectedIndex = 2 Then
                For X = 0 To GGrid.Rows.Count - 1
                    FindErrorInRent = False
                    SetRent(X)
                    If FindErrorInRent = True Then
                        MsgBox("The Rent you entered is not valid for Rent+Other Charges option" + vbCr + "Room No: " & GGrid.Rows(X).Cells("rno").Value)
                        Exit Sub
                    End If
                Next
            End If
        End If

        ' When passports are compulsory and nationality is past the first entry, columns 0 to 32
        ' of every Grid2 row must be filled. Empty cells are set to "" first, so ToString cannot
        ' fail on Nothing.
        If ComboBoxNationality.SelectedIndex > 0 And G_Passport_Compel = 1 Then
            Dim MainRow, Column As Short
            For MainRow = 0 To Grid2.Rows.Count - 1
                For Column = 0 To 32
                    If Grid2.Rows(MainRow).Cells(Column).Value Is Nothing Then
                        Grid2.Rows(MainRow).Cells(Column).Value = ""
                    End If
                    If Grid2.Rows(MainRow).Cells(Column).Value.ToString.Trim = "" Then
                        MsgBox("Passport & Visa Detials are to be filled in every Field")
                        Exit Sub
                    End If
                Next
            Next
        End If

        If TbNumber2ArrivedFrom.Text = "" Then
            TabControl1.SelectedIndex = 1
            TbNumber2ArrivedFrom.Focus()
            MsgBox("'Arrived from' is mandatory..please fill")
            Exit Sub
        End If
        ' With g_guestdetails set to 1, every cell of every co-occupant row must be filled, and
        ' the co-occupant tab is focused on a gap.
        If RSSETTING("g_guestdetails") = 1 Then
            Dim Index1, Index2 As Int16
            For Index1 = 0 To Grid1.Rows.Count - 1
                For Index2 = 0 To Grid1.Columns.Count - 1
                    If Givenothing(Grid1.Rows(Index1).Cells(Index2).Value, "").ToString = "" Then
                        MsgBox("Guest Details are not entered properly in Co-Occupants Table")
                        TabControl1.SelectedIndex = 2
                        ActiveControl = Grid1
                        Grid1.Focus()
                        Exit Sub
                    End If
                Next
            Next
        End If
        ' Discount and service-charge rates must lie from 0 to 99. Above 50 the user is asked to
        ' confirm, with Cancel as the default, and any answer but Yes stops.
        If Val(TbNumber2Discount.Text) < 0 Or Val(TbNumber2Discount.Text) > 99 Then
            MsgBox("Enter a Valid DISCOUNT Rate")
            Exit Sub
        End If
        If Val(TbNumber2SC.Text) < 0 Or Val(TbNumber2SC.Text) > 99 Then
            MsgBox("Enter a Valid SERVICE CHARGE Rate")
            Exit Sub
        End If
        If Val(TbNumber2Discount.Text) > 50 Then
            If MsgBox("The Discount Rate seems to be ABNORMALDo you want to continue with this rate?", _
                              MsgBoxStyle.Critical + MsgBoxStyle.YesNoCancel Or _
                             MsgBoxStyle.DefaultButton3, _
                           "CAUTION") <> MsgBoxResult.Yes Then Exit Sub
        End If
        If Val(TbNumber2SC.Text) > 50 Then
            If MsgBox("The SERVICE CHARGES Rate seems to be ABNORMALDo you want to continue with this rate?", _
                              MsgBoxStyle.Critical + MsgBoxStyle.YesNoCancel Or _
                             MsgBoxStyle.DefaultButton3, _
                           "CAUTION") <> MsgBoxResult.Yes Then Exit Sub
        End If

        Dim Q_RentCode, TopOccupantsCTRLNO2, PPTopOccupantsCTRLNO2 As Int64
        Dim ReservedReason As String

        Q_RentCode = ComboBoxRentType.SelectedValue
        ' Asks whether rentmaster has rows for the rent type's period that covers today, comparing
        ' dates as day counts. With none, the LT figure would be zero, so the check-in stops.
        Dim Chk11 As DataRow = GetDR("if exists( select * from rentmaster where rtypectrlno = (select " + _
                                       "ctrlno from rentperiod where rtype=" + Q_RentCode.ToString _
                                       + " and datediff(d,'1/1/2000',getdate()) between datediff(d,'1/1/2000',sdt) " + _
                                       "and datediff(d,'1/1/2000',edt))) select cnt=1 else select cnt = 0 ", 0, 1000000)
        If Chk11("cnt") = 0 Then
            MsgBox("The Rent Type " + ComboBoxRentType.Text + " you have selected is not containing " + _
            "any data for the current period. The LT Calculation will result in Zero" + ControlChars.Cr + _
            ControlChars.Cr + "Please populate the rent for that Rent Type and " + _
            "For the Current Period" + ControlChars.Cr + "Or" + ControlChars.Cr + _
            "Select any other Rent Type to Complete this Check-In", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' NREXST applies only with LT choice 1, and is cleared for the other choices so 0 is
        ' passed.
        If ComboBoxLT.SelectedIndex <> 1 Then NREXST.Checked = False

        TopOccupantsCTRLNO2 = 0
        PPTopOccupantsCTRLNO2 = 0

        Dim Date_Of_Departure As String
        ' Despite its name, this holds the ID type, ID number and vehicle number as a quoted SQL
        ' fragment with a leading comma, appended later to the pbpc1iq arguments.
        Date_Of_Departure = ",'" + MkSQLStr(ComboBoxIDType.Text) + "','" + MkSQLStr(TbNumberIDProofNumber.Text) + _
            "','" + MkSQLStr(TbNumberVehicleNumber.Text) + "'"

        Dim QCNG_GuestName, QCNG_Address1, QCNG_Address2, QCNG_Add3, QCNG_City, QCNG_State, QCNG_PIN, QCNG_Phone, QCNG_Fax, QCNG_Email, QCNG_Address As String
        Dim DR As DataRow
        QCNG_GuestName = ""
        QCNG_Address1 = ""
        QCNG_Address2 = ""
        QCNG_Add3 = ""
        QCNG_City = ""
        QCNG_State = ""
        QCNG_PIN = ""
        QCNG_Phone = ""
        QCNG_Fax = ""
        QCNG_Email = ""
        QCNG_Address = ""


        ' A company number kept from a reservation (nonzero Yes_Reserved) survives. Otherwise it
        ' is reset to 0 and set again only on the company tab.
        If Yes_Reserved = 0 Then
            Guest_Company = 0
        End If
        TBNumberNGState.RefreshDRV()
        ' Each tab supplies the guest fields: tab 0 from the new-guest boxes, tab 2 from the
        ' company-guest boxes plus the company number, and tab 1 from the chosen regular guest's
        ' labels, with G_GCNo as the top occupant. All values go through MkSQLStr because they are
        ' placed inside quoted SQL text.
        Select Case TabControl2.SelectedIndex
            Case 0 ''''''''''''''NEW GUEST ''''''''''''''''
                QCNG_GuestName = MkSQLStr(TbNumberNGName.Text)
                QCNG_Address1 = MkSQLStr(TbNumberNGAdd1.Text)
                QCNG_Address2 = MkSQLStr(TbNumberNGAdd2.Text)
                QCNG_Add3 = MkSQLStr(TbNumberNGAdd3.Text)
                QCNG_City = MkSQLStr(TbNumberNGCity.Text)
                ' The state name comes from the picker's selected row, refreshed just before this
                ' Select Case.
                QCNG_State = MkSQLStr(TBNumberNGState.DRV("name"))
                QCNG_PIN = MkSQLStr(TbNumberNGPIN.Text)
                QCNG_Phone = MkSQLStr(TbNumberNGPhone.Text)
                QCNG_Fax = MkSQLStr(TbNumberNGFax.Text)
                QCNG_Email = MkSQLStr(TbNumberNGEmail.Text)
                QCNG_Address = MkSQLStr(ComboBoxNGAddress.Text)

            Case 2 ''''''''''''''NEW COMPANY''''''''''''''
                QCNG_GuestName = MkSQLStr(TbNumberCGName.Text)
                QCNG_Address1 = MkSQLStr(TbNumberCGAdd1.Text)
                QCNG_Address2 = MkSQLStr(TbNumberCGAdd2.Text)
                QCNG_Add3 = MkSQLStr(TbNumberCGAdd3.Text)
                QCNG_City = MkSQLStr(TbNumberCGCity.Text)
                QCNG_State = MkSQLStr(PbtbListCGState.TXTSelection.Text)
                QCNG_PIN = MkSQLStr(TbNumberCGPin.Text)
                QCNG_Phone = MkSQLStr(TbNumberCGPhone.Text)
                QCNG_Fax = MkSQLStr(TbNumberCGFax.Text)
                QCNG_Email = MkSQLStr(TbNumberCGEmail.Text)
                DRV = ComboBoxCGCompanyName.SelectedItem
                Guest_Company = DRV("comno")
                QCNG_Address = MkSQLStr(ComboBoxCGAddress.Text)

            Case 1
                QCNG_GuestName = MkSQLStr(LabelGuestName.Text)
                QCNG_Address1 = MkSQLStr(LabelAdd1.Text)
                QCNG_Address2 = MkSQLStr(LabelAdd2.Text)
                QCNG_Add3 = MkSQLStr(LabelAdd3.Text)
                QCNG_City = MkSQLStr(LabelCity.Text)
                QCNG_State = MkSQLStr(LabelState.Text)
                QCNG_PIN = MkSQLStr(LabelPin.Text)
                QCNG_Phone = MkSQLStr(LabelPhone.Text)
                QCNG_Fax = MkSQLStr(LabelFax.Text)
                QCNG_Email = MkSQLStr(LabelEmail.Text)
                ''''''''GETTING GCNO '''''''''
                TopOccupantsCTRLNO2 = G_GCNo
                ''''''''GETTING GCNO '''''''''
                QCNG_Address = MkSQLStr(LabelAddress.Text)
        End Select
        ' An empty state stops the check-in on any tab.
        If QCNG_State = "" Then
            MsgBox("State must be filled properly")
            Exit Sub
        End If
        If RSSETTING("g_emailphone") = 1 Then
            If QCNG_Email = "" Or QCNG_Phone = "" Then
                MsgBox("Guest EMAIL and Phone Numbers are mandatory Fields" + Chr(13) + _
                       "Check-In Aborted")
                Exit Sub
            End If
        End If
        If QCNG_Email <> "" Then
            ' A result of "Invalid Email" stops the check-in. Any other result replaces the
            ' address.
            QCNG_Email = ValidEMailSTR(QCNG_Email)
            If QCNG_Email = "Invalid Email" Then Exit Sub
        End If
        DR = Nothing
        ' Looks up a guest whose phone contains this number. If that row has likes, its cno goes
        ' to G_LCNo and Frm_GuestLikes shows them with its edit and update buttons hidden.
        If QCNG_Phone <> "" Then DR = GetDR("select * from guestad where phone like ('%" + QCNG_Phone + "%')", 0, 1000000)

        If Not IsNothing(DR) Then
            If DR("likes") <> "" Then
                G_LCNo = DR("cno")
                With Frm_GuestLikes
                    .PictureBox1.Visible = True
                    .ButtonEdit.Visible = False
                    .ButtonUpdate.Visible = False
                End With
                Frm_GuestLikes.ShowDialog()
            End If
        End If
        'SHOW QUESTION TO USER IF ALL DATA ARE GOOD
        If MsgBox("Can these details be updated", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Quick Check in Completion") _
            <> MsgBoxResult.Yes Then Exit Sub

        Dim DISCRate, SRCRate As Decimal
        DISCRate = Val(TbNumber2Discount.Text)
        SRCRate = Val(TbNumber2SC.Text)
        Dim QC_Purpose As String
        QC_Purpose = ""

        'Get the field values and Create Rec
        DRV = ComboBoxFoodPlan.SelectedItem
        Dim TF_Plantype As Short
        ' The food plan row supplies the plan type passed to pbpc1iq.
        TF_Plantype = DRV("plantype")
        Dim Q_RegEntryNumber As Long
        Q_RegEntryNumber = CLng(Val(TbNumber2RegisterEntryNumber.Text))

        'AUTO BILL
        Dim Q_AutoBill As String = "N"
        Dim Q_AutoBillItemCode As Int64 = 0
        Dim Q_AutoBillItemRate As Decimal = 0
        Dim Q_AutoBillItemQuantity As Int64 = 0
        ' Any error from reading the auto-bill item is ignored. DRV is then used for its code only
        ' when auto-billing is checked.
        Try
            DRV = ComboBoxAutoBillItem.SelectedItem
        Catch ex As Exception

        End Try

        Try
            If CheckBoxAutoBill.Checked Then
                Q_AutoBill = "Y"
                Q_AutoBillItemCode = DRV("code")
                Q_AutoBillItemQuantity = Val(TbNumberAutoBillQuantity.Text)
                Q_AutoBillItemRate = Val(TbNumberAutoBillAmount.Text)
            End If
            ' Builds the flag, rate, item code and quantity in that order. A bill of 2 of item 12
            ' at 500 gives ",'Y',500,12,2", and with auto-billing off it gives ",'N',0,0,0".
            Dim Q_AutoBillStr As String = ",'" + Q_AutoBill + "'," + Q_AutoBillItemRate.ToString + "," + Q_AutoBillItemCode.ToString + "," + Q_AutoBillItemQuantity.ToString
            Dim TLINSERT, TableCreateCmdTXT, GuestSQL As String
            Dim Q_ExtraBed As Decimal = Val(TBExtraBed.Text)
            Dim Q_Food As Decimal = Val(TBFood.Text)
            Dim d_day, d_month, a_day, a_month As Int64
            d_month = 0
            d_day = 0
            a_month = 0
            a_day = 0
            Dim otacommstr As String
            ' With OTA commission checked and a positive amount, OTACommEntry runs in the same
            ' batch ahead of pbpc1iq, and its output @commctrlno becomes pbpc1iq's last argument.
            ' Otherwise @commctrlno is declared as 0.
            If CheckBoxOTACommission.Checked Then
                If Val(TBCommAmt.Text) > 0 Then
                    otacommstr = "declare @commctrlno numeric  " + _
                                           "exec OTACommEntry " + Val(TBCommRate.Text).ToString + "," + _
                                           Val(TBGSTRate.Text).ToString + "," + Val(TBTCSRate.Text).ToString + "," + _
                                           Val(TBTDSRate.Text).ToString + "," + Val(TBCommAmt.Text).ToString + "," + _
                                           Val(TBGSTAmt.Text).ToString + "," + Val(TBTCSAmt.Text).ToString + "," + _
                                           Val(TbTDSAmt.Text).ToString + ",'" + MkSQLStr(TbNumberTravelAgentVoucher.Text) + "','" + _
                                           User.Name + "',@commctrlno out " + _
                                           " set @commctrlno=isnull(@commctrlno,0)"
                Else
                    otacommstr = "declare @commctrlno numeric set @commctrlno=0"
                End If
            Else
                otacommstr = "declare @commctrlno numeric set @commctrlno=0"
            End If
            If IsGroup = False Then

                ' An unchecked birthday or anniversary passes day and month as 0.
                If CBDOB.Checked Then
                    d_day = DTPDOB.Value.Day
                    d_month = DTPDOB.Value.Month
                End If
                If CBDOM.Checked Then
                    a_day = DTPDOM.Value.Day
                    a_month = DTPDOM.Value.Month
                End If

                Dim PPTLCNo, RANDDD, OCTXT, SPLITCHARGE As String
                ' One RandFile suffix names all three scratch tables for this check-in. Each name
                ' passes through DROPfile and TempTables before the SELECT INTO below creates it
                ' from its template table.
                RANDDD = RandFile()
                PPTLCNo = "PP" + RANDDD
                DROPfile(PPTLCNo)
                TempTables(PPTLCNo)
                OCTXT = "OC" + RANDDD
                DROPfile(OCTXT)
                TempTables(OCTXT)

                SPLITCHARGE = "SPC" + RANDDD
                DROPfile(SPLITCHARGE)
                TempTables(SPLITCHARGE)
                Using MyCn As New SqlConnection(CnString)
                    MyCn.Open()
                    Dim Cmd As New SqlClient.SqlCommand
                    With Cmd
                        .Connection = MyCn
                        .CommandText = "SELECT * INTO " + PPTLCNo + " FROM DUMMYPP"
                        .ExecuteNonQuery()
                        .CommandText = "SELECT * INTO " + OCTXT + " FROM DUMMYGD"
                        .ExecuteNonQuery()

                        .CommandText = "SELECT * INTO " + SPLITCHARGE + " FROM DUMMYSPLIT"
                        .ExecuteNonQuery()


                        ' Co-occupant rows go into the OC table. Sex is stored as its first
                        ' letter, so "Male" becomes M, and age goes through Val, so a blank age is
                        ' 0. An empty sex cell throws and ends in the error message at the bottom.
                        If RSSETTING("g_guestdetails") = 1 Then
                            Dim Index As Int16
                            For Index = 0 To Grid1.Rows.Count - 1

                                .CommandText = "INSERT INTO " + OCTXT + _
                                "  (NAME,FATHER,SEX,AGE,JOB) " + _
                                "VALUES ('" + _
                                MkSQLStr(Grid1.Rows(Index).Cells("gname").Value) + "','" + _
                                MkSQLStr(Grid1.Rows(Index).Cells("fname").Value) + "','" + _
                                Grid1.Rows(Index).Cells("sex").Value.ToString.Substring(0, 1) + "'," + _
                                Val(Grid1.Rows(Index).Cells("age").Value).ToString + _
                                ",'" + MkSQLStr(Grid1.Rows(Index).Cells("occupation").Value) + "')"

                                .ExecuteNonQuery()
                            Next
                        End If

                        ' Grid2 columns map by position onto the INSERT's column list, so their
                        ' order must match it. An empty cell becomes '1 jan 1900' for date-named
                        ' headers and '0' otherwise. Columns 5 and 14 keep only their first
                        ' character, and the appended space makes an empty value ' '.
                        If ComboBoxNationality.SelectedIndex > 0 Then
                            ''''''PASSPORT DETAILS TO DB'''''''''
                            Dim rindex, cindex As Int16
                            For rindex = 0 To Grid2.Rows.Count - 1
                                TLINSERT = " INSERT INTO " + PPTLCNo + " (rno,surname,name,nationality,nationalitybybirth,sex,parentage" _
                                    + ",pp_no,pp_issuedate,pp_issueplace,pped,doa,port,arrivedfromport,employed,stayduration,purpose," _
                                    + "regnno,regndate,regnoffice,vtype,vno,vip,vid,visalifetime,vvd,lpsi,dob,place2p,country2p,phoneno," _
                                    + "email,addressinindia,nativeaddress,imagectrlno) VALUES ("
                                For cindex = 0 To Grid2.Columns.Count - 1
                                    If IsNothing(Grid2.Rows(rindex).Cells(cindex).Value) Then
                                        PPSTR1 = Grid2.Columns(cindex).HeaderText.ToLower.Trim
                                        If PPSTR1 = "pp_issuedate" Or PPSTR1 = "doa" Or PPSTR1 = "regndate" Or _
                                        PPSTR1 = "edate" Or PPSTR1 = "vid" Or PPSTR1 = "vvd" Or _
                                        PPSTR1 = "pped" Or PPSTR1 = "dob" Then
                                            PPSTR = "1 jan 1900"
                                        Else
                                            PPSTR = "0"
                                        End If
                                    Else
                                        PPSTR = Grid2.Rows(rindex).Cells(cindex).Value.ToString
                                    End If
                                    If (cindex <> 14) And (cindex <> 5) Then
                                        TLINSERT = TLINSERT + "'" + MkSQLStr(PPSTR.Trim) + "'"
                                    Else
                                        TLINSERT = TLINSERT + "'" + (PPSTR.ToString + " ").Substring(0, 1) + "'"
                                    End If


                                    If cindex < Grid2.Columns.Count - 1 Then TLINSERT = TLINSERT + ","
                                Next
                                TLINSERT = TLINSERT + ")"
                                .CommandText = TLINSERT
                                .ExecuteNonQuery()
                            Next
                        End If
                        ' Each checked split outlet adds subitems 1 and 2 as OUTLET and CHTYPE.
                        ' They are inserted without quotes, so both must be numbers.
                        If ListView1SplitOutlets.Items.Count > 0 Then
                            'Split Charges Table Entry'
                            Dim indiss As Int16
                            For indiss = 0 To ListView1SplitOutlets.Items.Count - 1
                                If ListView1SplitOutlets.Items(indiss).Checked = True Then
                                    .CommandText = "INSERT INTO " + SPLITCHARGE + " (" + _
                                    "OUTLET,CHTYPE" + _
                                    ") VALUES (" + ListView1SplitOutlets.Items(indiss).SubItems(1).Text + _
                                    "," + ListView1SplitOutlets.Items(indiss).SubItems(2).Text + ")"
                                    .ExecuteNonQuery()
                                End If
                            Next
                        End If
                        'Split Charges Table Entry'

                        Dim QMale, QFemale, QChild As Int64
                        Dim QRent As Decimal
                        QMale = Val(TbNumber2Male.Text)
                        QFemale = Val(TbNumber2Female.Text)
                        QChild = Val(TbNumber2Child.Text)
                        ' The net rent label is converted to Decimal, so text that is not a number
                        ' throws and ends in the error message.
                        QRent = Label2NettRent.Text

                        ' With a reservation whose rent was changed, this narration is later added
                        ' to the batch as an acclog insert.
                        If Not Yes_Reserved = 0 AndAlso Val(CStr(ORGReservedRent)) <> Val(TbNumber2Rent.Text) Then
                            ReservedReason = "Individual Check-In - Reservation Ref : " + Yes_Reserved.ToString + " Rent changed during Checkin from " + CStr(ORGReservedRent) + " to " + TbNumber2Rent.Text
                        Else
                            ReservedReason = ""
                        End If
                        If Q_RegEntryNumber = 3756 Then
                            MsgBox(Q_RegEntryNumber)
                        End If
                        ' With gnomanualsetting set to 1, the number from Getmanualgrno replaces
                        ' the typed register number.
                        If RSSETTING("gnomanualsetting") = 1 Then
                            Q_RegEntryNumber = Getmanualgrno()
                        End If

                        ' pbpc1iq takes its arguments by position: room, guest tab, name, address
                        ' fields, rent, discount, service charge, company, top occupant, arrival,
                        ' occupants, nationality, address, register number, plan type, scratch
                        ' table names, departure and the values that follow. An argument added or
                        ' moved here must match the procedure.
                        TableCreateCmdTXT = otacommstr + " EXEC pbpc1iq " + Q_RNo.ToString + "," + TabControl2.SelectedIndex.ToString + ",'" + Trim(QCNG_GuestName) + "'"
                        GuestSQL = ",'" + Trim(QCNG_Address1) + "','" + Trim(QCNG_Address2) + "','" + _
                            Trim(QCNG_Add3) + "','" + Trim(QCNG_City) + "','" + _
                            Trim(QCNG_State) + "','" + Trim(QCNG_PIN) + _
                "','" + Trim(QCNG_Phone) + _
                "','" + Trim(QCNG_Fax) + _
                "','" + Trim(QCNG_Email) + "'"

                        GuestSQL = GuestSQL + "," + QRent.ToString + _
"," + DISCRate.ToString + "," + SRCRate.ToString

                        GuestSQL = GuestSQL + _
                            "," + Str(Guest_Company) + "," + Str(TopOccupantsCTRLNO2) + _
                        ",'" + FormatDate(DateTimePickerArrivalDate.Value, "dd MMM yyyy HH:mm") + "'"

                        GuestSQL = GuestSQL + _
                            "," + QMale.ToString + "," + QFemale.ToString + "," + _
                        QChild.ToString + ",'" + MkSQLStr(ComboBoxNationality.Text) + _
                        "','" + QCNG_Address + "'," + Q_RegEntryNumber.ToString + _
                                "," + Str(TF_Plantype)
                        GuestSQL = GuestSQL + ",'" + OCTXT + "'" + _
                        ",'" + PPTLCNo + "'" _
                        + " , " + _
                        "' " + SPLITCHARGE + "'" + _
                        ",'" + FormatDate(DateTimePickerDepartureDate.Value, "dd MMM yyyy HH:mm") + "',''" + ",'" + QC_Purpose + "',''"

                        ' Two zeros follow, then 'N' when CheckLT is checked and 'Y' when it is
                        ' not.
                        GuestSQL = GuestSQL + ",0,0" + ",'" & IIf(CheckLT.Checked, "N", "Y") & "'"
                        TLINSERT = TableCreateCmdTXT + GuestSQL + _
                        ",'" + MkSQLStr(TbNumber2AddlFood.Text) + "','" + MkSQLStr(TbNumber2ArrivedFrom.Text) + "','" + MkSQLStr(TbNumber2Destination.Text) + "'" + _
                        Q_AutoBillStr + ",'" + m_Memo + "','" + MkSQLStr(TbNumberTravelAgentVoucher.Text) + "'" + Date_Of_Departure + _
                        ",'N'," & ComboBoxRentType.SelectedValue & "," & ComboBoxLT.SelectedIndex & "," & Val(TbNumber2Rent.Text) _
                        & "," & IIf(NREXST.Checked, 1, 0) & "," & _
                        IIf(mStopExtra, 1, 0) & "," & CBMGR.SelectedValue & "," & _
                        IIf(CheckBoxST.Checked, 1, 0) & "," & _
                        d_month & "," & d_day & "," & a_month & "," & a_day & "," & _
                        Val(TBEBC.Text) & _
                        ",'" & MkSQLStr(TBGSTIN.Text) & "'," & Q_ExtraBed & "," & Q_Food & ",@commctrlno"

                        ' staahinv gets a row holding today and the departure date, unless today
                        ' already has one with an empty status. crsinv gets one empty-status row
                        ' for each day from today through departure: arriving on the 10th and
                        ' leaving on the 12th adds the 10th, 11th and 12th. These run through
                        ' ExecuteSQL, separately from the check-in batch.
                        Dim DTfromstaahinv, DTtostaahinv As Date
                        DTfromstaahinv = Now
                        DTtostaahinv = DateTimePickerDepartureDate.Value
                        ExecuteSQL("if not exists (select * from staahinv where status='' and datediff(d,txndt,'" + FormatDate(DTfromstaahinv, "dd MMM yyyy") + "') = 0)" + _
                                       " insert into staahinv (txndt,edt) values ('" + _
                                       FormatDate(DTfromstaahinv, "dd MMM yyyy") + "','" + FormatDate(DTtostaahinv, "dd MMM yyyy") + "')", 0, 999999999, "org")
                        While Not DateDiff(DateInterval.Day, DTfromstaahinv, DTtostaahinv) < 0
                            ExecuteSQL("if not exists (select * from crsinv where status='' and datediff(d,txndt,'" + FormatDate(DTfromstaahinv, "dd MMM yyyy") + "') = 0)" + _
                                       " insert into crsinv (txndt,status,message) values ('" + _
                                       FormatDate(DTfromstaahinv, "dd MMM yyyy") + "','','')", 0, 999999999, "org")
                            DTfromstaahinv = DTfromstaahinv.AddDays(1)
                        End While

                        If Not Yes_Reserved = 0 Then
                            If ReservedReason <> "" Then
                                TLINSERT = TLINSERT + " insert into acclog (narration,txntype) values ('" + MkSQLStr(ReservedReason) + " ',204)"
                            End If
                        End If


                        ' The commission entry, pbpc1iq and the optional acclog insert all run as
                        ' one batch in this ExecuteNonQuery.
                        .CommandText = TLINSERT

                        .ExecuteNonQuery()


                        ' Reads the room after check-in. With G_advance_with_chkin set to 1, the
                        ' room's gno goes to G_CO_GNo and the advance form opens for it.
                        .CommandText = "select * from room where rno=" + Q_RNo.ToString
                        Dim Rcmd As SqlDataReader = .ExecuteReader
                        If Rcmd.Read Then

                            If RSSETTING("G_advance_with_chkin") = 1 Then
                                G_CO_GNo = Rcmd("gno")
                                Frm_Advance.ShowDialog()
                            End If

                        End If

                    End With

                    MyCn.Close()
                End Using

            Else
                'STARTS HERE IS A GROUP CHECK IN

                'GETTING GROUP NAME'
                Gst_Cno_First = True
                ' The group path repeats the single check-in for each GGrid row, with that row's
                ' room, occupants, rent, extra bed and food.
                ReservedReason = ""

                Using MyCn As New SqlConnection(CnString)
                    MyCn.Open()
                    Dim Cmd As New SqlClient.SqlCommand
                    With Cmd
                        .Connection = MyCn

                        Dim DR1 As DataRow
                        ' With manual numbering, the group shares one register number. It reuses
                        ' the nonzero eno of an earlier guest with the same group name, if there
                        ' is one, and otherwise takes a new one from Getmanualgrno. Without manual
                        ' numbering, each row's grno is used.
                        If RSSETTING("gnomanualsetting") = 1 Then
                            DR1 = GetDR("if exists(select * from guest where grpname='" + MkSQLStr(M_Grpname.Trim) + "') select cnt=1 else SELECT CNT=0", 0, 1000000)
                            If DR1("cnt") = 0 Then
                                Q_RegEntryNumber = Getmanualgrno()
                            Else
                                DR1 = GetDR("select * from guest where ENO <> 0 AND grpname='" + MkSQLStr(M_Grpname.Trim) + "'", 0, 1000000)
                                If Not IsNothing(DR1) Then
                                    Q_RegEntryNumber = DR1("eno")
                                Else
                                    Q_RegEntryNumber = Getmanualgrno()
                                End If
                            End If
                        End If

                        For I As Short = 0 To GGrid.Rows.Count - 1

                            ReservedReason = ""
                            If Not Yes_Reserved = 0 Then
                                ' A rent that differs from the row's original rent becomes a
                                ' narration for that room's acclog insert.
                                If GGrid.Rows(I).Cells("rent").Value <> GGrid.Rows(I).Cells("orgrent").Value Then

                                    ReservedReason = "Reservation Ref : " + _
              Yes_Reserved.ToString + " Room.NO : " & GGrid.Rows(I).Cells("rno").Value & _
                     " - Rent changed during Checkin from " & GGrid.Rows(I).Cells("orgrent").Value & " to " & GGrid.Rows(I).Cells("rent").Value & " "

                                End If
                            End If
                            ' Q_RNo is overwritten for each row, so after the loop it holds the
                            ' last room.
                            Q_RNo = Val(GGrid.Rows(I).Cells("rno").Value) ''ROOM NUMBER'
                            Dim QMale, QFemale, QChild As Int64
                            Dim QRent As Decimal
                            QMale = Val(GGrid.Rows(I).Cells("male").Value)
                            QFemale = Val(GGrid.Rows(I).Cells("female").Value)
                            QChild = Val(GGrid.Rows(I).Cells("child").Value)

                            If RSSETTING("gnomanualsetting") = 0 Then
                                Q_RegEntryNumber = Val(GGrid.Rows(I).Cells("grno").Value)
                            End If

                            QRent = Val(GGrid.Rows(I).Cells("nett").Value)

                            Q_ExtraBed = Val(GGrid.Rows(I).Cells("extrabed").Value)
                            Q_Food = Val(GGrid.Rows(I).Cells("food").Value)

                            ' Each room gets its own three scratch tables under a fresh suffix.
                            Dim RNANDD As String = RandFile()
                            Dim PPCTRLNO As String = "PP" + RNANDD
                            Dim OCTXT As String
                            Dim SPLITCHARGE As String
                            DROPfile(PPCTRLNO)
                            TempTables(PPCTRLNO)

                            .CommandText = "SELECT * INTO " + PPCTRLNO + " FROM DUMMYPP"
                            .ExecuteNonQuery()

                            OCTXT = "OC" + RNANDD
                            DROPfile(OCTXT)
                            TempTables(OCTXT)

                            .CommandText = "SELECT * INTO " + OCTXT + " FROM DUMMYGD"
                            .ExecuteNonQuery()

                            SPLITCHARGE = "SPC" + RNANDD
                            DROPfile(SPLITCHARGE)
                            TempTables(SPLITCHARGE)

                            .CommandText = "SELECT * INTO " + SPLITCHARGE + " FROM DUMMYSPLIT"
                            .ExecuteNonQuery()


                            If RSSETTING("g_guestdetails") = 1 Then

                                Dim GCNG_Index1 As Int16

                                For GCNG_Index1 = 0 To Grid1.Rows.Count - 1

                                    ' Only co-occupants whose grid1rno matches this room go into
                                    ' its OC table.
                                    If Val(Grid1.Rows(GCNG_Index1).Cells("grid1rno").Value) = Q_RNo Then

                                        .CommandText = "INSERT INTO " + OCTXT + _
                               "  (NAME,FATHER,SEX,AGE,JOB) " + _
                               "VALUES ('" + _
                               MkSQLStr(Grid1.Rows(GCNG_Index1).Cells("gname").Value) + "','" + _
                               MkSQLStr(Grid1.Rows(GCNG_Index1).Cells("fname").Value) + "','" + _
                               Grid1.Rows(GCNG_Index1).Cells("sex").Value.ToString.Substring(0, 1) + "'," + _
                               Val(Grid1.Rows(GCNG_Index1).Cells("age").Value).ToString + _
                               ",'" + MkSQLStr(Grid1.Rows(GCNG_Index1).Cells("occupation").Value) + "')"

                                        .ExecuteNonQuery()

                                    End If

                                Next

                            End If

                            If ComboBoxNationality.SelectedIndex > 0 Then

                                Dim rindex, cindex As Int16
                                For rindex = 0 To Grid2.Rows.Count - 1
                                    TLINSERT = "INSERT INTO " + PPCTRLNO + " (rno,surname,name,nationality,nationalitybybirth,sex,parentage" _
                                        + ",pp_no,pp_issuedate,pp_issueplace,pped,doa,port,arrivedfromport,employed,stayduration,purpose," _
                                        + "regnno,regndate,regnoffice,vtype,vno,vip,vid,visalifetime,vvd,lpsi,dob,place2p,country2p,phoneno," _
                                        + "email,addressinindia,nativeaddress,imagectrlno) VALUES ("
                                    ' Group passport rows fill empty cells differently: column 5
                                    ' becomes 'M', 14 'N', 15, 24 and 34 a bare 0, the listed date
                                    ' columns '1 jan 1900' and the rest ''. Every Grid2 row is
                                    ' written into each room's table.
                                    For cindex = 0 To Grid2.Columns.Count - 1
                                        If IsNothing(Grid2.Rows(rindex).Cells(cindex).Value) Then
                                            If cindex = 5 Then

                                                TLINSERT = TLINSERT + "'M'"
                                            Else
                                                If cindex = 14 Then
                                                    TLINSERT = TLINSERT + "'N'"
                                                Else
                                                    If cindex = 15 Or cindex = 24 Or cindex = 34 Then
                                                        TLINSERT = TLINSERT + "0"
                                                    Else
                                                        If cindex = 8 Or cindex = 10 Or _
                                                        cindex = 11 Or cindex = 18 Or cindex = 23 Or _
                                                          cindex = 25 Or cindex = 27 Then

                                                            TLINSERT = TLINSERT + "'1 jan 1900'"
                                                        Else

                                                            TLINSERT = TLINSERT + "''"
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Else
                                            If (cindex <> 14) And (cindex <> 5) Then
                                                TLINSERT = TLINSERT + "'" + MkSQLStr(Grid2.Rows(rindex).Cells(cindex).Value.ToString.Trim) + "'"
                                            Else
                                                If cindex = 0 Then
                                                    TLINSERT = TLINSERT + Grid2.Rows(rindex).Cells(cindex).Value.ToString.Trim
                                                Else
                                                    TLINSERT = TLINSERT + "'" + (Grid2.Rows(rindex).Cells(cindex).Value.ToString + " ").Substring(0, 1) + "'"
                                                End If
                                            End If
                                        End If
                                        If cindex < Grid2.Columns.Count - 1 Then TLINSERT = TLINSERT + ","
                                    Next
                                    TLINSERT = TLINSERT + ")"
                                    .CommandText = TLINSERT
                                    .ExecuteNonQuery()
                                Next

                            End If
                            If ListView1SplitOutlets.Items.Count > 0 Then
                                'Split Charges Table Entry'
                                Dim indiss As Int16
                                For indiss = 0 To ListView1SplitOutlets.Items.Count - 1
                                    If ListView1SplitOutlets.Items(indiss).Checked = True Then
                                        .CommandText = "INSERT INTO " + SPLITCHARGE + " (" + _
                                        "OUTLET,CHTYPE" + _
                                        ") VALUES (" + ListView1SplitOutlets.Items(indiss).SubItems(1).Text + _
                                        "," + ListView1SplitOutlets.Items(indiss).SubItems(2).Text + ")"
                                        .ExecuteNonQuery()

                                    End If
                                Next
                            End If
                            ' For the first room, @commctrlno comes from the commission entry
                            ' built earlier, or is 0 when mOTACOMMCtrlno is already nonzero. Later
                            ' rooms reuse the mOTACOMMCtrlno read back from the first guest, so
                            ' the commission is entered once for the group.
                            If Gst_Cno_First = True Then
                                If Not mOTACOMMCtrlno = 0 Then
                                    otacommstr = "declare @commctrlno numeric set @commctrlno=0"
                                End If
                            Else
                                otacommstr = "declare @commctrlno numeric set @commctrlno=" + mOTACOMMCtrlno.ToString
                            End If
                            TableCreateCmdTXT = otacommstr + " EXEC pbpc1iq " + Q_RNo.ToString + "," + TabControl2.SelectedIndex.ToString + ",'" + Trim(QCNG_GuestName) + "'"

                            GuestSQL = ",'" + Trim(QCNG_Address1) + "','" + Trim(QCNG_Address2) + "','" + _
                               Trim(QCNG_Add3) + "','" + Trim(QCNG_City) + "','" + _
                               Trim(QCNG_State) + "','" + Trim(QCNG_PIN) + _
                   "','" + Trim(QCNG_Phone) + _
                   "','" + Trim(QCNG_Fax) + _
                   "','" + Trim(QCNG_Email) + "'"

                            GuestSQL = GuestSQL + "," + QRent.ToString + _
         "," + DISCRate.ToString + "," + SRCRate.ToString

                            GuestSQL = GuestSQL + _
                             "," + Str(Guest_Company) + "," + Str(TopOccupantsCTRLNO2) + _
                           ",'" + FormatDate(DateTimePickerArrivalDate.Value, "dd MMM yyyy HH:mm") + "'"

                            GuestSQL = GuestSQL + _
                            "," + QMale.ToString + "," + QFemale.ToString + "," + _
                          QChild.ToString + ",'" + MkSQLStr(ComboBoxNationality.Text) + _
                          "','" + QCNG_Address + "'," + Q_RegEntryNumber.ToString + _
                                  "," + Str(TF_Plantype)
                            GuestSQL = GuestSQL + ",'" + OCTXT + "'" + _
                                    ",'" + PPCTRLNO + "'" _
                                     + " , " + _
                                    "' " + SPLITCHARGE + "'" + _
                                    ",'" + FormatDate(DateTimePickerDepartureDate.Value, "dd MMM yyyy HH:mm") + "',''" + ",'" + QC_Purpose + "',''"

                            GuestSQL = GuestSQL + ",0,0" + ",'" & IIf(CheckLT.Checked, "N", "Y") & "'"

                            TLINSERT = TableCreateCmdTXT + GuestSQL + _
                            ",'" + MkSQLStr(TbNumber2AddlFood.Text) + "','" + MkSQLStr(TbNumber2ArrivedFrom.Text) + "','" + MkSQLStr(TbNumber2Destination.Text) + "'" + _
                            Q_AutoBillStr + ",'" + m_Memo + "','" + MkSQLStr(TbNumberTravelAgentVoucher.Text) + "'" + Date_Of_Departure + _
                            ",'N'," & ComboBoxRentType.SelectedValue & "," & ComboBoxLT.SelectedIndex & "," & Val(GGrid.Rows(I).Cells("rent").Value) _
                            & "," & IIf(NREXST.Checked, 1, 0) & "," & _
                            IIf(mStopExtra, 1, 0) & "," & CBMGR.SelectedValue & "," & _
                            IIf(CheckBoxST.Checked, 1, 0) & "," & _
                            d_month & "," & d_day & "," & a_month & "," & a_day & "," & _
                            Val(TBEBC.Text) & _
                            ",'" & MkSQLStr(TBGSTIN.Text) & "'," & Q_ExtraBed & "," & Q_Food & ",@commctrlno"

                            If Not Yes_Reserved = 0 Then
                                If ReservedReason <> "" Then
                                    TLINSERT = TLINSERT + " insert into acclog (narration,txntype) values ('" + MkSQLStr("Group Checkin-" + M_Grpname + "-" + ReservedReason) + "',204)"
                                End If
                            End If
                            .CommandText = TLINSERT
                            .ExecuteNonQuery()

                            ' Runs until a guest row is found for the first room. Its cno becomes
                            ' the top occupant for later rooms, and its commission number and gno
                            ' are kept, with QC_Purpose set to 'N'.
                            If Gst_Cno_First = True Then
                                .CommandText = "select * from guest where gno= (select gno from room where rno=" + Q_RNo.ToString + ")"

                                Dim Rcmd As SqlDataReader = .ExecuteReader
                                If Rcmd.Read Then

                                    TopOccupantsCTRLNO2 = Rcmd("cno")
                                    Gst_Cno_First = False
                                    QC_Purpose = "N"

                                    mOTACOMMCtrlno = Rcmd("otaCOMMCTRLNO")
                                    G_CO_GNo = Rcmd("gno")
                                End If
                                ' The reader is closed before the next room's commands run on the
                                ' same connection, which cannot run them while a reader is open.
                                Rcmd.Close()
                                Rcmd.Dispose()
                            End If
                        Next

                        'updating the staahinv
                        Dim DTfromstaahinv, DTtostaahinv As Date
                        ' For a group, the staahinv and crsinv rows are added once, after every
                        ' room is saved.
                        DTfromstaahinv = Now
                        DTtostaahinv = DateTimePickerDepartureDate.Value
                        ExecuteSQL("if not exists (select * from staahinv where status='' and datediff(d,txndt,'" + FormatDate(DTfromstaahinv, "dd MMM yyyy") + "') = 0)" + _
                                       " insert into staahinv (txndt,edt) values ('" + _
                                       FormatDate(DTfromstaahinv, "dd MMM yyyy") + "','" + FormatDate(DTtostaahinv, "dd MMM yyyy") + "')", 0, 999999999, "org")
                        While Not DateDiff(DateInterval.Day, DTfromstaahinv, DTtostaahinv) < 0

                            ExecuteSQL("if not exists (select * from crsinv where status='' and datediff(d,txndt,'" + FormatDate(DTfromstaahinv, "dd MMM yyyy") + "') = 0)" + _
                                   " insert into crsinv (txndt,status,message) values ('" + _
                                   FormatDate(DTfromstaahinv, "dd MMM yyyy") + "','','')", 0, 999999999, "org")
                            DTfromstaahinv = DTfromstaahinv.AddDays(1)
                        End While

                    End With
                    MyCn.Close()
                End Using

                ' The advance form opens once for the group, for the gno taken from the first
                ' room.
                If RSSETTING("G_advance_with_chkin") = 1 Then
                    Frm_Advance.ShowDialog()
                End If
            End If
            'END OF GROUP CHECK IN...
            MsgBox("Guest Checked in successfully")
            ' The form closes only after success. On an error the message is shown and the form
            ' stays open.
            Me.Close()

        Catch eggr As Exception

            ' Any failure after confirmation ends here. Rooms saved before the error stay saved,
            ' because each room's batch runs on its own.
            MsgBox(eggr.Message)

        End Try
        ' The occupancy view refreshes after a finished check-in and after an error, but not after
        ' a failed check or a declined confirmation, which leave the method earlier.
        Frm_Occupancy.Btn_Refresh_Click(sender, e)
    End Sub
End Class
