' Builds a per-room rent breakdown for the date in DateTimePicker1 by recreating the M_TempFG
' table from DUMMYRENT and inserting one row for each in-house guest of an occupied room. Both
' routines walk rooms with a nonzero gno and load the guest. They test whether the guest is in
' house on that date. They then take rent and discount from the guest or from an overriding grent
' row, and derive the discount amount, st, service charge, lt and other charges from sttable,
' ltontariff, tariff lookups and the spltp procedure. Option Compare Text makes string tests such
' as the "Y" flag checks case-insensitive.
Option Compare Text

Partial Public Class Frm_MIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Older variant that works on one connection with a reused parameterised command, and inserts
    ''' rows only for in-house guests whose rent is nonzero.
    ''' </summary>
    Sub FillGrid1_Old()

        Dim Rno As Integer, PNo As Integer, BF As Decimal = 0, Bal As Decimal
        Dim Txndt As String = FormatDate(DateTimePicker1.Value, "dd MMM yyyy"), Chgs As Decimal
        Dim Da As SqlClient.SqlDataAdapter
        Dim Tmp As Decimal
        Dim Dr1, dr2, dr4 As DataRow
        Dim Rent As Decimal, otherchgs As Decimal, DaysRent, DaysChgs As Decimal, NetRent As Decimal
        Dim DR3 As DataRow
        Dim Rent1, Disc, TR As Decimal
        Dim GSTAmt As Decimal
        Dim TR1 As Decimal
        Dim Sta, SC, Remainder, Discount As Decimal
        Dim ST, STNS As Decimal
        Dim RT1, TRNS, LTAMT, LTRNS As Decimal
        Dim AdvanceAdjusted As Decimal
        Dim M As Integer
        Dim Beds As Integer
        Dim NoDays As Integer
        Dim RentTo As Integer
        ' Drops any earlier M_TempFG so the SELECT INTO below can recreate it, since SELECT INTO
        ' fails when the target table already exists.
        DROPfile(M_TempFG)
        Using Cn As New SqlClient.SqlConnection(CnString)
            Cn.Open()
            SQL = "SELECT * INTO " + M_TempFG + " FROM DUMMYRENT"
            Da = New SqlClient.SqlDataAdapter
            Dim CMD As New SqlClient.SqlCommand(SQL, Cn)
            CMD.ExecuteNonQuery()
            ' The adapter runs whatever CMD holds at Fill time, so each later change of
            ' CommandText and Parameters redirects the next Fill.
            Da.SelectCommand = CMD
            CMD.CommandText = "select * from room where gno<>0"
            ' Fill appends to an existing table, so the cached rows are cleared first; the same
            ' step precedes fg2, fg3 and fg4.
            If DS.Tables.Contains("fg1") Then DS.Tables("fg1").Clear()
            Da.Fill(DS, "fg1")
            For i As Integer = 0 To DS.Tables("fg1").Rows.Count - 1
                Rno = DS.Tables("fg1").Rows(i)("rno")
                CMD.CommandText = "select * from guest where gno=@GNo"
                CMD.Parameters.Clear()
                CMD.Parameters.AddWithValue("@GNo", DS.Tables("fg1").Rows(i)("gno"))
                If DS.Tables.Contains("fg2") Then DS.Tables("fg2").Clear()
                Da.Fill(DS, "fg2")
                ' Despite the name, this is minutes from 1 Jan 2000 to the picked date and time,
                ' compared against check-in and check-out on the same minute scale.
                NoDays = DateDiff(DateInterval.Minute, DateSerial(2000, 1, 1), DateTimePicker1.Value)

                ' The guest counts only if the picked moment lies between check-in and check-out
                ' inclusive; co_date goes through GiveNull with Now as the alternative value.
                If NoDays >= DateDiff(DateInterval.Minute, #1/1/2000#, DS.Tables("fg2").Rows(0)("ci_date")) And NoDays <= DateDiff(DateInterval.Minute, #1/1/2000#, GiveNull(DS.Tables("fg2").Rows(0)("co_date"), Now, 0)) Then
                    Rent1 = DS.Tables("fg2").Rows(0)("rent")
                    Discount = DS.Tables("fg2").Rows(0)("discount")


                    SC = DS.Tables("fg2").Rows(0)("sc")
                    ' Beds is male plus female, forced to 1 when both are zero so the tariff and
                    ' lt lookups get at least one bed.
                    Beds = DS.Tables("fg2").Rows(0)("male") + DS.Tables("fg2").Rows(0)("female")
                    RentTo = DS.Tables("fg2").Rows(0)("renttype1")
                    If Beds = 0 Then Beds = 1


                    ' A grent row whose period covers the picked moment replaces the guest's rent
                    ' and discount.
                    CMD.CommandText = "select * from grent where gno=@GNo" &
                    " and  datediff(n,'1/1/90',@TxnTime) between datediff(n,'1/1/90',ci_date) and datediff(n,'1/1/90',co_date)"
                    CMD.Parameters.Clear()
                    CMD.Parameters.AddWithValue("@GNo", DS.Tables("fg2").Rows(0)("gno"))
                    CMD.Parameters.AddWithValue("@TxnTime", FormatDate(DateTimePicker1.Value, "dd MMM yyyy HH:mm:ss"))
                    If DS.Tables.Contains("fg3") Then DS.Tables("fg3").Clear()
                    Da.Fill(DS, "fg3")
                    If DS.Tables("fg3").Rows.Count > 0 Then
                        Rent1 = DS.Tables("fg3").Rows(0)("rent")
                        Discount = DS.Tables("fg3").Rows(0)("discount")


                    End If
                    LTRNS = 0
                    DaysChgs = 0

                    If Rent1 <> 0 Then
                        If Discount <> 0 Then
                            ' Discount is a percentage: rent 2000 with discount 10 gives a
                            ' discount amount of 200.
                            DaysChgs = (Rent1 * Discount) / 100
                        End If
                        TRNS = GetTariff(RentTo, Rno, Beds, CDate(Txndt), 0)
                        ' When the sttable period for the date has OnTariff Y, st is based on the
                        ' tariff from GetTariff instead of the discounted rent.
                        DR3 = GetDR("select * from sttable where '" & Txndt & "' between sdt and edt", 0, 1000000)
                        If Not IsNothing(DR3) AndAlso DR3("OnTariff") = "Y" Then
                            TR = TRNS
                        Else
                            TR = Rent1 - DaysChgs
                        End If

                        ' The slab row is chosen by TR falling between samt and eamt within the
                        ' date range; TR and Txndt are spliced into the SQL text.
                        dr4 = GetDR("select * from sttable where " & TR & " between samt and eamt and '" & Txndt & "' between sdt and edt", 0, 1000000)
                        Tmp = 0
                        If IsNothing(dr4) Then
                            Tmp = 0
                        Else
                            If dr4("discount") <> 0 Then
                                ' With a slab discount the rate is first cut to that percentage
                                ' and cess is then added on the result: rate 12, discount 50, cess
                                ' 10 gives 6.6.
                                Tmp = dr4("Rate") * (dr4("discount") / 100) + ((dr4("Rate") * (dr4("discount") / 100)) * dr4("cess")) / 100
                            Else
                                ' Without a slab discount, rate 12 and cess 10 give 13.2; when no
                                ' slab matches, Tmp stays 0 and no st is charged.
                                Tmp = dr4("Rate") + ((dr4("Rate") * dr4("cess")) / 100)
                            End If
                        End If

                        DaysRent = 0
                        If Tmp <> 0 Then
                            ' St amount is a percentage of TR: TR 1800 at an effective rate of 12
                            ' gives 216.
                            DaysRent = (TR * Tmp) / 100
                        End If
                        If SC <> 0 Then
                            ' SC changes here from the guest's percentage to an amount on the
                            ' undiscounted rent; it is reread from the guest row for each room.
                            SC = (Rent1 * SC) / 100
                        End If

                        ' ltds
                        dr2 = GetDR("select ltontariff from ltontariff where datediff(d,'1/1/90','" & Txndt & "') between datediff(d,'1/1/90',sdt) and datediff(d,'1/1/90',edt)", 0, 1000000)
                        ' When lt is on tariff, the lt base is the larger of tariff and rent, so
                        ' tariff 2500 and rent 2000 give 2500; otherwise it is rent alone.
                        TR1 = IIf(Not IsNothing(dr2) AndAlso dr2("ltontariff") = "Y", IIf(TRNS > Rent1, TRNS, Rent1), Rent1)
                        ' A g_disc_ltrules setting of 0 takes the discount amount off before lt is
                        ' computed.
                        If RSSETTING("g_disc_ltrules") = 0 Then
                            LTAMT = TR1 - DaysChgs
                        Else
                            LTAMT = TR1
                        End If

                        ' spltp returns the lt amount through its output parameter, and the
                        ' trailing SELECT exposes it as column ltamt for Da.Fill; when no row
                        ' comes back, LTRNS stays 0.
                        CMD.CommandText = "declare @ltamt money exec spltp @LTBase,@TxnDate,@LTAMT OUT,1,@RNo,@TR1,@Beds,@DaysChgs,@RentType SELECT LTAMT=@LTAMT"
                        CMD.Parameters.Clear()
                        CMD.Parameters.AddWithValue("@LTBase", LTAMT)
                        CMD.Parameters.AddWithValue("@TxnDate", FormatDate(DateTimePicker1.Value, "dd MMM yyyy"))
                        CMD.Parameters.AddWithValue("@RNo", Rno)
                        CMD.Parameters.AddWithValue("@Beds", Beds)
                        CMD.Parameters.AddWithValue("@DaysChgs", DaysChgs)
                        CMD.Parameters.AddWithValue("@TR1", TR1)
                        CMD.Parameters.AddWithValue("@RentType", RentTo)
                        If DS.Tables.Contains("fg4") Then DS.Tables("fg4").Clear()
                        Da.Fill(DS, "fg4")
                        If DS.Tables("fg4").Rows.Count > 0 Then
                            LTRNS = DS.Tables("fg4").Rows(0)("ltamt")
                        End If
                        STNS = 0
                        ' For lttype 2, nettrent is an inclusive total, and whatever rent, st and
                        ' lt leave over is stored as other charges: 2500 less 2000, 240 and 100
                        ' leaves 160.
                        If DS.Tables("fg2").Rows(0)("lttype") = 2 Then STNS = DS.Tables("fg2").Rows(0)("nettrent") - (Rent1 + DaysRent + LTRNS)
                        ' CMD is reused for the insert; the discount column gets the computed
                        ' amount, not the percentage, and cess is fixed at 0.
                        CMD.CommandText = "insert into " + M_TempFG + " (txndt,rent,otherchgs,discount,RNO,lt,sc,st,cess) values (@TxnDate,@Rent,@OtherChgs,@Discount,@RNo,@LT,@SC,@ST,0)"
                        CMD.Parameters.Clear()
                        CMD.Parameters.AddWithValue("@TxnDate", FormatDate(DateTimePicker1.Value, "dd MMM yyyy"))
                        CMD.Parameters.AddWithValue("@Rent", Rent1)
                        CMD.Parameters.AddWithValue("@OtherChgs", STNS)
                        CMD.Parameters.AddWithValue("@Discount", DaysChgs)
                        CMD.Parameters.AddWithValue("@RNo", Rno)
                        CMD.Parameters.AddWithValue("@LT", LTRNS)
                        CMD.Parameters.AddWithValue("@SC", Val(SC))
                        CMD.Parameters.AddWithValue("@ST", DaysRent)
                        CMD.ExecuteNonQuery()
                    End If


                End If
            Next
            Cn.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Current variant. It computes the same breakdown through the ExecuteSQL, ExecuteSQLDs and
    ''' GetDR helpers using built SQL strings, and inserts a row for every in-house guest, with zero
    ''' amounts when rent is 0.
    ''' </summary>
    Sub fillgrid1()
        Dim Rno As Integer, PNo As Integer, BF As Decimal = 0, Bal As Decimal
        Dim Txndt As String = FormatDate(DateTimePicker1.Value, "dd MMM yyyy"), Chgs As Decimal
        Dim Da As SqlClient.SqlDataAdapter
        Dim Tmp As Decimal
        Dim Dr1, dr2, dr4 As DataRow
        Dim Rent As Decimal, otherchgs As Decimal, DaysRent, DaysChgs As Decimal, NetRent As Decimal
        Dim DR3 As DataRow
        Dim Rent1, Disc, TR As Decimal
        Dim GSTAmt As Decimal
        Dim TR1 As Decimal
        Dim Sta, SC, Remainder, Discount As Decimal
        Dim ST, STNS As Decimal
        Dim RT1, TRNS, LTAMT, LTRNS As Decimal
        Dim AdvanceAdjusted As Decimal
        Dim M As Integer
        Dim Beds As Integer
        Dim NoDays As Integer
        Dim RentTo As Integer
        Dim CONTINUOUSSTAY As Integer
        Dim Dr5, DR6, DRLT As DataRow
        Dim ontariff As Boolean

        Dim LTOnly As Decimal
        DROPfile(M_TempFG)
        ' Recreates M_TempFG after the drop, then loads all occupied rooms into the DS table rs.
        ExecuteSQL("SELECT * INTO " + M_TempFG + " FROM DUMMYRENT", 0, 999999999, "org")
        ExecuteSQLDs(DS, "select * from room where gno <>0", "rs", 10000000, 0, "org")
        For i As Integer = 0 To DS.Tables("rs").Rows.Count - 1
            Dr1 = DS.Tables("rs").Rows(i)
            Rno = Dr1("rno")
            If Rno = 111 Then Rno = 111
            dr2 = GetDR("select * from guest where gno=" & Dr1("GNo"), 0, 1000000)
            ' Minutes from 1 Jan 2000 to midnight at the start of the picked day; the picker's
            ' time part is dropped.
            NoDays = DateDiff("n", #1/1/2000#, DateSerial(Year(DateTimePicker1.Value), Month(DateTimePicker1.Value), DateTimePicker1.Value.Day))
            If DateDiff("d", DateTimePicker1.Value, Now) <> 0 Then NoDays = NoDays
            ' In house means checked in on or before the picked day and still present at noon plus
            ' G_COT_Excuse minutes. For 5 Mar with a grace of 30, a 12:00 checkout is skipped and
            ' a 13:00 one is counted.
            If DateDiff("d", DateTimePicker1.Value, dr2("ci_date")) <= 0 And NoDays + 12 * 60 + G_COT_Excuse <= DateDiff("n", #1/1/2000#, GiveNull(dr2("co_date"), Now, 0)) Then
                Txndt = FormatDate(DateTimePicker1.Value, "dd MMM yyyy")
                Rent1 = dr2("Rent")
                Discount = dr2("discount")


                Beds = dr2("male") + dr2("female")
                If Beds = 0 Then Beds = 1
                ' For lt type 1, Rent1 is derived from the guest's nett rent by NettRent, with ST
                ' also passed in; a matching grent row found next still replaces it.
                If dr2("Lttype") = 1 Then Rent1 = NettRent(dr2("NettRent"), Beds, Rno, 0, Txndt, ST, dr2("rentType1"), 1, dr2("nettrentexcludingst"))
                ' The grent period test uses Txndt formatted with a time part, on a minute scale
                ' counted from 1 Jan 1990.
                SQL = "select * from grent where gno=" & dr2("GNo") & " and  datediff(n,'1/1/90','" & FormatDate(Txndt, "dd MMM yyyy HH:mm:ss") & "') between datediff(n,'1/1/90',ci_date) and datediff(n,'1/1/90',co_date)"
                dr4 = GetDR(SQL, 1, 1000000)
                If Not IsNothing(dr4) Then
                    Rent1 = dr4("Rent")
                    Discount = dr4("discount")
                End If

                ' Amounts are reset for each guest so a guest with zero rent is stored with zeros
                ' rather than the previous room's values.
                LTRNS = 0
                DaysChgs = 0
                SC = 0
                DaysRent = 0
                Dr5 = GetDR("select * from room where rno=" & Rno, 0, 1000000)

                TRNS = GetTariff(dr2("renttype1"), Rno, Beds, Txndt, 0)
                If Rent1 <> 0 Then
                    ' The percentage is read from the guest row, so a grent discount loaded into
                    ' Discount does not change this amount.
                    If dr2("discount") <> 0 Then

                        DaysChgs = Rent1 * dr2("discount") / 100
                    End If
                    TR = Rent1 - DaysChgs
                    Dim DRST As DataRow
                    ' Only the first sttable row whose date range contains the picked day decides
                    ' whether st is charged on tariff.
                    DRST = GetDR("select top 1 ontariff from sttable where (datediff(d,'1/1/90','" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "') between datediff(d,'1/1/90',sdt) and datediff(d,'1/1/90',edt))", 0, 1000000)

                    If Not IsNothing(DRST) AndAlso DRST("ontariff") = "Y" Then
                        TR = TRNS
                    End If
                    ' The first two elements returned by GetStRate are summed as a percentage
                    ' rate: TR 1500 at 12 gives st 180.
                    RT1 = GetStRate(TR, Txndt)(0) + GetStRate(TR, Txndt)(1)
                    DaysRent = 0
                    If RT1 <> 0 Then
                        DaysRent = (TR * RT1) / 100
                    End If
                    SC = 0
                    If dr2("sc") <> 0 Then

                        Dim rntr As Decimal
                        rntr = 0
                        ' The service-charge base follows the lt on-tariff rule when G_SC_LTRULES
                        ' is set, and G_SC_AFTERDISC removes the discount amount. Rent 2000,
                        ' tariff 2500 on tariff, discount 200 and sc 10 give 230.
                        If G_SC_LTRULES Then
                            DR6 = GetDR("select ltontariff from ltontariff where datediff(d,'1/1/90','" & Txndt & "') between datediff(d,'1/1/90',sdt) and datediff(d,'1/1/90',edt)", 0, 1000000)
                            If Not IsNothing(DR6) Then
                                ontariff = DR6("ltontariff") = "Y"
                            Else
                                ontariff = False
                            End If

                            rntr = IIf(ontariff, IIf(TRNS > Rent1, TRNS, Rent1), Rent1)
                        Else
                            rntr = Rent1
                        End If
                        If G_SC_AFTERDISC Then
                            rntr = rntr - DaysChgs
                        End If
                        SC = (rntr * dr2("sc")) / 100
                    End If

                    ' ltds

                    DR6 = GetDR("select ltontariff from ltontariff where datediff(d,'1/1/90','" & Txndt & "') between datediff(d,'1/1/90',sdt) and datediff(d,'1/1/90',edt)", 0, 1000000)
                    ' Same lt base rule as in the older variant, queried again from ltontariff.
                    TR1 = IIf(Not IsNothing(DR6) AndAlso DR6("ltontariff") = "Y", IIf(TRNS > Rent1, TRNS, Rent1), Rent1)
                    If RSSETTING("g_disc_ltrules") = 0 Then
                        LTAMT = TR1 - DaysChgs
                    Else
                        LTAMT = TR1
                    End If
                    ' Calls spltp with the amounts spliced into the SQL text; GiveNull turns a
                    ' null ltamt into 0.
                    DRLT = GetDR("declare @ltamt money exec spltp " & LTAMT & ",'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "',@LTAMT OUT,1," & dr2("rno") & "," & TR1 & "," & Beds & "," & DaysChgs & "," & dr2("renttype1") & " SELECT LTAMT=@LTAMT", 1, 1000000)

                    If Not IsNothing(DRLT) Then
                        LTRNS = GiveNull(DRLT("ltamt"), 0, 0)
                    End If
                End If
                If Rno = 101 Then Rno = 101
                STNS = 0
                ' For lt type 2, other charges are what remains of the inclusive nett rent after
                ' rent, st and lt.
                If dr2("LtType") = 2 Then
                    Rno = Rno
                    STNS = dr2("NettRent") - (Rent1 + DaysRent + LTRNS)

                End If

                ' The insert also runs when Rent1 is 0, carrying the zeros set above; rno is taken
                ' from the guest row.
                SQL = "insert into " + M_TempFG + " (txndt,rent,otherchgs,discount,RNO,lt,SC,st,cess) values ('" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "'," & Rent1 & "," & STNS & "," & DaysChgs & "," & dr2("rno") & "," & LTRNS & "," & SC & "," & DaysRent & ",0)"
                ExecuteSQL(SQL, 0, 999999999, "org")
            End If
        Next
    End Sub
End Class
