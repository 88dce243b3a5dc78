' Builds the day-by-day checkout bill for one guest number as a jagged array, one 27-slot row per
' charged day. It reads the guest and room records, takes the checkout time from a form, the clock
' or a due date, and then fills rows in one of two modes: noon-to-noon (with early check-in and
' late checkout handling) or check-in-time to check-in-time. It then applies room changes recorded
' in GRENT, and finally works out the discount and service charge for every row. Row slots used
' are 0 date, 1 rent, 2 extra bed, 4 food, 7 discount, 15 service charge, 17 pax and 18 room
' number. With Option Compare Text, the "Y" flag tests are case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Module Module4


    ''' <summary>
    ''' Returns m_arr as Object, and the outer array always keeps one empty slot after the last
    ''' filled row, so every pass over rows runs from 0 to GetUpperBound(0) - 1. WhichForm chooses
    ''' where the checkout time comes from. CMethod is used as the billing mode only when WhichForm
    ''' is 2 or above.
    ''' </summary>
    Function ChkOut1by1(ByVal m_GNo As Object, Optional ByVal WhichForm As Short = 0, Optional ByVal CMethod As Short = 0)
        '0 for Frm_Checkoutdat
        '1 for Frm_GroupChkout
        '2 for Group
        Dim m_CITime As String = "12:01:00"


        Dim m_FMDiff As Long
        Dim DateCI As Date
        Dim m_room, m_rent, m_pax As Integer
        Dim CotoSettingFM As Short
        Dim m_Prod As Double
        Dim r_food As Decimal
        Dim r_exbed As Decimal

        Dim m_firsthalf As Boolean
        Dim m_DiffCoCi As Long
        Dim COTime As Date, CITime As Date
        Dim CODate As Date, CIDate As Date
        Dim CRate As Decimal
        Dim CoRent As Decimal
        Dim r_disc As Decimal


        Dim rnotype As Integer
        Dim m_ltrnetrent As Decimal
        Dim CDay As Integer, TCol As Integer, IsGroup As Boolean
        Dim C_Date As Date, IsSecondHalf As Boolean
        Dim LoopCOTime As Date
        Dim m_FoundGrrent As Boolean, tempci As Date, tempci2 As Date
        Dim ExRent As Decimal, ExPax, ExDisc
        Dim rectAdv As Decimal
        Dim IsltDisc As Boolean
        Dim ltdiff As TimeSpan
        Dim LoopIndex As Integer
        Dim nextOnePax As Integer

        Dim m_arr(1)() As Object
        Dim N As Integer = 1
        Dim m_Advance As Decimal
        Dim rs1 As DataRow

        ' ErrorNo is raised step by step as a progress marker, so the message box in the Catch
        ' shows how far the calculation got before it failed.
        Dim ErrorNo As Integer = 0
        Dim ErrorSTR As String = "Error in Checkout Calculation"

        G_12NoonSTR = RSSETTING("g_12noonstr")
        G_CIT_Excuse = RSSETTING("G_CIT_Excuse")
        G_COT_Excuse = RSSETTING("G_COT_Excuse")


        ' Derives the time used for each day's GRENT lookup by putting "1" in the fifth character
        ' of the noon setting. For example, a setting of 12:00:00 gives 12:01:00, one minute past
        ' noon.
        m_CITime = Mid(G_12NoonSTR, 1, 4) & "1" & Mid(G_12NoonSTR, 6, 6)

        Try

            '++++++++++++++++++++++++++++++++++++++++++++++++++
            '   Searching Checkin Details
            '   Pax Number
            '       Only 1 pax                  r_rent%       r_rno%       r_rent%    r_ci_date%
            '       More than 1                 r_rent%+      r_rno%       r_rent%    r_ci_date%
            '++++++++++++++++++++++++++++++++++++++++++++++++++



            Dim cnt As New SqlConnection(ModuleJALLELIN.CnString)
            Dim cmd As SqlClient.SqlCommand
            Dim Rs As SqlClient.SqlDataReader
            Dim r_rnoA As String
            Dim rno As Integer
            Dim CI_Date As Date, RentingType As Integer
            Dim Cotime2 As Date
            Dim GrpDesiredCoTime As Date
            Dim m_male As Integer, m_female As Integer
            Dim m_lt As Integer
            Dim m_NettRentExST As Short
            Dim r_Prod As Decimal
            ' The inner Finally disposes the connection even if a column read fails, and the
            ' failure still reaches the outer Catch.
            Try
                cnt.Open()
                cmd = New SqlClient.SqlCommand
                cmd.Connection = cnt
                cmd.CommandText = "select room.rnoa,guest.* from guest  join room on guest.rno=room.rno where guest.gno = @gno"
                cmd.Parameters.AddWithValue("@gno", m_GNo)
                Rs = cmd.ExecuteReader

                ' Only the first matching guest row is used. If there is none, every guest value
                ' keeps its default of zero or the minimum date.
                If Rs.Read Then
                    r_rnoA = Rs.Item("rnoa")
                    rno = Rs.Item("rno")
                    CI_Date = Rs.Item("ci_date")
                    Cotime2 = CI_Date
                    GrpDesiredCoTime = CI_Date
                    CRate = Rs.Item("rent")
                    r_food = Rs.Item("FOOD")
                    r_exbed = Rs.Item("EXTRABED")
                    r_disc = Rs.Item("discount")
                    rectAdv = Rs.Item("sc")
                    m_pax = Rs.Item("male") + Rs.Item("female")
                    N = Rs.Item("renttype1")
                    m_lt = Rs.Item("lttype")
                    m_ltrnetrent = Rs.Item("nettrent")
                    m_NettRentExST = Rs.Item("nettrentexcludingst")
                    Rs.Close()
                    cmd.CommandText = "select * from room where rno=" & rno
                    Rs = cmd.ExecuteReader
                    If Rs.Read Then
                        ' Chooses the room's rent2 column for more than one person and rent1
                        ' otherwise.
                        CoRent = IIf(m_pax > 1, Rs.Item("rent2"), Rs.Item("rent1"))
                    End If
                End If
            Finally
                If cnt IsNot Nothing Then
                    cnt.Dispose()
                End If
            End Try



            ' Reads drent and DSET from the room row carrying this guest number. drent becomes the
            ' later-day rate and DSET becomes RentingType, which decides whether rent is
            ' multiplied by pax.
            rs1 = GetDR("select * from room where gno=" & m_GNo, 0, 1000000)
            r_Prod = rs1.Item("drent")
            RentingType = rs1.Item("DSET")


            '++++++++++++++++++++++++++++++++++++++++++++++++++
            '   CoTime
            '   Individual CO Rent
            '++++++++++++++++++++++++++++++++++++++++++++++++++

            'Figure out CoTime
            '0- Desired time          +
            '1- Current Time check    +

            If WhichForm = 0 Then
                With Frm_Checkout

                    COTime = .DateTimePicker1.Value
                    CotoSettingFM = .ComboBox1.SelectedIndex

                End With
            ElseIf WhichForm = 1 Then
                With Frm_GrpCheckOut
                    COTime = .DateTimePicker1.Value
                    CotoSettingFM = .ComboBox1.SelectedIndex
                End With
            ElseIf WhichForm = 2 Then
                ' For WhichForm 2 the current moment is the checkout time. Any other value outside
                ' 0 to 2 uses CODateGuestDue2.
                COTime = Now
                CotoSettingFM = CMethod


            Else
                COTime = CODateGuestDue2
                CotoSettingFM = CMethod
            End If

            m_firsthalf = False
            ErrorNo = 1

            ' Mode 0 bills noon-to-noon days. Any other mode bills whole days counted from the
            ' actual check-in time.
            If CotoSettingFM = 0 Then
                '++++++++++++++++++++++++++++++++++++++++++++++++++
                '   Departure TimeSetting - System Converted Checkins @12Noon
                '++++++++++++++++++++++++++++++++++++++++++++++++++

                LoopCOTime = FormatDate(DateValue(CStr(DateAdd("d", -1, COTime))), "dd MMM yyyy") & " " & G_12NoonSTR

                ' Noon on the check-in day, written through a formatted string and converted back
                ' to a Date.
                CITime = FormatDate(DateValue(CStr(CI_Date)), "dd MMM yyyy ") & " " & G_12NoonSTR

                ' Minutes from check-in to that day's noon. The value is positive only when the
                ' guest arrived before noon.
                m_FMDiff = DateDiff("n", CI_Date, CITime)

                ExRent = GetTariff(N, rno, m_pax, CITime, 0)

                LoopIndex = 0
                nextOnePax = 0

                ErrorNo = 2

                ReDim m_arr(0)(26)
                m_firsthalf = False
                CODate = CI_Date
                Dim ci_to_co As TimeSpan = CI_Date.TimeOfDay
                If m_FMDiff > 0 Then
                    ' An arrival at least G_CIT_Excuse minutes before noon is charged for the
                    ' previous day. For example, with a noon setting of 12:00:00, arriving at
                    ' 09:00 gives 180 minutes, and with an excuse of 60 a row dated the day before
                    ' is added.
                    If m_FMDiff >= G_CIT_Excuse Then
                        ErrorNo = 3
                        'first day room rate
                        m_arr(LoopIndex)(0) = Format(CI_Date.AddDays(-1), "dd MMM yyyy")
                        If m_lt = 1 Then
                            CRate = NettRent(m_ltrnetrent, m_pax, rno, 0, Format(CI_Date.AddDays(-1), "dd MMM yyyy"), rectAdv, N, 1, m_NettRentExST)
                        End If
                        ' When first-half billing is on, the early day is charged G_HalfRent with
                        ' half the extra bed and half the food. Otherwise it is charged the full
                        ' rate.
                        If G_FirstHalf = "Y" Then
                            m_arr(LoopIndex)(1) = Format(G_HalfRent, "#0.00")
                            m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date.AddDays(-1)) / 2, "#0.00")
                            m_arr(LoopIndex)(4) = Format(r_food / 2, "#0.00")

                        Else
                            ' Only RentingType 2 multiplies the rate by pax here.
                            m_arr(LoopIndex)(1) = Format(IIf(RentingType = 2, (m_pax * CRate), CRate), "#0.00")
                            m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date.AddDays(-1)), "#0.00")
                            m_arr(LoopIndex)(4) = Format(r_food, "#0.00")
                        End If

                        ' m_firsthalf records that a row has been written, and nextOnePax = 1
                        ' makes the next row go into a new slot instead of overwriting row 0.
                        m_firsthalf = True
                        nextOnePax = 1
                    Else
                        ' A pre-noon arrival inside the excuse window that also checks out on the
                        ' same calendar day gets a single row. IsGroup then skips the day loop and
                        ' the last-day step.
                        If DateSerial(Year(CI_Date), Month(CI_Date), CI_Date.Day) = DateSerial(Year(COTime), Month(COTime), COTime.Day) Then
                            If m_lt = 1 Then
                                CRate = NettRent(m_ltrnetrent, m_pax, rno, 0, Format(CI_Date, "dd MMM yyyy"), rectAdv, N, 1, m_NettRentExST)
                            End If
                            ErrorNo = 4
                            m_arr(LoopIndex)(0) = Format(CI_Date, "dd MMM yyyy")
                            m_arr(LoopIndex)(1) = Format(IIf(RentingType = 2, (m_pax * CRate), CRate), "#0.00")
                            m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date), "#0.00")
                            m_arr(LoopIndex)(4) = Format(r_food, "#0.00")
                            nextOnePax = 1
                            IsGroup = True
                            m_firsthalf = True
                        End If
                    End If
                    ' TCol counts days for the later-day rate switch. It starts at 1 when the
                    ' arrival was before noon, and otherwise stays 0.
                    TCol = 1
                End If
                ' Runs from noon on the check-in day up to noon on the day before checkout, one
                ' row per 24 hours. For example, check-in on the 10th and checkout on the 13th at
                ' 14:00 give rows for the 10th, 11th and 12th.
                If Not IsGroup Then
                    '++++++++++++++++++++++++++++++++++++++++++++++++++
                    '   Day to day Calculation
                    '   Check In Date  to   Check Out Date -1 or Check Out Date -0.5
                    '++++++++++++++++++++++++++++++++++++++++++++++++++

                    CI_Date = CITime
                    ErrorNo = 5
                    ' LoopCOTime is noon on the day before checkout, so the checkout day itself is
                    ' left to the last-day step.
                    Do Until CI_Date > LoopCOTime
                        ' The first row written goes into slot 0. Each later row grows the outer
                        ' array so that one spare slot stays after it, and allocates a fresh
                        ' 27-slot row.
                        If nextOnePax = 1 Then
                            LoopIndex = LoopIndex + 1
                            ReDim Preserve m_arr(LoopIndex + 1)
                            ReDim m_arr(LoopIndex)(26)

                        Else
                            nextOnePax = 1
                        End If


                        TCol = TCol + 1

                        C_Date = CI_Date
                        Dim TempCO As Date
                        Dim cittime As Date
                        Dim lateTimeByHour As TimeSpan


                        TempCO = Format(CI_Date, "dd MMM yyyy") & " " & Now.TimeOfDay.ToString
                        lateTimeByHour = TempCO - GrpDesiredCoTime


                        ' Each day's threshold is that day's noon plus the check-in excuse
                        ' minutes.
                        C_Date = Format(CI_Date, "dd MMM yyyy") & " " & G_12NoonSTR
                        C_Date = DateAdd(DateInterval.Minute, G_CIT_Excuse, C_Date)

                        ' The comparison time is this row's date at the current clock time, so the
                        ' result depends on when the bill is run.
                        cittime = FormatDate(DateValue(CStr(CI_Date)), "dd MMM yyyy ") & " " & Now.TimeOfDay.ToString
                        m_FMDiff = DateDiff("n", C_Date, cittime)

                        ' For renting types 1 and 3, once TCol passes 4 and the current clock time
                        ' is more than extrarentgracetime minutes past the threshold, the rate
                        ' switches to the room's drent. The switch then stays for every later row.
                        If RentingType = 1 Or RentingType = 3 Then
                            'Hourly Factor
                            If TCol > 4 Then
                                If m_FMDiff > RSSETTING("extrarentgracetime") Then
                                    CRate = r_Prod

                                End If
                            End If
                        End If

                        ' For lttype 1 the rate is recomputed by NettRent for each day, and this
                        ' replaces any rate set above.
                        If m_lt = 1 Then
                            '1 rent net revenue rent every day
                            '2 first night revenue rent, rest is lt
                            CRate = NettRent(m_ltrnetrent, m_pax, rno, 0, Format(CI_Date, "dd MMM yyyy"), rectAdv, N, 1, m_NettRentExST)
                        End If

                        m_arr(LoopIndex)(0) = Format(CI_Date, "dd MMM yyyy")
                        m_arr(LoopIndex)(1) = Format(IIf(RentingType = 2, (m_pax * CRate), CRate), "#0.00")
                        m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date), "#0.00")
                        m_arr(LoopIndex)(4) = Format(r_food, "#0.00")

                        ' After the loop, CI_Date sits at noon on the checkout day, which is the
                        ' base for the last-day minutes.
                        CI_Date = DateAdd("h", 24, CI_Date)

                        m_firsthalf = True
                    Loop
                    '++++++++++++++++++++++++++++++++++++++++++++++++++
                    '   Last Day Calculation
                    '   Check out Date
                    '++++++++++++++++++++++++++++++++++++++++++++++++++
                    m_DiffCoCi = DateDiff("n", CI_Date, COTime)
                    ' A checkout more than G_COT_Excuse minutes after noon adds a row for the
                    ' checkout day. In the example above, 14:00 is 120 minutes late, so with an
                    ' excuse of 60 a row for the 13th is added.
                    ErrorNo = 6


                    If m_DiffCoCi > 0 Then

                        If m_DiffCoCi > G_COT_Excuse Then

                            m_firsthalf = True
                            If nextOnePax = 1 Then
                                LoopIndex = LoopIndex + 1
                                ReDim Preserve m_arr(LoopIndex + 1)
                                ReDim Preserve m_arr(LoopIndex)(26)
                            Else
                                nextOnePax = 1
                            End If
                            m_arr(LoopIndex)(0) = Format(CI_Date, "dd MMM yyyy")
                            If m_lt = 1 Then
                                CRate = NettRent(m_ltrnetrent, m_pax, rno, 0, Format(CI_Date, "dd MMM yyyy"), rectAdv, N, 1, m_NettRentExST)
                            End If

                            Dim cittime As Date

                            C_Date = Format(CI_Date, "dd MMM yyyy") & " " & G_12NoonSTR
                            C_Date = DateAdd(DateInterval.Minute, G_CIT_Excuse, C_Date)

                            cittime = FormatDate(DateValue(CStr(CI_Date)), "dd MMM yyyy ") & " " & Now.TimeOfDay.ToString
                            m_FMDiff = DateDiff("n", C_Date, cittime)

                            ' This step tests TCol >= 4 and does not increment TCol, unlike the
                            ' day loop.
                            If RentingType = 1 Or RentingType = 3 Then
                                If TCol >= 4 Then
                                    If m_FMDiff > RSSETTING("extrarentgracetime") Then
                                        CRate = r_Prod

                                    End If
                                End If
                            End If

                            ' With second-half billing, the rent is G_HalfRent multiplied by pax
                            ' for renting types 1 and 3, and extra bed and food are halved.
                            ' Otherwise the full rate is used, multiplied by pax for types 2 and
                            ' above.
                            If G_SecondHalf = "Y" Then
                                m_arr(LoopIndex)(1) = Format(IIf(RentingType = 1 Or RentingType = 3, (m_pax * G_HalfRent), G_HalfRent), "#0.00")
                                m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date) / 2, "#0.00")
                                m_arr(LoopIndex)(4) = Format(r_food / 2, "#0.00")

                            Else
                                m_arr(LoopIndex)(1) = Format(IIf(RentingType >= 2, (m_pax * CRate), CRate), "#0.00")
                                m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date), "#0.00")
                                m_arr(LoopIndex)(4) = Format(r_food, "#0.00")
                            End If
                        End If
                    End If
                End If
                '   UptoDate MEchanism
            Else

                ' The check-in-time to check-in-time mode: one row per calendar day between
                ' check-in and checkout, with no grace test before the later-day rate switch.
                ErrorNo = 7
                LoopIndex = 0
                nextOnePax = 0

                '++++++++++++++++++++++++++++++++++++++++++++++++++
                '   Departure TimeSetting - CI TO CI
                '   collected days as per set date ci:ci-1,ci+1:ci+0
                '   no Extra Charges
                '++++++++++++++++++++++++++++++++++++++++++++++++++

                ReDim m_arr(0)(26)
                ' CITime is kept as the actual check-in moment. The noon-based values are not used
                ' in this mode.
                m_firsthalf = False
                CITime = CI_Date
                LoopCOTime = COTime

                ' For example, check-in on the 10th at 15:00 and checkout on the 13th at 16:00
                ' give a day difference of 3, so rows are written for the 10th, 11th and 12th, and
                ' CI_Date ends at 15:00 on the 13th.
                Do While DateDiff(DateInterval.Day, CI_Date, LoopCOTime) > 0
                    If nextOnePax = 1 Then
                        LoopIndex = LoopIndex + 1
                        ReDim Preserve m_arr(LoopIndex + 1)
                        ReDim Preserve m_arr(LoopIndex)(26)

                    Else
                        nextOnePax = 1
                    End If
                    TCol = TCol + 1
                    ' For types 1 and 3, every row after TCol passes 4 uses drent, with no
                    ' time-of-day check.
                    If RentingType = 1 Or RentingType = 3 Then
                        If TCol > 4 Then
                            CRate = r_Prod
                        End If
                    End If


                    If m_lt = 1 Then
                        CRate = NettRent(m_ltrnetrent, m_pax, rno, 0, Format(CI_Date, "dd MMM yyyy"), rectAdv, N, 1, m_NettRentExST)
                    End If

                    m_arr(LoopIndex)(0) = Format(CI_Date, "dd MMM yyyy")
                    ' This rent is stored unformatted, unlike the other rows.
                    m_arr(LoopIndex)(1) = IIf(RentingType >= 2, (m_pax * CRate), CRate)

                    m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date), "#0.00")
                    m_arr(LoopIndex)(4) = Format(r_food, "#0.00")
                    CI_Date = DateAdd("h", 24, CI_Date)
                    m_firsthalf = True
                Loop

                ' Minutes past the check-in clock time on the checkout day. In the example, this
                ' is 60.
                m_DiffCoCi = DateDiff("n", CI_Date, COTime)

                ErrorNo = 8

                If m_DiffCoCi > 0 Then
                    If m_DiffCoCi > G_COT_Excuse Then
                        m_firsthalf = True

                        If nextOnePax = 1 Then
                            LoopIndex = LoopIndex + 1
                            ReDim Preserve m_arr(LoopIndex + 1)
                            ReDim Preserve m_arr(LoopIndex)(26)

                        Else
                            nextOnePax = 1
                        End If

                        TCol = TCol + 1
                        If RentingType = 1 Or RentingType = 3 Then
                            If TCol > 4 Then
                                CRate = r_Prod
                            End If
                        End If
                        If m_lt = 1 Then
                            CRate = NettRent(m_ltrnetrent, m_pax, rno, 0, Format(CI_Date, "dd MMM yyyy"), rectAdv, N, 1, m_NettRentExST)
                        End If


                        ' The full-rate values are written first, then the half or full branch
                        ' below rewrites slots 1, 2 and 4.
                        m_arr(LoopIndex)(0) = Format(CI_Date, "dd MMM yyyy")
                        m_arr(LoopIndex)(1) = Format(IIf(RentingType >= 2, (m_pax * CRate), CRate), "#0.00")
                        m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date), "#0.00")
                        m_arr(LoopIndex)(4) = Format(r_food, "#0.00")
                        If G_SecondHalf = "Y" Then
                            m_arr(LoopIndex)(1) = Format(IIf(RentingType = 1 Or RentingType = 3, (m_pax * G_HalfRent), G_HalfRent), "#0.00")
                            m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date) / 2, "#0.00")
                            m_arr(LoopIndex)(4) = Format(r_food / 2, "#0.00")
                        Else
                            m_arr(LoopIndex)(1) = Format(IIf(RentingType >= 2, (m_pax * CRate), CRate), "#0.00")
                            m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date), "#0.00")
                            m_arr(LoopIndex)(4) = Format(r_food, "#0.00")
                        End If

                    End If
                End If
                ErrorNo = 9
                ' If neither the loop nor the last-day step wrote a row, as with a same-day
                ' checkout, one row is charged for the check-in date.
                If Not m_firsthalf Then
                    If m_lt = 1 Then
                        CRate = NettRent(m_ltrnetrent, m_pax, rno, 0, Format(CI_Date, "dd MMM yyyy"), rectAdv, N, 1, m_NettRentExST)
                    End If

                    m_arr(LoopIndex)(0) = Format(CI_Date, "dd MMM yyyy")
                    m_arr(LoopIndex)(1) = Format(IIf(RentingType = 2, (m_pax * CRate), CRate), "#0.00")
                    m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date), "#0.00")
                    m_arr(LoopIndex)(4) = Format(r_food, "#0.00")
                    nextOnePax = 1
                End If
                '   UptoDate MEchanism
            End If
            ErrorNo = 10
            ' If no row exists yet, this writes a single row dated on the checkout day. This can
            ' happen in noon mode when nothing was charged.
            If LoopIndex = 0 Then

                If GiveNull(m_arr(0)(0), "", 0) = "" Then
                    If m_lt = 1 Then
                        CRate = NettRent(m_ltrnetrent, m_pax, rno, 0, Format(CI_Date, "dd MMM yyyy"), rectAdv, N, 1, m_NettRentExST)
                    End If
                    m_arr(0)(0) = Format(COTime, "dd MMM yyyy")
                    m_arr(0)(1) = Format(IIf(RentingType >= 2, (m_pax * CRate), CRate), "#0.00")

                    ' LoopIndex is 0 here, so these writes also go to row 0.
                    m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, CI_Date), "#0.00")
                    m_arr(LoopIndex)(4) = Format(r_food, "#0.00")
                End If

                'for single day scenario
                'For Tariff change within stay
                '++++++++++++++++++++++++++++++++++++++++++++++++++
                '   Checking Change of rooms within room rent etc
                '++++++++++++++++++++++++++++++++++++++++++++++++++

            End If


            GrpDesiredCoTime = m_arr(LoopIndex)(0)
            ' Stamps the guest's pax and room number on every row as defaults. GRENT matches may
            ' replace them below.
            For CDay = 0 To m_arr.GetUpperBound(0) - 1
                m_arr(CDay)(17) = m_pax
                m_arr(CDay)(18) = rno
            Next


            ErrorNo = 11
            'room changes here
            m_FoundGrrent = False

            ' When GRENT holds room-change periods for this guest, each row's rent, pax and room
            ' are taken from the period covering that day.
            Using cntgrent As SqlConnection = New SqlConnection(ModuleJALLELIN.CnString)
                cntgrent.Open()
                Dim cmdnew As SqlCommand
                cmdnew = New SqlClient.SqlCommand
                cmdnew.Connection = cntgrent
                cmdnew.CommandText = "Select * FROM GRENT WHERE GNO = @gno"
                cmdnew.Parameters.AddWithValue("@gno", m_GNo)
                Dim RSnew = cmdnew.ExecuteReader
                ErrorNo = 12
                ' The full per-day pass below runs once for each GRENT row read for this guest.
                Do While RSnew.Read

                    ErrorNo = 13
                    m_FoundGrrent = True
                    For CDay = 0 To m_arr.GetUpperBound(0) - 1
                        ErrorNo = 14
                        ' Each row's date combined with the one-minute-past-noon time is the
                        ' moment looked up in GRENT.
                        tempci = m_arr(CDay)(0) & " " & m_CITime
                        ErrorNo = 15
                        ' Rows dated on or before the check-in day use the actual check-in moment
                        ' instead, so the first day matches the period in which the guest arrived.
                        tempci2 = IIf(DateDiff("D", "1/1/80", tempci) <= DateDiff("D", "1/1/80", Cotime2), Cotime2, tempci)

                        ErrorNo = 16
                        Using cnt1 As New SqlConnection(ModuleJALLELIN.CnString)
                            cnt1.Open()
                            Dim cmdnew1 As New SqlCommand
                            ErrorNo = 16
                            cmdnew1.Connection = cnt1
                            ' The lookup compares minute counts from a fixed base date, so a
                            ' period matches when the day's moment falls between its ci_date and
                            ' co_date, inclusive at both ends.
                            cmdnew1.CommandText = "Select * from grent where gno=@gno And  datediff(n,'1/1/90','" & Format(tempci2, "dd MMM yyyy HH:mm:ss") & "') between datediff(n,'1/1/90',ci_date) and datediff(n,'1/1/90',co_date)"
                            cmdnew1.Parameters.AddWithValue("@gno", m_GNo)
                            ' The SQL text is kept in ErrorSTR so that a failure shows the query
                            ' in the message box.
                            ErrorSTR = cmdnew1.CommandText


                            Dim rs2 = cmdnew1.ExecuteReader
                            ErrorNo = 17
                            If rs2.Read Then
                                ErrorNo = 18
                                CRate = rs2.Item("rent")

                                m_pax = rs2.Item("male") + rs2.Item("female")
                                rno = rs2.Item("rno")
                                m_ltrnetrent = rs2.Item("nettrent")
                                CI_Date = tempci2
                                ' When the period's nettrent differs from its rent, the rate is
                                ' recomputed by NettRent. Otherwise the period's rent is used as
                                ' is.
                                If m_ltrnetrent <> CRate Then
                                    CRate = NettRent(m_ltrnetrent, m_pax, rno, 0, Format(CI_Date, "dd MMM yyyy"), rectAdv, N, 1, m_NettRentExST)
                                End If

                                m_arr(CDay)(1) = Format(IIf(RentingType >= 2, (m_pax * CRate), CRate), "#0.00")
                                m_arr(CDay)(17) = Format(m_pax, "#0")
                                m_arr(CDay)(18) = Format(rno, "#0")

                            End If
                            ErrorNo = 19
                            'First half of the stay change only
                            If DateDiff(DateInterval.Day, CDate(m_arr(CDay)(0)), Cotime2) > 0 And G_FirstHalf = "Y" And CDay = 0 Then
                                m_arr(CDay)(1) = IIf(RentingType = 1 Or RentingType = 3, (m_pax * G_HalfRent), G_HalfRent)
                                m_arr(CDay)(2) = Format(FindExbed(m_GNo, r_exbed, tempci) / 2, "#0.00")
                                m_arr(CDay)(4) = Format(r_food / 2, "#0.00")
                            End If

                            ErrorNo = 20
                            'Second half of the stay change only
                            If DateDiff(DateInterval.Day, CDate(m_arr(CDay)(0)), COTime) = 0 And G_SecondHalf = "Y" And CDay = m_arr.GetUpperBound(0) - 1 Then
                                m_arr(CDay)(1) = IIf(RentingType = 1 Or RentingType = 3, (m_pax * G_HalfRent), G_HalfRent)
                                m_arr(LoopIndex)(2) = Format(FindExbed(m_GNo, r_exbed, tempci), "#0.00")
                                m_arr(LoopIndex)(4) = Format(r_food, "#0.00")
                            End If

                        End Using
                    Next
                    ErrorNo = 171
                Loop

                'time ends
                ErrorNo = 21
                ' The final pass works out each row's discount and service charge, using the same
                ' GRENT moment as above.
                For CDay = 0 To m_arr.GetUpperBound(0) - 1
                    tempci = m_arr(CDay)(0) & " " & m_CITime
                    tempci2 = IIf(DateDiff("D", "1/1/80", tempci) <= DateDiff("D", "1/1/80", Cotime2), Cotime2, tempci)
                    'rent change
                    ExRent = GetTariff(N, rno, m_pax, tempci2, 0)

                    ' When room changes exist, the discount, rate, pax and room come from the
                    ' covering GRENT period, and the tariff is fetched again for that room and
                    ' pax. A day with no covering period keeps the values left from earlier.
                    If m_FoundGrrent Then

                        Using cnt1 As New SqlConnection(ModuleJALLELIN.CnString)
                            cnt1.Open()
                            ' This query compares in seconds, where the earlier lookup used
                            ' minutes.
                            Dim cmdnew1 As New SqlCommand("select * from grent where gno=@gno and  datediff(s,'1/1/90','" & Format(tempci2, "dd MMM yyyy HH:mm:ss") & "') between datediff(s,'1/1/90',ci_date) and datediff(s,'1/1/90',co_date)", cnt1)
                            cmdnew1.Parameters.AddWithValue("@gno", m_GNo)
                            Dim rs3 = cmdnew1.ExecuteReader
                            If rs3.Read Then
                                r_disc = rs3.Item("discount")
                                CRate = rs3.Item("rent")
                                m_pax = rs3.Item("male") + rs3.Item("female")
                                rno = rs3.Item("rno")
                            End If
                            rs3.Close()
                            ExRent = GetTariff(N, rno, m_pax, tempci2, 0)
                        End Using


                    End If

                    Dim q_Disc As Decimal
                    Dim q_Rent As Decimal
                    Dim q_Sc As Decimal

                    ' The discount is a percentage of the row's rent. For example, a rent of
                    ' 2000.00 with a discount of 10 gives 200.00 in slot 7.
                    q_Rent = IIf(m_arr(CDay)(1) = 0, 0, m_arr(CDay)(1))
                    q_Disc = GiveNull(r_disc, 0, 0)
                    m_arr(CDay)(7) = Format((q_Rent * q_Disc) / 100, "#0.00")

                    q_Sc = GiveNull(rectAdv, 0, 0)

                    ErrorNo = 22
                    m_arr(CDay)(15) = 0

                    '-------------------------
                    Dim sql As String
                    ' Under the long-stay rules, the service-charge base is the tariff or the
                    ' rate, depending on the ltontariff table. Otherwise it is the row's rent.
                    If G_SC_LTRULES = True Then

                        Using cntlt As New SqlConnection(ModuleJALLELIN.CnString)
                            cntlt.Open()
                            Dim cmdLT As New SqlCommand
                            cmdLT.Connection = cntlt
                            ' Looks up the ltontariff flag for the date range containing this
                            ' row's day. When no range matches, the flag is false.
                            sql = "select ltontariff from ltontariff where datediff(d,'1/1/90','" & Format(tempci, "dd MMM yyyy") & "') between datediff(d,'1/1/90',sdt) and datediff(d,'1/1/90',edt)"
                            cmdLT.CommandText = sql
                            Dim rsLT As SqlDataReader = cmdLT.ExecuteReader
                            If rsLT.Read Then
                                IsltDisc = rsLT.Item("ltontariff") = "Y"
                            Else
                                IsltDisc = False
                            End If
                            ' With the flag set, the base is the larger of the tariff and the
                            ' rate. For example, a tariff of 2500 and a rate of 2000 give 2500.
                            q_Rent = IIf(IsltDisc, IIf(ExRent > CRate, ExRent, CRate), CRate)
                        End Using
                    Else
                        q_Rent = IIf(Val(m_arr(CDay)(1)) = 0, 0, m_arr(CDay)(1))
                    End If
                    '------------------------

                    ' After discount has applied
                    If G_SC_AFTERDISC Then
                        ' When the service charge is taken after discount, the row's discount
                        ' amount is subtracted from the base first.
                        q_Rent = q_Rent - m_arr(CDay)(7)
                    End If
                    ' Service charge is base × sc percent / 100. Under the long-stay rules the base
                    ' is per person, so it is multiplied by pax for renting type 2 or more.
                    ' Example: base 2000.00, 2 pax, type 2, sc 10 gives 400.00.
                    m_arr(CDay)(15) = Format((IIf(RentingType >= 2 And G_SC_LTRULES = True, (m_pax * q_Rent), q_Rent) * q_Sc) / 100, "#0.00")
                Next
            End Using
            ' The result is the whole jagged array, including its trailing empty slot.
            ChkOut1by1 = m_arr
        Catch ex As Exception
            ' No value is assigned to the function on this path, so a caller receives Nothing
            ' after the message box is closed.
            MsgBox(CStr(ErrorNo) & "-" & ErrorSTR & vbCr & ex.Message)
        End Try
    End Function

End Module
