' Builds a day-by-day rent schedule for one guest at checkout. The stay is read from the guest
' table, then split into billable dates by either a noon-to-noon rule or a calendar-day rule, and
' each date row is priced with a discount and a service charge. ChkOut1by1ORG returns a jagged
' Object array whose rows hold the date (slot 0), rent (1), discount amount (3), service charge
' (15), occupant count (17) and room number (18). The outer array always keeps one empty slot past
' the last row, so every loop stops at GetUpperBound(0) - 1. GRENT periods, when the guest has
' any, override rent, occupants and room per date, and string comparisons in this module ignore
' case.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Partial Module Module4
    ''' <summary>
    ''' WhichForm 0 or 1 takes the checkout time and the method from Frm_Checkout or
    ''' Frm_GrpCheckOut, replacing any CMethod passed in. Any other WhichForm uses Now with the
    ''' passed CMethod. CMethod 0 selects noon-to-noon billing; any other value selects calendar-day
    ''' billing.
    ''' </summary>
    Public Function ChkOut1by1ORG(m_GNo As Object, Optional WhichForm As Short = 0, Optional CMethod As Short = 0)
        ' Starts with row 0 plus a spare slot; each appended row ReDims the outer array to I + 1,
        ' so the spare stays last.
        Dim StrArr(1)() As Object
        Dim m_rentaty As Integer = 1
        ' The grace limits are compared against DateDiff minutes: G_CIT_Excuse for an arrival
        ' before noon, and G_COT_Excuse for a departure past the last billed boundary.
        G_12NoonSTR = RSSETTING.Item("g_12noonstr")
        G_CIT_Excuse = RSSETTING.Item("G_CIT_Excuse")
        G_COT_Excuse = RSSETTING.Item("G_COT_Excuse")
        Dim I, lrno As Integer
        Dim CIDate, CIDateNoon, SaveCIDate, SaveUpTo As Date
        Dim rent, otrate1, otrate2, DiscountP, ServiceCh, OTCharges, FC, IX As Decimal
        Dim NRRent As Decimal
        Dim NonRooms As Integer
        Dim StopCalc, SaveOnlyFirstDayRent As Boolean
        Dim TM, TM1, TM2 As Long
        Dim lttype As Integer
        Dim dr As SqlDataReader
        Dim Cmd As SqlCommand
        Dim ALERT As Short
        Dim Cnt As Integer
        Dim nettr As Decimal
        Dim nettrs As Short
        Using Cn As New SqlConnection(CnString)
            Cn.Open()
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            Cmd.CommandText = "select * from guest where gno = @gno"
            Cmd.Parameters.AddWithValue("@gno", m_GNo)
            dr = Cmd.ExecuteReader
            If dr.Read = True Then
                lrno = dr.Item("rno")
                CIDate = dr.Item("ci_date")
                SaveCIDate = CIDate
                rent = dr.Item("rent")
                DiscountP = dr.Item("discount")
                ServiceCh = dr.Item("sc")
                NonRooms = dr.Item("male") + dr.Item("female")
                m_rentaty = dr.Item("renttype1")
                ' nettrent and nettrentexcludingst are only passed to NettRent, which replaces
                ' rent for each date when lttype is 1.
                lttype = dr.Item("lttype")
                nettr = dr.Item("nettrent")
                nettrs = dr.Item("nettrentexcludingst")
                dr.Close()
                Cmd.CommandText = "select * from room where rno=" & lrno
                dr = Cmd.ExecuteReader
                If dr.Read = True Then
                    NRRent = IIf(NonRooms > 1, dr.Item("rent2"), dr.Item("rent1"))
                End If
            End If
        End Using

        Dim COTDate As Date

        If WhichForm = 0 Then
            COTDate = Frm_Checkout.DateTimePicker1.Value
            CMethod = Frm_Checkout.ComboBox1.SelectedIndex
        ElseIf WhichForm = 1 Then
            COTDate = Frm_GrpCheckOut.DateTimePicker1.Value
            CMethod = Frm_GrpCheckOut.ComboBox1.SelectedIndex
        Else
            COTDate = Now
        End If


        SaveOnlyFirstDayRent = False
        Dim dDate As Date

        If CMethod = 0 Then '//19 Aug 2019
            ' Sets the last billable noon, which is noon of the day before checkout; the strings
            ' convert implicitly to Date.
            dDate = ModuleJALLELIN.FormatDate(DateValue(DateAdd("d", -1, COTDate)), "dd MMM yyyy") & " 12:00:00 PM"
            CIDateNoon = ModuleJALLELIN.FormatDate(DateValue(CIDate), "dd MMM yyyy ") & " 12:00:00 PM"
            ' Gives the minutes from check-in to that day's noon, which is positive only for an
            ' arrival before noon.
            TM = DateDiff("n", CIDate, CIDateNoon)
            otrate1 = GetTariff(m_rentaty, lrno, NonRooms, CIDateNoon, 0)
            I = 0
            Dim FirstDateNotSet As Integer = 0
            StrArr(0) = New Object(19) {}
            StopCalc = False
            SaveUpTo = CIDate
            If TM > 0 Then
                ' An arrival early by at least the grace minutes bills the previous night as row
                ' 0, at G_HalfRent when G_FirstHalf is Y; the noon loop still runs afterwards.
                If TM >= G_CIT_Excuse Then
                    StrArr(I)(0) = Format(CIDate.AddDays(-1), "dd MMM yyyy")
                    If lttype = 1 Then rent = NettRent(nettr, NonRooms, lrno, 0, Format(CIDate.AddDays(-1), "dd MMM yyyy"), ServiceCh, m_rentaty, 1, nettrs)
                    If G_FirstHalf = "Y" Then
                        StrArr(I)(1) = Format(G_HalfRent, "#0.00")
                    Else
                        StrArr(I)(1) = Format(rent, "#0.00")
                    End If
                    StopCalc = True
                    FirstDateNotSet = 1
                Else
                    ' An arrival before noon but within grace, with departure on the same day,
                    ' gives a single row, and the noon loop and the late-checkout check are
                    ' skipped.
                    If DateSerial(Year(CIDate), Month(CIDate), CIDate.Day) = DateSerial(Year(COTDate), Month(COTDate), COTDate.Day) Then
                        If lttype = 1 Then rent = NettRent(nettr, NonRooms, lrno, 0, Format(CIDate, "dd MMM yyyy"), ServiceCh, m_rentaty, 1, nettrs)
                        StrArr(I)(0) = Format(CIDate, "dd MMM yyyy")
                        StrArr(I)(1) = Format(rent, "#0.00")
                        FirstDateNotSet = 1
                        SaveOnlyFirstDayRent = True
                        StopCalc = True
                    End If
                End If
            End If

            If Not SaveOnlyFirstDayRent Then
                CIDate = CIDateNoon
                ' Example with 60 grace minutes each way, arriving 09:00 on day D and leaving
                ' 14:00 on D+2: 180 minutes before noon add a D-1 row, the loop adds D and D+1,
                ' and 120 minutes past noon of D+2 add a D+2 row.
                While CIDate <= dDate
                    If FirstDateNotSet = 1 Then
                        I = I + 1
                        ReDim Preserve StrArr(I + 1)
                        StrArr(I) = New Object(19) {}
                    Else
                        FirstDateNotSet = 1
                    End If

                    If lttype = 1 Then rent = NettRent(nettr, NonRooms, lrno, 0, Format(CIDate, "dd MMM yyyy"), ServiceCh, m_rentaty, 1, nettrs)
                    StrArr(I)(0) = Format(CIDate, "dd MMM yyyy")
                    StrArr(I)(1) = Format(rent, "#0.00")
                    CIDate = DateAdd("h", 24, CIDate)
                    StopCalc = True
                End While
                ' CIDate is now the first noon not yet billed. Minutes past it beyond G_COT_Excuse
                ' add a late-checkout row, at G_HalfRent when G_SecondHalf is Y.
                TM = DateDiff("n", CIDate, COTDate)
                If TM > 0 Then
                    If TM > G_COT_Excuse Then
                        StopCalc = True
                        If FirstDateNotSet = 1 Then
                            I = I + 1
                            ReDim Preserve StrArr(I + 1)
                            ReDim Preserve StrArr(I)(18)
                        Else
                            FirstDateNotSet = 1
                        End If
                        StrArr(I)(0) = Format(CIDate, "dd MMM yyyy")
                        If lttype = 1 Then rent = NettRent(nettr, NonRooms, lrno, 0, Format(CIDate, "dd MMM yyyy"), ServiceCh, m_rentaty, 1, nettrs)
                        If G_SecondHalf = "Y" Then
                            StrArr(I)(1) = Format(G_HalfRent, "#0.00")
                        Else
                            StrArr(I)(1) = Format(rent, "#0.00")
                        End If
                    End If
                End If
            End If
        Else
            I = 0
            Dim FirstDateNotSet As Integer = 0
            StrArr(0) = New Object(19) {}
            StopCalc = False
            CIDateNoon = CIDate
            Dim CODate As Date
            CODate = COTDate
            ' Adds one row per date change and keeps the check-in time of day. Example: arriving
            ' 15:00 on D and leaving 17:00 on D+2 gives rows D and D+1; the remaining 120 minutes
            ' add a D+2 row only if they exceed G_COT_Excuse.
            While DateDiff(DateInterval.Day, CIDate, CODate) > 0
                If FirstDateNotSet = 1 Then
                    I = I + 1
                    ReDim Preserve StrArr(I + 1)
                    ReDim Preserve StrArr(I)(19)
                Else
                    FirstDateNotSet = 1
                End If
                If lttype = 1 Then rent = NettRent(nettr, NonRooms, lrno, 0, Format(CIDate, "dd MMM yyyy"), ServiceCh, m_rentaty, 1, nettrs)
                StrArr(I)(0) = Format(CIDate, "dd MMM yyyy")
                ' Rent is stored here unformatted; the other branches store it as a formatted
                ' string.
                StrArr(I)(1) = rent
                CIDate = DateAdd("h", 24, CIDate)
                StopCalc = True
            End While

            TM = DateDiff("n", CIDate, COTDate)
            If TM > 0 Then 'OT Charges
                If TM > G_COT_Excuse Then
                    StopCalc = True
                    If FirstDateNotSet = 1 Then
                        I = I + 1
                        ReDim Preserve StrArr(I + 1)
                        ReDim Preserve StrArr(I)(19)
                    Else
                        FirstDateNotSet = 1
                    End If
                    StrArr(I)(0) = Format(CIDate, "dd MMM yyyy")
                    If lttype = 1 Then rent = NettRent(nettr, NonRooms, lrno, 0, Format(CIDate, "dd MMM yyyy"), ServiceCh, m_rentaty, 1, nettrs)
                    StrArr(I)(1) = Format(rent, "#0.00")
                End If
            End If
            ' A same-day checkout within grace leaves StopCalc False, so row 0 gets the check-in
            ' date at full rent.
            If Not StopCalc Then
                If lttype = 1 Then rent = NettRent(nettr, NonRooms, lrno, 0, Format(CIDate, "dd MMM yyyy"), ServiceCh, m_rentaty, 1, nettrs)
                StrArr(I)(0) = Format(CIDate, "dd MMM yyyy")
                StrArr(I)(1) = Format(rent, "#0.00")
                FirstDateNotSet = 1
            End If
        End If

        ' This fallback runs when no branch wrote a date, for example a noon-method stay that
        ' starts and ends on one day after that noon and within G_COT_Excuse of it. It adds one
        ' row dated on the checkout day.
        If I = 0 Then
            If GiveNull(StrArr(0)(0), "", 0) = "" Then
                If lttype = 1 Then rent = NettRent(nettr, NonRooms, lrno, 0, Format(CIDate, "dd MMM yyyy"), ServiceCh, m_rentaty, 1, nettrs)
                StrArr(0)(0) = Format(COTDate, "dd MMM yyyy")
                StrArr(0)(1) = Format(rent, "#0.00")
            End If
        End If
        ' Sets the default occupants and room for every data row; matching GRENT periods below
        ' override them.
        For X As Integer = 0 To StrArr.GetUpperBound(0) - 1
            StrArr(X)(17) = NonRooms
            StrArr(X)(18) = lrno
        Next

        Dim m_extrabed As Decimal
        Dim ExBed As Boolean = False
        Using Cn As New SqlConnection(CnString)
            Cn.Open()
            Cmd = New SqlCommand
            Cmd.Connection = Cn
            Cmd.CommandText = "SELECT * FROM GRENT WHERE GNO = @gno"
            Cmd.Parameters.AddWithValue("@gno", m_GNo)
            dr = Cmd.ExecuteReader
            ' The inner pass never reads the outer reader's current row; the outer loop only
            ' establishes that GRENT has a row for the guest, and ExBed carries that fact into the
            ' pricing loop.
            While dr.Read
                ExBed = True
                For X As Integer = 0 To StrArr.GetUpperBound(0) - 1
                    ''3 dec 2017
                    Dim DT, DT1 As Date

                    ' Each row is probed at 12:01 on its date. A date on or before the check-in
                    ' day uses the actual check-in time instead.
                    DT = StrArr(X)(0) & " 12:01:00"

                    DT1 = IIf(DateDiff("D", "1/1/80", DT) <= DateDiff("D", "1/1/80", SaveCIDate), SaveCIDate, DT)
                    'end 3 dec 2017

                    Dim dr1 As SqlDataReader
                    Using Cn1 As New SqlConnection(CnString)
                        Cn1.Open()
                        Dim Cmd1 As New SqlCommand
                        Cmd1.Connection = Cn1
                        ' Looks for the GRENT period whose ci_date to co_date range, compared in
                        ' minutes, contains the probe time. A match replaces the row's rent,
                        ' occupants and room.
                        Cmd1.CommandText = "select * from grent where gno=@gno and  datediff(n,'1/1/90','" & Format(CDate(DT1), "dd MMM yyyy HH:mm:ss") & "') " _
                        & "between datediff(n,'1/1/90',ci_date) and datediff(n,'1/1/90',co_date)"
                        Cmd1.Parameters.AddWithValue("@gno", m_GNo)
                        dr1 = Cmd1.ExecuteReader
                        If dr1.Read Then
                            StrArr(X)(1) = Format(dr1.Item("rent"), "#0.00")
                            StrArr(X)(17) = Format(dr1.Item("male") + dr1.Item("female"), "#0")
                            StrArr(X)(18) = Format(dr1.Item("rno"), "#0")
                        End If

                        ' The first row gets half rent when it is the early arrival's night, the day before
                        ' check-in, and G_FirstHalf is Y.
                        If DateDiff(DateInterval.Day, CDate(StrArr(X)(0)), SaveCIDate) = 1 And G_FirstHalf = "Y" And X = 0 Then StrArr(X)(1) = G_HalfRent

                        ' The last data row gets half rent when it is dated on the checkout day
                        ' and G_SecondHalf is Y. Both half-rent checks run after the GRENT
                        ' override, so they win over it.
                        If DateDiff(DateInterval.Day, CDate(StrArr(X)(0)), COTDate) = 0 And G_SecondHalf = "Y" And X = StrArr.GetUpperBound(0) - 1 Then StrArr(X)(1) = G_HalfRent
                    End Using
                Next
            End While


            For X As Integer = 0 To StrArr.GetUpperBound(0) - 1
                Dim DT, DT1 As Date

                DT = StrArr(X)(0) & " 12:01:00"

                DT1 = IIf(DateDiff("D", "1/1/80", DT) <= DateDiff("D", "1/1/80", SaveCIDate), SaveCIDate, DT)
                ' Gets the standard tariff at the probe time; it matters only in the long-term
                ' tariff rule below.
                otrate1 = GetTariff(m_rentaty, lrno, NonRooms, DT1, 0)

                If ExBed = True Then
                    Using Cn1 As New SqlConnection(CnString)
                        Cn1.Open()
                        Dim dr1 As SqlDataReader
                        ' Repeats the period lookup at second precision. A match replaces
                        ' discount, rent, occupants and room, and those values carry over to later
                        ' rows that find no period.
                        Dim Cmd1 As New SqlCommand("select * from grent where gno=@gno and  datediff(s,'1/1/90','" & Format(DT1, "dd MMM yyyy HH:mm:ss") & "') " _
                        & "between datediff(s,'1/1/90',ci_date) and datediff(s,'1/1/90',co_date)", Cn1)
                        Cmd1.Parameters.AddWithValue("@gno", m_GNo)
                        dr1 = Cmd1.ExecuteReader()
                        If dr1.Read Then
                            DiscountP = dr1.Item("discount")
                            rent = dr1.Item("rent")
                            NonRooms = dr1.Item("male") + dr1.Item("female")
                            lrno = dr1.Item("rno")
                        End If
                        dr1.Close()

                        otrate1 = GetTariff(m_rentaty, lrno, NonRooms, DT1, 0)
                    End Using
                End If

                Dim ron As Decimal = IIf(StrArr(X)(1) = 0, 0, StrArr(X)(1))
                Dim dp As Decimal = GiveNull(DiscountP, 0, 0)
                ' Sets the discount amount from the row's rent string and the discount percent;
                ' for example, 2000.00 at 10 gives 200.00.
                StrArr(X)(3) = Format(ron * dp / 100, "#0.00")


                Dim SCH As Decimal = GiveNull(ServiceCh, 0, 0)

                StrArr(X)(15) = 0
                If G_SC_LTRULES = True Then
                    Using Cn2 As New SqlConnection(CnString)
                        Cn2.Open()
                        Dim Cmd2 As New SqlCommand
                        Cmd2.Connection = Cn2
                        Cmd2.CommandText = "select ltontariff from ltontariff where datediff(d,'1/1/90','" & Format(DT, "dd MMM yyyy") & "') between datediff(d,'1/1/90',sdt) and datediff(d,'1/1/90',edt)"
                        Dim rt As SqlDataReader
                        rt = Cmd2.ExecuteReader
                        Dim LTONTARIFF As Boolean
                        If rt.Read Then
                            LTONTARIFF = rt.Item("ltontariff") = "Y"
                        Else
                            LTONTARIFF = False
                        End If
                        ' Under LT rules the service-charge base is the guest or period rent, not
                        ' the row's possibly halved amount. If a ltontariff period covering the
                        ' date is marked Y, the higher of the tariff and that rent is used
                        ' instead.
                        ron = IIf(LTONTARIFF, IIf(otrate1 > rent, otrate1, rent), rent)
                    End Using
                Else
                    ron = IIf(Val(StrArr(X)(1)) = 0, 0, StrArr(X)(1))
                End If

                ' Example: a base of 2000.00, a discount of 200.00 and a service charge of 10 give
                ' 180.00 when G_SC_AFTERDISC is True, and 200.00 otherwise.
                If G_SC_AFTERDISC = True Then ron = ron - StrArr(X)(3)
                StrArr(X)(15) = Format(ron * SCH / 100, "#0.00")
            Next
        End Using
        ' Rows 0 to GetUpperBound(0) - 1 hold data; the last outer slot is Nothing.
        Return StrArr
    End Function

    ''' <summary>
    ''' A nonzero m_extrabed is returned unchanged. Otherwise the first query only tests whether
    ''' extrabed has a nonzero amount for the guest on DT's calendar day, and the second reads that
    ''' amt. With no match, the zero passed in is returned.
    ''' </summary>
    Public Function FindExbed(ByVal mGNO As Integer, ByVal m_extrabed As Decimal, ByVal DT As Date) As Decimal
        If m_extrabed <> 0 Then
            Return m_extrabed
        Else
            Dim RS = GetDR("if exists (select * from extrabed where gno=" & mGNO & " and datediff(d,'" & Format(DT, "dd MMM yyyy") & "',txndt) = 0 and amt<>0) select cnt=1 else select cnt=0 ", 0, 1000000)
            If RS("CNT") = 1 Then
                Dim RS2 = GetDR("select * from extrabed where gno=" & mGNO & " and datediff(d,'" & Format(DT, "dd MMM yyyy") & "',txndt) = 0 and amt<>0", 0, 1000000)
                Return RS2("amt")
            Else
                Return m_extrabed 'change 24 jul 2019
            End If
        End If
    End Function
End Module
