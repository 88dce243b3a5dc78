' Finalises the checked pending service bills on the form. It first checks the pax count, the part
' payment and the chosen settlement tab. It then stages outlet discounts and coupons in work
' tables for this machine and runs spkblnew once for each checked Grid1 row, reading back the
' bills it writes to the food work table. When G_CloseImmediate is 1, each bill is also settled
' through spkblp and the part payment is shared out across the bills. Bills print one at a time,
' or once as a merged list when G_KOTMerge is set. Finally the work tables are dropped, the PPC
' coupon arrays reset and Grid1 reloaded.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_KOT_Final
    Inherits System.Windows.Forms.Form

    Public Sub BillSettle()
        Dim ComputerPrinterName As String = ""
        Dim KeyVal As String = ""
        Dim GstinNewPage As String = ""
        ' KOTIntrim is 0 for immediate close and 1 otherwise. PrintKOTs takes CheckBox1's state.
        G_KITBILL.KOTIntrim = IIf(G_CloseImmediate = 1, 0, 1)
        G_KITBILL.PrintKOTs = CheckBox1.CheckState
        If MsgBox("Can this entry be updated?", MsgBoxStyle.YesNo, "Finalise Bill") <> MsgBoxResult.Yes Then Exit Sub
        Dim aa As Array
        ' The tab number decides what the bill is settled against: 2 is the room in RoomCombo, 3
        ' the name in BillRecText, 4 GLACCombo, 5 the card fields and 6 ComParty.
        Dim TabNo As Short = TabControl1.SelectedIndex + 1
        If Val(TBPax.Text) <= 0 Then TBPax.Text = 1
        Dim MOP As Integer, PPcls As Decimal, CRName As String, CRNum As String, CRType As String, PartString As String, SpltString As String, BillRecNo As Integer
        Dim CurrentAdvAmt As Decimal
        Dim BillAgainst As String, CrNo As String, BillNoGiven As Integer, BillTypeAmount As Decimal
        Dim Gno As Integer, CardIfNo As String, CardHolderName As String, CardType As String
        Dim GSTIN As String = "", GstinSplit As String = ""

        If Val(TBPax.Text) = 0 Then
            MsgBox("No. of pax to be filled")
            TBPax.Focus()
            Exit Sub
        End If
        Dim TempDate As Date
        MOP = 0
        CRName = "" : CRNum = "" : CRType = "" : BillNoGiven = 0
        ' The part payment amount without its sign, e.g. -250 becomes 250. A value of 0 means
        ' there is no part payment.
        PPcls = Math.Abs(Val(TbnUmber1.Text))

        ' These are the trailing spkblp arguments: card name, number and type, then bill number
        ' and mode, which are 0 and 0 with no part payment. With a part payment,
        ' KitPayment1.StoreValues runs before its fields are read.
        SpltString = ",@crname,@crnum,@crtype,0,0"
        If PPcls > 0 Then
            KitPayment1.StoreValues()
            MOP = KitPayment1.MOP
            CRName = KitPayment1.CRName
            CRNum = KitPayment1.CRNum
            CRType = KitPayment1.CRType
            BillNoGiven = KitPayment1.mGNO
            SpltString = ",@crname,@crnum,@crtype," & BillNoGiven & "," & MOP
        End If
        DRV = RoomCombo.SelectedItem
        ' For service type index 1, each checked pending row must pass CheckStopService, and a
        ' single failure stops the whole settle.
        If ComboServiceType.SelectedIndex = 1 Then
            For iii As Integer = 0 To (Grid1.Rows.Count - 1)
                If Grid1.Rows(iii).Cells("check").Value = True Then
                    If CheckStopService(0, Grid1.Rows(iii).Cells("pend_code").Value) = False Then
                        Exit Sub
                    End If
                End If
            Next
        End If
        If TabNo = 2 Then
            If CheckBoxFreeFood.Checked = False Then
                ' For a room guest whose food value is above 1, the user is asked whether to make
                ' the bill complementary, with No as the default button. Yes ticks
                ' CheckBoxFreeFood, which later sends BillAgainst YES and skips the stop-service
                ' check.
                If GiveNull(DRV("food"), 0, 0) > 1 Then
                    Dim response As DialogResult
                    response = MessageBox.Show("Guest is under " & DRV("foodplan") & ". Do you want to make this bill as complementary",
                                                            "Free Food ?",
                                                            MessageBoxButtons.YesNo,
                                                            MessageBoxIcon.Question,
                                                            MessageBoxDefaultButton.Button2)
                    If response = DialogResult.Cancel Then
                        Exit Sub
                    End If
                    If response = DialogResult.Yes Then
                        CheckBoxFreeFood.CheckState = CheckState.Checked
                    End If
                End If
            End If
        End If
        BillAgainst = "" : CrNo = "" : CardIfNo = "" : CardHolderName = "" : CardType = ""
        Select Case TabNo
            Case 2
                DRV = RoomCombo.SelectedItem
                CardIfNo = DRV("rno")
                Gno = DRV("gno")
                If CheckStopService(CardIfNo, "0") = False Then
                    Exit Sub
                End If
                BillAgainst = IIf(CheckBoxFreeFood.Checked = True, "YES", "NO")
                GSTIN = TBGSTINRoom.Text
            Case 3
                BillAgainst = BillRecText.Text
            Case 4
                BillAgainst = GLACCombo.Text
                If G_FinAccount = 1 Then Gno = GLACCombo.SelectedValue
                GSTIN = TBGSTINGLAC.Text
            Case 5
                BillAgainst = CrCardHolder.Text
                CrNo = CrCardNo.Text
                CardType = CrCardType.Text
            Case 6
                BillAgainst = ComParty.Text
                If BillAgainst.Trim = "" Then
                    MsgBox("Blank Complementary Guest Name not Valid")
                    Exit Sub
                End If
        End Select
        ' A GSTIN typed into TBGSTIN overrides the one taken from the room or GL tab.
        If TBGSTIN.Text.Trim <> "" Then GSTIN = TBGSTIN.Text
        If TBGSTINsplit.Text.Trim <> "" Then GstinSplit = TBGSTINsplit.Text
        ' With BillNoGiven 57 and MOP 1 the string becomes
        ' ,@crname,@crnum,@crtype,57,1,@gstin,@gstinsplit.
        SpltString = SpltString & ",@gstin,@gstinsplit"
        ' Immediate close reads the tab's fields again and requires them: an occupied room, a
        ' name, a GL account when G_FinAccount is 1, a card number, or a complementary name.
        ' KeyVal is built only here, and the spkblp calls that use it run only in immediate close.
        If G_CloseImmediate = 1 Then
            Select Case TabNo
                Case 2
                    CardIfNo = RoomCombo.Text
                    DRV = RoomCombo.SelectedItem
                    Gno = DRV("gno")
                    If Gno = 0 Then
                        MsgBox("The room is vacant")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    BillAgainst = IIf(CheckBoxFreeFood.Checked = True, "YES", "NO")
                Case 3
                    BillAgainst = BillRecText.Text
                    If BillAgainst = "" Then
                        MsgBox("Enter the name ")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Case 4
                    BillAgainst = GLACCombo.Text
                    If G_FinAccount = 1 Then
                        Gno = GLACCombo.SelectedValue
                        If Gno = 0 Then
                            MsgBox("You have not selected any GL Account")
                            Exit Sub
                        End If
                    Else
                        Gno = 0
                    End If
                Case 5
                    BillAgainst = CrCardHolder.Text
                    CrNo = CrCardNo.Text
                    CardType = CrCardType.Text
                    If CrNo = "" Then
                        MsgBox("Please enter cr.card number")
                        Me.Cursor = Cursors.Default : Exit Sub
                    End If
                Case 6
                    BillAgainst = ComParty.Text
                    If BillAgainst = "" Then
                        MsgBox("Pl. Select the Complementary Guest name ")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
            End Select
            ' For example, tab 4 with Gno 12 gives 4,12,@billagainst,@crno,@cardtype, which comes
            ' ahead of the service type in the spkblp call.
            KeyVal = TabNo & "," & Gno & ",@billagainst,@crno,@cardtype, "
        End If

        Dim GuestRow As DataRow
        ' A part payment may not use mode 2, may not go with the room tab, and may not share the
        ' final tab's number. It must also be below the value in the third cell of the current
        ' Grid1 row.
        If PPcls <> 0 Then
            If MOP = 2 Then
                MsgBox("Mode of Payment for Part Payment can not be Room Account") : Exit Sub
            End If
            If TabNo = 2 Then
                MsgBox("Mode of Payment can not be Room Account if part payment is there") : Exit Sub
            End If
            If TabNo = MOP Then
                MsgBox("Mode of payment for Part Payment and Final Payment Can not be same") : Exit Sub
            End If
            If Grid1.CurrentRow.Cells(2).Value <= PPcls Then
                MsgBox("Part Payment must be lesser than the Bill Amount") : Exit Sub
            End If
            If MOP = 2 Then
                If CheckBoxFreeFood.Checked = False Then
                    GuestRow = GetDR("select * from guest where gno=" & BillNoGiven, 0, 1000000)
                    If GuestRow("stopservice") = 1 Then
                        MsgBox("You can not post the SERVICE BILLS to this room account" & Chr(13) & "Please Collect Direct from Guest", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If
            End If
        End If
        Dim GnoGuestRow As DataRow
        ' Gno is set only by the room and GL tabs, so the other tabs look up guest 0.
        GnoGuestRow = GetDR("select * from guest where gno=" & Gno, 0, 1000000)
        If TabNo = 2 Then
            If CheckBoxFreeFood.Checked = False Then
                If GnoGuestRow("stopservice") = 1 Then
                    MsgBox("You can not post the SERVICE BILLS to this room account" & Chr(13) & "Please Collect Direct from Guest", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            Dim str1 As String = "", ComName As String = ""
            ' For a guest linked to a company, each outlet row in Grid3 with no discount of its
            ' own gets that company's fooddiscount for the outlet. Each rate applied is listed for
            ' the message, e.g. 10 shows as 10.00% -OutletName.
            If GiveNull(GnoGuestRow("company"), 0, 0) <> 0 Then
                For iii As Integer = 0 To (Grid3.Rows.Count - 1)
                    ComName = GetDR("select * from gcompany where comno=" & GnoGuestRow("company"), 0, 1000000)("name")
                    DR = GetDR("select * from gcompanyfooddiscount where comno=" & GnoGuestRow("company") & " and outlet=" & Grid3.Rows(iii).Cells("code").Value, 0, 1000000)
                    If IsNothing(DR) = False Then
                        If DR("FoodDiscount") <> 0 Then
                            If GiveNull(Val(Grid3.Rows(iii).Cells("discount").Value), 0, 0) = 0 Then
                                Grid3.Rows(iii).Cells("discount").Value = DR("fooddiscount")
                                str1 = str1 + (Format(DR("fooddiscount"), "#0.00") & "% -" & Grid3.Rows(iii).Cells("OutletName").Value & Chr(13))
                            End If
                        End If
                    End If
                Next
            End If
            If str1 <> "" Then
                MsgBox("This Guest is from * * * " & ComName.ToUpper.Trim & " * * *" & Chr(13) & "Auto Discount as per the list below will be posted to this room" & Chr(13) & Chr(13) & str1, MsgBoxStyle.Information)
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim tmptable As String
        Dim tmptableFOOD As String
        Dim XXXCoupon As String
        ' The work table names end in HostID, so each machine gets its own. Any tables left from
        ' an earlier run are dropped, then they are made again from the dummy templates with
        ' select into.
        tmptableFOOD = "XXXKF1" & HostID
        tmptable = "XXXDis1" & HostID
        XXXCoupon = "XXXCoupon" & HostID
        TempTables(tmptableFOOD)
        TempTables(tmptable)
        TempTables(XXXCoupon)
        DROPfile(XXXCoupon)
        DROPfile(tmptableFOOD)
        DROPfile(tmptable)
        ExecuteSQL("select * into " & XXXCoupon & " from dummycoupon", 0, 999999999, "org")
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim CMD1 As New SqlCommand("select * into " & tmptableFOOD & " from dummykf", CN)
            CMD1.ExecuteNonQuery()
            CMD1.CommandText = "SELECT * INTO " & tmptable & " FROM DUMMYDisc"
            CMD1.ExecuteNonQuery()
            ' There is one discount row for each outlet in Grid3. PPC(iii + 1) holds that outlet's
            ' coupons, and the loop stops one before its last slot. Only coupons with a nonzero
            ' amount in slot 4 are staged.
            For iii As Integer = 0 To (Grid3.Rows.Count - 1)
                CMD1.CommandText = "insert into " & tmptable & "(outlet,discount,couponamt) values (" & Grid3.Rows(iii).Cells("code").Value & "," & Val(Grid3.Rows(iii).Cells("discount").Value) & "," & Givenothing(Grid3.Rows(iii).Cells("couponamt").Value, 0) & ")"
                CMD1.ExecuteNonQuery()
                For jjj As Integer = 0 To PPC(iii + 1).Length - 2
                    If PPC(iii + 1)(jjj)(4) <> 0 Then
                        ExecuteSQL("insert into " & XXXCoupon & " (outlet,couponno,amt) values (" & Grid3.Rows(iii).Cells("code").Value & ",'" & PPC(iii + 1)(jjj)(0) & "'," & PPC(iii + 1)(jjj)(4) & ")", 0, 999999999, "org")
                    End If
                Next
            Next
            If Grid1.Rows.Count = 0 Then
                MsgBox("No bill is selected for Generateion/settlemnt")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            If Val(TBPax.Text) <= 0 Then TBPax.Text = 1
            ' Each checked pending row is generated on its own. The food table is emptied, then
            ' spkblnew runs with the service type, work tables, pax, user and packing charges. The
            ' bills it leaves in the food table are then read back by bno.
            For iii As Integer = 0 To (Grid1.Rows.Count - 1)
                If Grid1.Rows(iii).Cells("check").Value = True Then
                    ExecuteSQL("truncate table " & tmptableFOOD, 0, 999999999, "org")
                    SQL1 = "exec spkblnew " & (ComboServiceType.SelectedIndex + 1) & ",'" & Grid1.Rows(iii).Cells("pend_code").Value & "','" & tmptable & "','" & tmptableFOOD & "'," & Val(TBPax.Text) & ",'" & XXXCoupon & "','" & User.Name & "'," & Val(TBPackingChgs.Text) & ",@gstin,@guestname"
                    CMD1.CommandText = SQL1
                    ' CMD1 is reused for every row, so its parameters are cleared before this
                    ' row's are added.
                    CMD1.Parameters.Clear()
                    AddTextParameter(CMD1, "@gstin", GSTIN)
                    AddTextParameter(CMD1, "@guestname", TBGuestName.Text)
                    CMD1.ExecuteNonQuery()
                    CMD1.CommandText = "select * from " & tmptableFOOD
                    Dim DR As SqlDataReader = CMD1.ExecuteReader()
                    ' These are reset for each pending row. The ServiceTax passed to PrintKit is
                    ' the sum of the bills already handled in this row, e.g. 0 for the first bill
                    ' and 300 for the next one after a 300 bill.
                    Dim ServiceTax As Decimal = 0, CumAmount As Decimal = 0
                    Dim NewDatabaseName As String, BillNumberOne As Integer, str11 As String = ""
                    Dim DR1 As DataRow, rr As SqlDataReader, DR11 As DataRow, ChargesForOutLet As DataRow, ppcAmount As Decimal
                    Dim TAMT As Decimal
                    Dim PrintServie As Boolean
                    ' The reader runs one row ahead: after bno is taken, the next Read decides the
                    ' branch. So the If branch handles every bill except the last, and the Else
                    ' branch handles the last one.
                    PrintServie = DR.Read()
                    While PrintServie
                        BillNumberOne = DR("bno")
                        ' Loads the outlet settings for this bill. g_cutter1 comes from this
                        ' computer's outletcomputersetting row, or is 0 when that row is missing.
                        DR11 = GetDR("select outlet.*,isnull(a.g_cutter,0) g_cutter1 from outlet left join outletcomputersetting a on a.code=outlet.code and a.computer='" & ThisComputerName & "' where outlet.code=(select outlet from kithist1 where bno=" & BillNumberOne & ")", 0, 1000000)
                        str11 = str11 + "," & Trim(Str(DR("bno")))
                        PrintServie = DR.Read()
                        If PrintServie Then
                            ' A second connection is needed because CN still has DR open, and a
                            ' connection carries only one open reader unless MARS is on.
                            Using CN2 As New SqlConnection(CnString)
                                CN2.Open()
                                Dim CMD21 As New SqlCommand
                                CMD21.Connection = CN2
                                CMD21.CommandText = "select sum((qty*rate)+tax-damt+st1+cess1+sc1+cess21) amt,max(roamt) roamt,sum(scamt) scamt ,max(servicetax) servicetax,max(cess) cess from currentkot where bno = " & BillNumberOne
                                Dim DR2 As SqlDataReader
                                DR2 = CMD21.ExecuteReader
                                Dim OutletForTaxes As DataRow
                                OutletForTaxes = GetDR("select ppcouponamt ppc,packingchgs from kithist1 where bno=" & BillNumberOne, 0, 1000000)
                                If DR2.Read() Then
                                    ' A bill's amount is amt + roamt + scamt, less the prepaid
                                    ' coupon, plus packing charges.
                                    CumAmount = CumAmount + DR2("amt") + DR2("roamt") + DR2("scamt") - GiveNull(OutletForTaxes("ppc"), 0, 0) + GiveNull(OutletForTaxes("packingchgs"), 0, 0)
                                    If G_CloseImmediate = 1 Then
                                        ' The part payment is shared out in bill order. With 500
                                        ' left and a bill of 300, TAMT is 300 and 200 remains; a
                                        ' following bill of 800 takes that 200 and leaves 0.
                                        If PPcls > (DR2("amt") + DR2("roamt") + DR2("scamt") - GiveNull(OutletForTaxes("ppc"), 0, 0) + GiveNull(OutletForTaxes("packingchgs"), 0, 0)) Then
                                            TAMT = DR2("amt") + DR2("roamt") + DR2("scamt") - GiveNull(OutletForTaxes("ppc"), 0, 0) + GiveNull(OutletForTaxes("packingchgs"), 0, 0)
                                            PPcls = PPcls - TAMT
                                        Else
                                            TAMT = PPcls
                                            PPcls = 0
                                        End If
                                        PartString = TAMT & SpltString
                                        SQL1 = "exec spkblp '" & Grid1.Rows(iii).Cells("pend_code").Value & "'," & KeyVal & (ComboServiceType.SelectedIndex + 1) & ",''," & BillNumberOne & "," & PartString
                                        ' The reader must be closed before CMD21 runs another
                                        ' statement on the same connection.
                                        DR2.Close()
                                        CMD21.CommandText = SQL1
                                        AddTextParameter(CMD21, "@billagainst", BillAgainst)
                                        AddTextParameter(CMD21, "@crno", CrNo)
                                        AddTextParameter(CMD21, "@cardtype", CardType)
                                        AddTextParameter(CMD21, "@crname", CRName)
                                        AddTextParameter(CMD21, "@crnum", CRNum)
                                        AddTextParameter(CMD21, "@crtype", CRType)
                                        AddTextParameter(CMD21, "@gstin", GSTIN)
                                        AddTextParameter(CMD21, "@gstinsplit", GstinSplit)
                                        CMD21.ExecuteNonQuery()
                                        CheckTB2()
                                        ' IIf sends 0 as the cutter value when CheckBox1 is
                                        ' ticked, and otherwise the outlet's g_cutter1.
                                        If G_KOTMerge = 0 Then PrintKit(BillNumberOne, 0, ServiceTax, IIf(CheckBox1.Checked = True, 0, GiveNull(DR11("g_cutter1"), 0, 0)), 0)
                                    Else
                                        CheckTB2()
                                        If G_KOTMerge = 0 Then PrintKit(BillNumberOne, 0, ServiceTax, IIf(CheckBox1.Checked = True, 0, GiveNull(DR11("g_cutter1"), 0, 0)), 1)
                                    End If
                                End If
                                CN2.Close()
                            End Using
                        Else
                            If G_CloseImmediate = 1 Then
                                Using CN1 As New SqlConnection(CnString)
                                    CN1.Open()
                                    Dim CMD21 As New SqlCommand
                                    CMD21.Connection = CN1
                                    ChargesForOutLet = GetDR("select ppcouponamt ppc,packingchgs from kithist1 where bno=" & BillNumberOne, 0, 1000000)
                                    DR1 = GetDR("select sum((qty*rate)+tax-damt+st1+cess1+sc1+cess21) amt,max(roamt) roamt,sum(scamt) scamt ,max(servicetax) servicetax,max(cess) cess from currentkot where bno = " & BillNumberOne, 0, 1000000)
                                    If PPcls > (DR1("amt") + DR1("roamt") + DR1("scamt") - GiveNull(ChargesForOutLet("ppc"), 0, 0) + GiveNull(ChargesForOutLet("packingchgs"), 0, 0)) Then
                                        TAMT = DR1("amt") + DR1("roamt") + DR1("scamt") - GiveNull(ChargesForOutLet("ppc"), 0, 0) + GiveNull(ChargesForOutLet("packingchgs"), 0, 0)
                                        PPcls = PPcls - TAMT
                                    Else
                                        TAMT = PPcls
                                        PPcls = 0
                                    End If
                                    PartString = TAMT & SpltString
                                    CMD21.CommandText = "exec spkblp '" & Grid1.Rows(iii).Cells("pend_code").Value & "'," & KeyVal & (ComboServiceType.SelectedIndex + 1) & ",''," & BillNumberOne & ",0,'','','',0,0,@gstin,@gstinsplit"
                                    AddTextParameter(CMD21, "@billagainst", BillAgainst)
                                    AddTextParameter(CMD21, "@crno", CrNo)
                                    AddTextParameter(CMD21, "@cardtype", CardType)
                                    AddTextParameter(CMD21, "@gstin", GSTIN)
                                    AddTextParameter(CMD21, "@gstinsplit", GstinSplit)
                                    CMD21.ExecuteNonQuery()
                                    If G_KOTMerge = 0 Then
                                        PrintKit(BillNumberOne, 0, ServiceTax, IIf(CheckBox1.Checked = True, 0, GiveNull(DR11("g_cutter1"), 0, 0)), 0)
                                    Else
                                        ' With G_KOTMerge set, the bills are printed once as a
                                        ' list. str11, such as ,41,42, loses its leading comma to
                                        ' become 41,42. Each of those bills gets the list in
                                        ' strbno, and PrintKit gets the same list.
                                        str11 = Mid(str11, 2)
                                        aa = Split(str11, ",")
                                        For jjj = 0 To UBound(aa)
                                            CMD21.CommandText = "update kithist1 set strbno='" & str11 & "' where bno=" & aa(jjj)
                                            CMD21.ExecuteNonQuery()
                                        Next
                                        PrintKit(str11, 0, ServiceTax, IIf(CheckBox1.Checked = True, 0, GiveNull(DR11("G_cutter1"), 0, 0)), 0)
                                    End If
                                    CN1.Close()
                                End Using
                            Else
                                If G_KOTMerge = 0 Then
                                    PrintKit(BillNumberOne, 0, ServiceTax, IIf(CheckBox1.Checked = True, 0, GiveNull(DR11("g_cutter1"), 0, 0)), 1)
                                Else
                                    str11 = Mid(str11, 2)
                                    aa = Split(str11, ",")
                                    For jjj = 0 To UBound(aa)
                                        Using CN12 As New SqlConnection(CnString)
                                            CN12.Open()
                                            Dim CMD12 As New SqlCommand
                                            CMD12.Connection = CN12
                                            CMD12.CommandText = "update kithist1 set strbno='" & str11 & "' where bno=" & aa(jjj)
                                            CMD12.ExecuteNonQuery()
                                            CN12.Close()
                                        End Using
                                    Next
                                    PrintKit(str11, 0, ServiceTax, IIf(CheckBox1.Checked = True, 0, GiveNull(DR11("g_cutter1"), 0, 0)), 1)
                                End If
                            End If
                        End If
                        ServiceTax = CumAmount
                    End While
                    DR.Close()
                End If
            Next
            CN.Close()
        End Using
        ' Coupon arrays 1 to 9 are reset to two slots, the first a six-slot array. A Length of 2
        ' makes the coupon loop above run 0 To 0, so it covers slot 0 only.
        For PPCCC As Integer = 1 To 9
            ReDim PPC(PPCCC)(1)
            ReDim PPC(PPCCC)(0)(5)
        Next
        ' Pax, the work tables, the part payment and the GSTIN are all cleared before Grid1 is
        ' reloaded for the next bill.
        TBPax.Text = ""
        DROPfile(tmptable)
        DROPfile(tmptableFOOD)
        DROPfile(XXXCoupon)
        Me.Cursor = Cursors.Default
        GroupBox1.Visible = False
        TbnUmber1.Text = 0
        TBGSTIN.Text = ""
        UpdateGrid1()
        TBTableNo.Focus()
    End Sub

    ''' <summary>
    ''' AddWithValue with Nothing leaves the parameter without a value, and the call then fails.
    ''' Nothing is sent as empty text instead.
    ''' </summary>
    Private Shared Sub AddTextParameter(ByVal cmd As SqlCommand, ByVal name As String, ByVal value As String)
        cmd.Parameters.AddWithValue(name, If(value, String.Empty))
    End Sub
End Class
