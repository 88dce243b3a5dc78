' Option Compare Text makes every string comparison in this module case-insensitive, so a flag
' stored as 'y' passes the = "Y" tests and "true" matches "True". The module holds guest and room
' helpers. One copies a guest's contact details into the guestad archive and links the guest row
' to the new record. One looks up a guest's company name, and one rebuilds the occupancy grid
' table from the room list. The rest price one room-day. GetGuestOneDayRent, GetDayTaxes and
' FindOneDayRent add luxury tax, GST, cess and service charge from the stored procedures spltp,
' getst and findrent. The module-wide settings G_SC_LTRULES, G_SC_AFTERDISC and G_SCNettRent steer
' those totals.
Option Compare Text
Imports System.Drawing.Printing
Imports PowerReports.ReportEx
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports iTextSharp.text.html


Partial Module Module4

    Dim DR1, DR As DataRow
    Dim Jsontopost As String
    Public E_INVOICESPLIT As String
    Public E_INVOICECOMPANY As Integer
    Public E_INVOICETXNDT As Date
    Public E_INVOICEGSTIN As String
    Public Base64String As Object
    Public CODateGuestDue2 As Date
    Public Responsejson As String

    ''' <summary>
    ''' Two checks run before any insert, and either one stops the archive with a message box. The
    ''' first refuses a phone that already appears in the archive, and the second refuses a phone
    ''' shorter than ten characters. Any exception is shown in a message box and nothing is
    ''' rethrown.
    ''' </summary>
    Public Sub GuestArchieve(ByVal mGNO As Integer)
        Try
            Dim SQL As String
            ' The test is a substring match. If an archived phone field holds
            ' "9876543210,9123456789", a guest whose phone is 9876543210 is refused.
            SQL = "if exists (select * from guestad where phone like '%' + (select phone from guest where gno=" & mGNO & ") + '%') select cnt=1 else select cnt=0"
            If GetDR(SQL)("cnt") = 1 Then
                MsgBox("The phone number of this guest is already in the archieve.Duplicate phone numbers not allowed")
                Exit Sub
            End If
            SQL = "select phone from guest where gno=" & mGNO
            ' A null phone becomes "" and is refused. The length counts every character, commas
            ' included, so "98765,43210" (11 characters) passes.
            If GiveNull(GetDR(SQL)("phone"), "", 0).ToString.Length < 10 Then
                MsgBox("Invalid PHONE NUMBER...Phone number must be of minimum 10 digit length. Use commas to add multiple phone numbers...Not Archieved")
                Exit Sub
            End If
            ' The insert and the scope_identity read run in one batch, so the new archive key comes
            ' back with the insert.
            SQL = " set nocount off insert into guestad (address,name,add1,add2,add3,city,state,pin,phone,fax,email,idtype,idno,carno,dobm,dobd,domm,domd) select address,name,add1,add2,add3,city,state,pin,phone,fax,email,idtype,idno,carno,dobm,dobd,domm,domd from guest where gno=" & mGNO & " select CNO=scope_identity()"
            ' The new archive key is kept in the global G_LCNo, which the next statement writes
            ' back into guest.cno.
            G_LCNo = GetDR(SQL)("CNO")
            ExecuteSQL("update guest set cno = " & G_LCNo & " where gno=" & mGNO)
            MsgBox("---o>>>|o|o|o|o|>>>>>   D O N E   <<<<<|o|o|o|o|<<<o---")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A guest number of zero returns "" without a query, and so does a guest with no matching
    ''' company row. On an exception, the message text is returned in place of a name.
    ''' </summary>
    Public Function GetClientCo(ByVal mGNO As Integer) As String
        Try
            If GiveNull(mGNO, 0, 0) = 0 Then Return ""
            Dim mcom As DataRow
            mcom = GetDR("select name from gcompany where comno=(select company " & _
                         "from guest where gno=" & mGNO & ")")
            If IsNothing(mcom) Then Return ""
            Return mcom("name").ToString.Trim
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function


    ''' <summary>
    ''' The room list is read before the occupancy table is truncated. It then becomes 20-column
    ''' rows: five rooms, an 'L' column, five more rooms, and blank padding. Each room row is
    ''' followed by a row that starts with 'H' and has 19 blanks.
    ''' </summary>
    Public Sub MakeOCC()
        Dim SQL As String
        Dim DS2 As DataSet
        DS2 = New DataSet

        ExecuteSQLDs(DS2, "select * from room order by rnoA", "1")
        ExecuteSQL("truncate table occupancy")
        Dim s As String
        Dim SHIFT As Integer = 0
        s = ""
        ' cntr is the 1-based column that the next value will fill.
        Dim cntr As Integer = 1, cnt2 As Integer
        Dim icol As Integer
        For cnt2 = 0 To DS2.Tables("1").Rows.Count - 1
            If s <> "" Then s = s & ","
            s = s & "'" & DS2.Tables("1").Rows(cnt2)("rnoa").ToString.Trim & "'"
            cntr = cntr + 1
            ' After the fifth room cntr is 6, so 'L' takes column 6 and the sixth room lands in
            ' column 7.
            If cntr = 6 Then
                s = s & ",'L'"
                cntr = cntr + 1
            End If
            ' After the tenth room the row holds 11 values, and the loop from 12 to 20 adds 9
            ' blanks, giving exactly 20.
            If cntr = 12 Then
                For icol = cntr To 20
                    s = s & ",''"
                Next icol
                SQL = "insert into occupancy (c1,c2,c3,c4,c5,c6,c7,c8,c9,c10,c11,c12,c13,c14,c15,c16,c17,c18,c19,c20) values (" & s & ")"
                ExecuteSQL(SQL)
                s = "'H'"
                For icol = 2 To 20
                    If s <> "" Then s = s & ","
                    s = s & "''"
                Next icol
                SQL = "insert into occupancy (c1,c2,c3,c4,c5,c6,c7,c8,c9,c10,c11,c12,c13,c14,c15,c16,c17,c18,c19,c20) values (" & s & ")"
                ExecuteSQL(SQL)
                s = ""
                cntr = 1
            End If
        Next cnt2
        ' This handles a final partial block. Three leftover rooms give cntr 4, so 17 blanks pad
        ' the row to 20. Seven leftover rooms give 5 rooms, 'L' and 2 more, then 12 blanks.
        If s <> "" Then
            For icol = cntr To 20
                s = s & ",''"
            Next icol
            SQL = "insert into occupancy (c1,c2,c3,c4,c5,c6,c7,c8,c9,c10,c11,c12,c13,c14,c15,c16,c17,c18,c19,c20) values (" & s & ")"
            ExecuteSQL(SQL)
            s = ""

            s = "'H'"
            For icol = 2 To 20
                If s <> "" Then s = s & ","
                s = s & "''"
            Next icol
            SQL = "insert into occupancy (c1,c2,c3,c4,c5,c6,c7,c8,c9,c10,c11,c12,c13,c14,c15,c16,c17,c18,c19,c20) values (" & s & ")"
            ExecuteSQL(SQL)
        End If
        ' The value 11 equals the number of filled columns in a full room row: ten rooms plus the
        ' 'L' column.
        ExecuteSQL("update setting set G_occcols=11")
    End Sub

    ''' <summary>
    ''' The default date of 1/1/2000 stands for "today". If the guest has grent periods, the period
    ''' that covers the date supplies rent, pax, discount and sc; if none covers it, the method
    ''' returns 0. Otherwise the guest row itself supplies them.
    ''' </summary>
    Public Function GetGuestOneDayRent(ByVal m_GNO As Integer, Optional ByVal mDT As Date = #1/1/2000#) As Decimal
        Dim mRType As Integer
        Dim mOnTariff As String
        Dim mSC As Decimal
        Dim mRNo As Integer
        Dim mHeads As Integer
        Dim mLTAmt As Decimal = 0
        Dim mLRate As Decimal = 0
        If mDT = #1/1/2000# Then mDT = Now
        Dim DRRent, DRCheck As DataRow
        Dim DRGuest As DataRow = GetDR("select * from guest where gno=" & m_GNO)
        Dim DRLT As DataRow
        Dim SQL As String
        Dim mDisc, mRent As Decimal
        Dim mExtraBed As Decimal = DRGuest("extrabed")
        Dim mFood As Decimal = DRGuest("food")
        DRCheck = GetDR("if exists(select * from grent where gno=" & m_GNO & ") select cnt=1 else select cnt=0")
        If DRCheck("cnt") = 1 Then
            DRRent = GetDR("select * from grent where gno=" & m_GNO & " and '" & Format(mDT, "dd MMM yyyy") & "' between ci_date and co_date")
            If IsNothing(DRRent) Then
                MsgBox("Isconsistant setting in 'Change in rent during the stay' for Room No." & DRGuest("rno") & "...Check and re-try")
                Return 0
            End If
        Else
            DRRent = GetDR("select * from guest where gno=" & m_GNO)
        End If
        mRent = DRRent("rent")
        mHeads = DRRent("male") + DRRent("female")
        ' The discount is rounded to two places. For example, rent 2500 with a 10 percent discount
        ' gives 250.00.
        mDisc = Format(DRRent("rent") * DRRent("discount") / 100, "#0.00")
        If DRGuest("LT") = "Y" Then
            ' spltp receives the rent less the discount, plus the check-in date of the chosen rent
            ' row, and returns the luxury tax and its rate.
            SQL = "declare @ltamt money declare @lrate money exec spltp " & DRRent("rent") - mDisc & ",'" & Format(DRRent("ci_date"), "dd MMM yyyy") & "',@LTAMT OUT,0," & DRRent("rNo") & "," & DRRent("rent") & "," & mHeads & "," & mDisc & ",0," & DRGuest("RentType1") & ",@lrate out SELECT LTAMT=@LTAMT,lrate=@lrate"
            DRLT = GetDR(SQL)
            mLTAmt = DRLT("ltamt")
            mLRate = DRLT("lrate")
        Else
            mLTAmt = 0
            mLRate = 0
        End If
        mRNo = DRRent("rno")
        Dim mCIDate As String = Format(DRRent("ci_Date"), "dd MMM yyyy")
        Dim mTariff, mSCBase As Decimal
        If G_SC_LTRULES Then
            mTariff = GetTariff(mRType, mRNo, mHeads, mCIDate, 0)
            If mRent > 0 Then
                SQL = "select ltontariff from ltontariff where datediff(d,'1/1/90','" & mCIDate & "') between datediff(d,'1/1/90',sdt) and datediff(d,'1/1/90',edt)"
                DRLT = GetDR(SQL)
                If Not IsNothing(DRLT) Then
                    mOnTariff = DRLT("ltontariff") = "Y"
                    mOnTariff = False
                End If
                mSCBase = IIf(mOnTariff, IIf(mTariff > mRent, mTariff, mRent), mRent)
            Else
                mSCBase = 0
            End If
        Else
            ' Without the LT rules, the service-charge base is the rent, or 0 when the rent is not
            ' positive.
            mSCBase = IIf(mRent > 0, mRent, 0)
        End If
        If G_SC_AFTERDISC Then mSCBase = mSCBase - mDisc
        ' The rate comes from the chosen rent row, but the charge applies only when the guest's
        ' own sc is non-zero. For example, a base of 2500 less a 250 discount (with G_SC_AFTERDISC
        ' set) at 10 percent gives 225.00.
        If DRGuest("sc") <> 0 Then mSC = Format(mSCBase * GiveNull(DRRent("sc"), 0, 0) / 100, "#0.00")
        ' GST is looked up for the rent row's check-in date, not for mDT.
        SQL = "declare @st money declare @cess money declare @cess2 money set nocount on exec getst '" & mCIDate & "'," & DRRent("RNo") & "," & DRRent("rent") & "," & mDisc & ", @st out,@cess out,0,@cess2 out set nocount off select st=cast(@st as decimal(12,2)),cess=cast(@cess as decimal(12,2)),cess2=cast(@cess2 as decimal(12,2))"
        Dim DRST As DataRow = GetDR(SQL)
        Dim mTotal As Decimal = DRRent("rent") + mExtraBed + mFood - mDisc + mLTAmt + mSC + GiveNull(DRST("st"), 0, 0) + GiveNull(DRST("cess"), 0, 0)
        ' Math.Round uses banker's rounding by default, so 2450.5 becomes 2450 and 2451.5 becomes
        ' 2452.
        mTotal = Math.Round(mTotal)
        Return mTotal
    End Function

    ' A day's luxury tax (spltp on the rent less its discount, when the guest's lt is 'Y') and GST with its cesses (getst)
    ' on a check-out line of ChkOut1by1 (date, rent, discount, pax and room in its columns 0, 1, 7, 17 and 18): lt, st, cess,
    ' cess2 and lrate, as a bill line carries them, as GetGuestOneDayRent takes them.
    Public Function GetDayTaxes(ByVal m_GNO As Integer, ByVal Line As Object) As Decimal()
        ' Val over GiveNull turns null or blank columns into 0.
        Dim mDT As Date = CDate(Line(0)), mRNo As Integer = Val(GiveNull(Line(18), 0, 0)), mRent As Decimal = Val(GiveNull(Line(1), 0, 0))
        Dim mDisc As Decimal = Val(GiveNull(Line(7), 0, 0)), mHeads As Integer = Val(GiveNull(Line(17), 0, 0))
        Dim Taxes(4) As Decimal
        Dim DRGuest As DataRow = GetDRParams("select lt,renttype1 from guest where gno=@gno", New SqlClient.SqlParameter("@gno", m_GNO))
        ' When the guest's lt is not 'Y', the luxury tax and rate slots keep their initial 0.
        If DRGuest("LT") = "Y" Then
            Dim DRLT As DataRow = GetDRParams("declare @ltamt money declare @lrate money exec spltp @amt,@dt,@ltamt out,0,@rno,@rent,@heads,@disc,0,@renttype,@lrate out select ltamt=@ltamt,lrate=@lrate",
                New SqlClient.SqlParameter("@amt", mRent - mDisc), New SqlClient.SqlParameter("@dt", mDT.Date), New SqlClient.SqlParameter("@rno", mRNo), New SqlClient.SqlParameter("@rent", mRent),
                New SqlClient.SqlParameter("@heads", mHeads), New SqlClient.SqlParameter("@disc", mDisc), New SqlClient.SqlParameter("@renttype", DRGuest("renttype1")))
            Taxes(0) = DRLT("ltamt") : Taxes(4) = DRLT("lrate")
        End If
        ' isnull inside the select turns unset outputs into 0, so the assignments below never
        ' receive DBNull.
        Dim DRST As DataRow = GetDRParams("declare @st money declare @cess money declare @cess2 money set nocount on exec getst @dt,@rno,@rent,@disc,@st out,@cess out,0,@cess2 out set nocount off select st=cast(isnull(@st,0) as decimal(12,2)),cess=cast(isnull(@cess,0) as decimal(12,2)),cess2=cast(isnull(@cess2,0) as decimal(12,2))",
            New SqlClient.SqlParameter("@dt", mDT.Date), New SqlClient.SqlParameter("@rno", mRNo), New SqlClient.SqlParameter("@rent", mRent), New SqlClient.SqlParameter("@disc", mDisc))
        Taxes(1) = DRST("st") : Taxes(2) = DRST("cess") : Taxes(3) = DRST("cess2")
        Return Taxes
    End Function

    ''' <summary>
    ''' MedRent is only tested for zero, which returns 0. Otherwise the rent comes from the single
    ''' or double tariff chosen by Heads. On Error Resume Next lets a failed lookup continue,
    ''' leaving whatever that step depended on at its earlier or zero value.
    ''' </summary>
    Public Function FindOneDayRent(ByVal MedRent As Object, ByVal Heads As Integer, ByVal rno As Object, Optional ByVal OnTariff As Integer = 0, Optional ByVal dt As Object = "", Optional ByVal pSCRate As Object = 0, Optional ByVal mRentType As Integer = 1) As Decimal
        Dim mRent1, mRent2 As Long
        Dim mLTOnTariff, mSTOnTariff As String
        Dim DRLT, DRST, DRRoom, DRLRate, DRSTRate As DataRow
        Dim mSingle, mDouble, mRent As Decimal
        Dim mSTRates(3) As Decimal
        On Error Resume Next
        If dt = "" Then
            dt = FormatDate(Now, "dd MMM yyyy")
        End If
        If MedRent = 0 Then
            FindOneDayRent = 0
        Else
            mRent1 = MedRent
            mRent2 = MedRent
            DRLT = GetDR("select * from ltontariff where '" & dt & "' between sdt and edt")
            ' The Boolean result is stored as the string "True" or "False", which is why the test
            ' below compares against "True".
            mLTOnTariff = DRLT("ltontariff") = "Y"
            DRST = GetDR("select * from sttable where '" & dt & "' between sdt and edt")
            mSTOnTariff = DRST("OnTariff")
            DRRoom = GetDR("select * from room where rno = " & rno)
            If mLTOnTariff <> "True" Then
                mSingle = GetTariff(mRentType, rno, 1, dt, 0)
                mDouble = GetTariff(mRentType, rno, 2, dt, 0)
            Else
                mSingle = DRRoom("rentrate21")
                mDouble = DRRoom("rentrate22")
            End If
            If Heads > 1 Then
                mRent = mDouble
            Else
                mRent = mSingle
            End If
            ' The luxury tax rate comes from the lttable slab whose EAMT is at least the rent,
            ' within the tax master covering the date.
            DRLRate = GetDR("select TOP 1 lrate from lttable where EAMT >= " & mRent & " AND tno =  (select tno from ltmaster where '" & dt & "' between sdt and edt)")
            Dim mLT As Decimal = mRent * DRLRate("lrate") / 100
            If mSTOnTariff <> "Y" Then
                mSingle = GetTariff(mRentType, rno, 1, dt, 0)
                mDouble = GetTariff(mRentType, rno, 2, dt, 0)
            Else
                mSingle = DRRoom("rentrate21")
                mDouble = DRRoom("rentrate22")
            End If
            If Heads > 1 Then
                mRent = mDouble
            Else
                mRent = mSingle
            End If
            DRSTRate = GetDR("select * from sttable where " & mRent & " between samt and eamt and '" & dt & "' between sdt and edt")
            mSTRates = GetStRate(mRent, dt)
            ' The three GetStRate percentages are summed. For example, rent 3000 with lrate 10,
            ' GST rates of 6, 6 and 0, and a service-charge rate of 5 with G_SCNettRent set gives
            ' 3000 + 300 + 360 + 150 = 3810.
            Dim mST As Decimal = mRent * mSTRates(0) / 100 + mRent * mSTRates(1) / 100 + mRent * mSTRates(2) / 100
            Dim mSC As Decimal
            If G_SCNettRent Then
                mSC = mRent * pSCRate / 100
            Else
                mSC = 0
            End If
            FindOneDayRent = mRent + mLT + mST + mSC
        End If
    End Function

    ''' <summary>
    ''' With exCLUSIVE = 1, the luxury tax at MedRent's own slab is taken out, so 2000 at 10 percent
    ''' returns 1800. Any other value returns MedRent unchanged, although the rate query still runs.
    ''' </summary>
    Public Function FindOneDayRent1(ByVal MedRent As Object, ByVal dt As Date, Optional ByVal exCLUSIVE As Integer = 0) As Decimal
        Dim DRLRate As DataRow = GetDR("select TOP 1 lrate from lttable where EAMT >= " & MedRent & " AND tno =  (select tno from ltmaster where '" & Format(dt, "dd MMM yyyy") & "' between sdt and edt)")
        Dim mLT As Decimal = MedRent * DRLRate("lrate") / 100
        If exCLUSIVE = 1 Then
            Return MedRent - mLT
        Else
            Return MedRent
        End If
    End Function

    ''' <summary>
    ''' The room number is first mapped to the room's rnoa, which findrent takes together with rent
    ''' type, pax, date and mINET. A missing row or a null tariff yields 0.
    ''' </summary>
    Public Function GetTariff(ByVal mRtype As Integer, ByVal mRNo As Integer, ByVal mHeads As Integer, ByVal mDT As Date, ByVal mINET As Short) As Decimal
        Dim mTariff As Decimal = 0
        Dim DRRoom As DataRow = GetDR("select * from room where rno=" & mRNo)
        DRRoom = GetDR("set nocount off declare @tariff money exec findrent " & mRtype & "," & DRRoom("rnoa") & "," & mHeads & ",'" & Format(mDT, "dd MMM yyyy") & "'," & mINET & ",@tariff out set nocount on select tariff=@tariff")
        If Not IsNothing(DRRoom) Then mTariff = GiveNull(DRRoom("tariff"), 0, 0)
        Return mTariff
    End Function


End Module
