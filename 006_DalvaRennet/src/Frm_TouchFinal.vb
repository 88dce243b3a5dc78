' Builds the final bill for one pending order, identified by mPendType and G_TouchTNO, whose items
' sit in currentkot. On load, LoadBill lists the items and totals them, and UpDateGrid3 adds one
' Grid3 row for each outlet in the order. Each Grid3 row holds that outlet's discount and coupon
' entries, and coupons are kept in PPC at slot row + 6. DoTotal rereads the items and recomputes
' tax, service charge, discount and round-off whenever a discount or the coupon amount changes.
' Generate copies the grid and coupon data into per-host work tables, runs spkblnew to create the
' bills, and prints them.
Option Compare Text
Imports system.data.sqlclient
Public Class Frm_TouchFinal
    ''' <summary>
    ''' Shared scratch buffer; DoTotal, UpDateGrid3, LoadBill and ButtonGenerate_Click each
    ''' overwrite it before use.
    ''' </summary>
    Dim SQL As String
    Dim m_ServicetaxEligible As Boolean
    Dim m_ServiceTax, m_CESS As Decimal
    Dim JustEntered As Boolean
    Dim G_Cutter As Short
    Dim m_RType As Short
    Dim Initialised As Boolean
    Dim Array1 As Array
    Dim FirstTime As Boolean
    Dim Changing As Boolean
    Dim m_Company As Long
    Dim m_Outlet As Long
    Dim m_Channel As Long
    Dim m_Fy As Long
    Dim m_Txndt As Date
    Dim dt As New DataTable
    Dim DTOutlet As New DataTable
    Dim CROW, CCOL As Integer
    Dim handling As Boolean
    Dim lastkey, lastcol As Integer
    Dim EndingEdit As Boolean
    Dim EndedEdit As Boolean
    Dim Combo1Row As Integer
    Dim DTFree As New DataTable
    Dim Opened As Boolean
    ''' <summary>
    ''' Set by DoTotal: "C" means the round-off is added to the total and "D" means it is
    ''' subtracted.
    ''' </summary>
    Dim m_ROffType As Char
    Dim m_rOff As Decimal
    Dim m_SCAmt As Decimal
    Dim m_SCAmt1 As Decimal
    ''' <summary>
    ''' Filled per item by DoTotal from the item's outlet row, so they hold the settings of the last
    ''' item processed.
    ''' </summary>
    Dim G_SCSet, G_STSet As Short
    ''' <summary>
    ''' m_D and m_O carry a discount still being typed for outlet m_O, since the grid cell is not
    ''' committed yet. With the defaults of 0, every discount is read from Grid3. Each item adds its
    ''' net amount, discount, service charge, service tax and VAT to running sums, and the rounded
    ''' grand total is then written to the labels.
    ''' </summary>
    Sub DoTotal(Optional ByVal m_D As Decimal = 0, Optional ByVal m_O As Integer = 0)
        Dim m_Amount, m_Amount1, m_Amount3, m_Total1, m_Service, m_Service1 As Decimal
        Dim indstax As String
        Dim m_STAmt, m_TaxAmt As Decimal
        Dim m_Dis, m_Dis1 As Decimal
        Dim ds As New DataSet
        Dim m_Rate As Decimal
        Dim m_Qty As Integer
        Dim m_Tax As Decimal
        ' These locals shadow the form fields of the same names, so DoTotal leaves the fields
        ' m_Outlet and m_SCAmt unchanged.
        Dim m_Outlet As Integer
        Dim m_SCAmt As Decimal
        Dim mvatst As String
        Dim m_STServiceAmt As Decimal
        Dim drtmp As DataRow
        Dim m_stTmp, m_SerTmp As Decimal
        Dim m_st, m_sc As Decimal
        Dim m_nST, m_nSC As Decimal
        SQL = "select currentkot.outlet,currentkot.code,currentkot.qty,currentkot.rate currentrate,kitmast_v.tax,(select name from kitprime where icode=(select icode from kitmast where code=currentkot.code)) name,outlet.* " _
            & "from currentkot JOIN kitmast_v on currentkot.code=kitmast_v.code join outlet on kitmast_v.outlet=outlet.code " _
            & "where pend_type=" & mPendType & " and pend_code = " & G_TouchTNO
        ExecuteSQLDs(ds, SQL, "t", 10000000, 0, "org")
        mvatst = ""
        For i = 0 To ds.Tables("t").Rows.Count - 1
            indstax = ds.Tables("t").Rows(i)("g_staxincl").ToString
            m_Rate = ds.Tables("t").Rows(i)("currentrate")
            m_Qty = ds.Tables("t").Rows(i)("qty")
            m_Tax = ds.Tables("t").Rows(i)("tax")
            m_Outlet = ds.Tables("t").Rows(i)("outlet")
            mvatst = ds.Tables("t").Rows(i)("roundoff").ToString
            m_ServicetaxEligible = ds.Tables("t").Rows(i)("servicetax").ToString = "Y"
            m_SCAmt = ds.Tables("t").Rows(i)("scrate")
            m_Dis = 0
            ' The outlet's settings are reread for every item, and the servicetax flag from this
            ' lookup replaces the one taken from the joined row.
            drtmp = GetDR("select * from outlet where code=" & m_Outlet, 0, 1000000)
            G_STSet = drtmp("stset")
            G_SCSet = drtmp("scset")
            G_VATonST = drtmp("VATONST")
            m_ServicetaxEligible = drtmp("servicetax") = "Y"
            ' Looks up this item's outlet in Grid3 to find its discount percentage; if no row
            ' matches, m_Dis stays 0.
            For x = 0 To Grid3.Rows.Count - 1
                If CInt(Grid3.Rows(x).Cells("code").Value) = m_Outlet Then
                    If CInt(Grid3.Rows(x).Cells("code").Value) = m_O Then
                        m_Dis = m_D
                    Else
                        m_Dis = Grid3.Rows(x).Cells("discount").Value
                    End If
                    Exit For
                End If
            Next
            If indstax = "Y" Then
                If m_Tax <> 0 Then
                    ' Removes the tax from a tax-inclusive price, for example a rate of 118 with
                    ' 18% tax becomes 118*100/118 = 100.
                    m_Rate = (m_Rate * 100) / (100 + m_Tax)
                End If
            End If
            m_Rate = Math.Round(m_Rate, 2)
            m_Amount1 = m_Rate * m_Qty
            m_Amount = m_Amount + m_Amount1
            ' Discount amount for this line, rounded to one decimal place, for example 200 at a
            ' 10% discount gives 20.0.
            m_nST = Math.Round((m_Amount1 * m_Dis) / 100, 1)
            m_Service = 0
            If m_SCAmt > 0 Then
                If G_SCSet = 0 Then
                    m_Service = (m_Amount1 * m_SCAmt) / 100
                Else
                    ' With scset nonzero the service charge is taken after the discount, for
                    ' example (200 - 20) * 5 / 100 = 9; with scset 0 it would be 10.
                    m_Service = ((m_Amount1 - m_nST) * m_SCAmt) / 100
                End If
            End If
            m_Service1 = m_Service1 + m_Service
            If G_SCVAT = 1 Then
                m_Amount3 = m_Service

            Else
                m_Amount3 = 0

            End If
            If G_SCVAT = 1 Then
                m_Amount3 = m_Service

            Else
                m_Amount3 = 0

            End If
            m_stTmp = 0 : m_SerTmp = 0
            If m_ServicetaxEligible = True Then
                If G_STONSC = 1 Then
                    ' Base for service tax: the net amount, plus the service charge when G_STONSC
                    ' is 1.
                    m_STServiceAmt = m_Amount1 + m_Service - m_nST
                Else
                    m_STServiceAmt = m_Amount1 - m_nST
                End If
                Dim ds1 As New DataSet
                ' getServiceTaxr receives the base, today's date and the outlet, and returns the
                ' service tax and cess through its @st and @cs outputs. If the query fails, both
                ' stay 0 for this item.
                If ExecuteSQLDs(ds1, "set nocount on " _
                                & "declare @cess decimal(18,2) declare @st decimal(14,2) declare @cs decimal(14,2) exec getServiceTaxr " & m_STServiceAmt & ",'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess out " _
                                & "set nocount off select st=@st ,cs=@cs ", "ds1", 10000000, 0, "org") Then
                    m_stTmp = ds1.Tables("ds1").Rows(0)("st") : m_SerTmp = ds1.Tables("ds1").Rows(0)("cs")
                End If
            End If
            ' When VATONST is set, service tax and cess are added to the base that VAT is computed
            ' on.
            If G_VATonST = 0 Then
                m_nSC = 0
            Else
                m_nSC = m_stTmp + m_SerTmp
            End If
            ' With stset 0, VAT ignores the discount; otherwise the discount is subtracted from
            ' the VAT base first.
            If G_STSet = 0 Then
                m_Tax = (((m_Amount1 + m_Amount3 + m_nSC) * m_Tax) / 100)
            Else
                m_Tax = (((m_Amount1 + m_Amount3 + m_nSC - m_nST) * m_Tax) / 100)

            End If
            m_Tax = Math.Round(m_Tax, 2)
            m_Total1 = m_Total1 + m_Tax
            m_Dis1 = m_Dis1 + m_nST
            m_st = m_st + m_stTmp
            m_sc = m_sc + m_SerTmp
            ' This label is updated on every pass, so after the loop it shows the order-wide
            ' service tax and cess.
            LabelST.Text = Trim(Format(m_st, "#0.00")) + " " + Trim(Format(m_sc, "#0.00"))
        Next
        m_ROffType = "D"
        m_rOff = 0
        ' Grand total before rounding; Int floors it, and when the outlet's roundoff flag is "Y",
        ' the fraction becomes the round-off.
        m_STAmt = m_Amount + m_Total1 + m_Service1 - m_Dis1 + m_st + m_sc
        m_TaxAmt = Int(m_STAmt)
        If mvatst = "Y" Then
            m_rOff = m_STAmt - m_TaxAmt
            If G_KitRoff = 1 Then
                ' For example 1234.60 has a fraction of 0.60, which becomes a credit of 0.40 and
                ' brings the total to 1235. A fraction of 0.30 stays a debit and brings it to
                ' 1234. With G_KitRoff = 1 a fraction of exactly 0.5 rounds up; otherwise it
                ' rounds down.
                If CType(m_rOff, Double) >= 0.5 Then
                    m_rOff = 1 - m_rOff
                    m_ROffType = "C"
                End If
            Else
                If CType(m_rOff, Double) > 0.5 Then
                    m_rOff = 1 - m_rOff
                    m_ROffType = "C"
                ElseIf m_rOff = 50 Then
                    m_rOff = 0
                End If
            End If
        End If
        ' Runs after LabelST is already set, so an empty order leaves the other labels at their
        ' previous values.
        If m_Amount = 0 Then
            MsgBox("There are no items entered")
            Exit Sub
        End If
        LabelTotalAmount.Text = Format(m_Amount, "#0.00")
        LabelTAX.Text = Format(m_Total1, "#0.00")
        LabelSC.Text = Format(m_Service1, "#0.00")
        ' Total before discount, round-off and coupons.
        LabelFinal2.Text = Format(m_Amount + m_Total1 + m_Service1 + m_st + m_sc, "#0.00")
        LabelFinal.Text = Format(m_Amount + m_Total1 + m_Service1 + CDec(IIf(m_ROffType = "C", m_rOff, (m_rOff * -1))) - m_Dis1 + m_st + m_sc - Val(LabelCouponAmt.Text) _
                                 , "#0.00")
        ' Converts the round-off to a signed value, so a debit counts as part of the discount
        ' shown.
        m_rOff = IIf(m_ROffType = "C", m_rOff, (m_rOff * -1))
        LabelDiscount.Text = Format(m_rOff + m_Dis1, "#0.00")
    End Sub
    ''' <summary>
    ''' Rebuilds Grid3 with one row per distinct outlet that has items in the current order. Any
    ''' discount or coupon values already typed into the grid are lost.
    ''' </summary>
    Sub UpDateGrid3()
        ' Rows are added by hand below, which Grid3 only allows when it has no data source.
        Grid3.DataSource = Nothing
        Using cn As New SqlConnection(CnString)
            cn.Open()

            Dim cmd As New SqlCommand
            If mPendType = 1 Then
                SQL = "select Code,Name from outlet " _
                & "where code in (select outlet from currentkot where pend_type=1 and pend_code=" & G_TouchTNO & ")"
            Else
                SQL = "select Code,Name from outlet " _
                & "where code in (select outlet from currentkot where pend_type=" & mPendType & " and pend_code=" & G_TouchTNO & ")"
            End If
            cmd.Connection = cn
            cmd.CommandText = SQL
            Dim rs As SqlDataReader
            rs = cmd.ExecuteReader
            Grid3.Rows.Clear()
            Do While (rs.Read())
                Grid3.Rows.Add(1)
                ' Moving the current cell to the new row lets CurrentRow address it.
                Grid3.CurrentCell = Grid3.Item(1, Grid3.Rows.Count - 1)
                Grid3.CurrentRow.Cells("code").Value = rs("code")
                Grid3.CurrentRow.Cells("outletname").Value = rs("name")
            Loop
        End Using
    End Sub
    ''' <summary>
    ''' Fills LVBill with each item's name, quantity, code and qty*rate, then recomputes the totals.
    ''' The amount shown here still includes any tax that is part of the rate. When the form loads,
    ''' this runs before UpDateGrid3, so the first DoTotal finds no grid rows and applies no
    ''' discounts.
    ''' </summary>
    Sub LoadBill()
        Dim lvi As ListViewItem
        Dim Amt As String
        Dim ds As New DataSet
        SQL = "select *,(select name from kitprime where icode=(select icode from kitmast where code=currentkot.code)) name from currentkot " _
            & "where pend_type=" & mPendType & " and pend_code = " & G_TouchTNO
        ExecuteSQLDs(ds, SQL, "t", 10000000, 0, "org")
        LVBill.Items.Clear()
        For i = 0 To ds.Tables("t").Rows.Count - 1
            lvi = LVBill.Items.Add(CStr(LVBill.Items.Count + 1))
            lvi.SubItems.Add(ds.Tables("t").Rows(i)("name").ToString)
            lvi.SubItems.Add(ds.Tables("t").Rows(i)("Qty").ToString)
            lvi.SubItems.Add(ds.Tables("t").Rows(i)("code").ToString)
            Amt = Format(CInt(ds.Tables("t").Rows(i)("qty")) * CDec(ds.Tables("t").Rows(i)("rate")), "#0.00")
            lvi.SubItems.Add(Amt)
        Next
        DoTotal()
    End Sub
    ''' <summary>
    ''' Prepares the coupon slots 1 to 9, each as a two-entry array whose first entry holds six
    ''' fields. The bill is then loaded and the outlet grid built.
    ''' </summary>
    Private Sub Frm_TouchFinal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer = 1
        Do While i <= 9
            ' With this two-entry array, the coupon loop in ButtonGenerate_Click reads only entry
            ' 0.
            PPC(i) = New Object(1)() {}
            PPC(i)(0) = New Object(5) {}
            i = i + 1
        Loop
        LoadBill()
        UpDateGrid3()
        Me.ActiveControl = Grid3
    
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing the form discards the discounts and coupons entered and returns focus to the
        ' table screen.
        Me.Dispose()
        Frm_TouchTable.Focus()

    End Sub

    Private Sub Grid3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid3.CellClick

        If e.RowIndex >= 0 Then
            ' Clicking the addcoupon column stores the slot and the outlet's pre-tax bill amount
            ' in PPCCaller and PPCBillAmt, then opens Frm_Coupon.
            If e.ColumnIndex = Grid3.Columns("addcoupon").Index Then
                ' The + 6 offset matches the PPC slot that ButtonGenerate_Click reads for this
                ' row.
                PPCCaller = e.RowIndex + 6
                Dim drtmp As DataRow
                Dim m_PCode As Integer
                m_PCode = G_TouchTNO
                Dim m_ptype As Integer = mPendType
                drtmp = GetDR("select sum(qty*rate) amt from currentkot " _
               & "where outlet=" & Grid3.CurrentRow.Cells("code").Value.ToString _
               & " and pend_type=" & m_ptype & " and pend_code=" & m_PCode, 0, 1000000)
                PPCBillAmt(PPCCaller) = drtmp("amt")
                Frm_Coupon.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' While column 1 is being edited, every keystroke recalculates the totals. The handler is
    ''' removed before it is added again so that a reused editing control does not call ChangeTB
    ''' more than once.
    ''' </summary>
    Private Sub Grid3_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid3.EditingControlShowing
        If Grid3.CurrentCell.ColumnIndex = 1 Then
            Dim tb As JalroDex.TBNUmber = CType(e.Control, JalroDex.TBNUmber)
            RemoveHandler tb.TextChanged, AddressOf ChangeTB
            AddHandler tb.TextChanged, AddressOf ChangeTB
        End If
    End Sub
    Sub ChangeTB(ByVal sender As System.Object, _
                  ByVal e As System.EventArgs)
        Dim m_TB As JalroDex.TBNUmber
        m_TB = sender
        ' Passes the typed text as the discount for the current row's outlet; Val turns empty or
        ' non-numeric text into 0.
        DoTotal(Val(m_TB.Text), Grid3.CurrentRow.Cells("code").Value)
    End Sub

    Private Sub Grid3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid3.KeyDown
        ' Enter in column 1 of the last outlet row, or Insert from anywhere in the grid, moves
        ' focus to the pax box.
        If e.KeyCode = Keys.Enter And Grid3.CurrentCell.ColumnIndex = 1 And Grid3.CurrentCell.RowIndex = Grid3.Rows.Count - 1 Then
            TBPax.Focus()
        End If
        If e.KeyCode = Keys.Insert Then
            TBPax.Focus()
        End If
    End Sub

    Private Sub TBPax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPax.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonGenerate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Grid3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to Generate and Escape moves it back to the pax box.
    ''' </summary>
    Private Sub TBCoupon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ButtonGenerate.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBPax.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Creates the bills. Per-host work tables receive each outlet's discount, coupon amount and
    ''' coupon numbers, and spkblnew then turns the order into bills and writes their numbers into
    ''' the KF table. Each bill is printed, either one by one or merged, and the starter screen is
    ''' refreshed.
    ''' </summary>
    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Dim TblKoFact, TblKoDiscount, TblCoupon As String
        Dim ds As New DataSet
        ' Suffixing HostID gives each host its own work tables, so concurrent terminals do not
        ' share rows.
        TblKoFact = "KF1" & HostID
        TblKoDiscount = "Dis1" & HostID
        TblCoupon = "Coupon" & HostID
        TempTables(TblCoupon)
        DROPfile(TblCoupon)
        Try
            TempTables(TblKoFact)
            TempTables(TblKoDiscount)

            DROPfile(TblKoFact)
            DROPfile(TblKoDiscount)

            ' SELECT INTO copies each dummy table's structure into a new work table, so the drops
            ' above must run first or the copy fails.
            ExecuteSQL("select * into " & TblKoFact & " from dummykf", 0, 999999999, "org")
            ExecuteSQL("SELECT * INTO " & TblKoDiscount & " FROM DUMMYDisc", 0, 999999999, "org")
            ExecuteSQL("select * into " & TblCoupon & " from dummycoupon", 0, 999999999, "org")
            Using cnIns As New SqlConnection(CnString)
                cnIns.Open()
                For i = 0 To Grid3.Rows.Count - 1
                    Using cmdIns As New SqlCommand("insert into " & TblKoDiscount & "(outlet,discount,couponamt) values " _
                               & "(@outlet,@discount,@couponamt)", cnIns)
                        cmdIns.Parameters.AddWithValue("@outlet", Grid3.Rows(i).Cells("code").Value.ToString)
                        cmdIns.Parameters.AddWithValue("@discount", Val(Grid3.Rows(i).Cells("discount").Value))
                        ' An empty coupon cell is stored as 0.
                        cmdIns.Parameters.AddWithValue("@couponamt", IIf(IsNothing(Grid3.Rows(i).Cells("couponamt").Value), 0, Grid3.Rows(i).Cells("couponamt").Value).ToString)
                        cmdIns.ExecuteNonQuery()
                    End Using
                    ' Uses the PPC slot this row was given in Grid3_CellClick (row + 6) and skips
                    ' the last entry of that slot.
                    For j = 0 To PPC(i + 6).Length - 2
                        Using cmdIns As New SqlCommand("insert into " & TblCoupon & " (outlet,couponno,amt) values " _
                                   & "(@outlet,@couponno,@amt)", cnIns)
                            cmdIns.Parameters.AddWithValue("@outlet", Grid3.Rows(i).Cells("code").Value.ToString)
                            cmdIns.Parameters.AddWithValue("@couponno", IIf(IsNothing(PPC(i + 6)(j)(0)), 0, PPC(i + 6)(j)(0)).ToString)
                            cmdIns.Parameters.AddWithValue("@amt", IIf(IsNothing(PPC(i + 6)(j)(4)), 0, PPC(i + 6)(j)(4)).ToString)
                            cmdIns.ExecuteNonQuery()
                        End Using
                    Next
                Next
            End Using
            Dim drtmp As DataRow
            Dim m_Bno As Integer
            ' Emptied so that after spkblnew runs, the table holds only the bill numbers from this
            ' run.
            ExecuteSQL("truncate table " & TblKoFact, 0, 999999999, "org")
            ' Single quotes in the user name are doubled so the string literal stays intact.
            SQL = "exec spkblnew " & mPendType & "," & G_TouchTNO & ",'" & TblKoDiscount & "','" & TblKoFact & "'," & Val(TBPax.Text) & ",'" & TblCoupon & "','" & User.Name.Replace("'", "''") & "'"
            ExecuteSQL(SQL, 0, 999999999, "org")
            Dim Strbno As String
            Dim Mbno As String()
            SQL = "select * from " & TblKoFact
            ExecuteSQLDs(ds, SQL, "t", 10000000, 0, "org")
            Strbno = ""
            Dim Amount As Decimal = 0
            For i = 0 To ds.Tables("t").Rows.Count - 1
                m_Bno = ds.Tables("t").Rows(i)("bno")
                Strbno = Strbno & "," & Trim(Str(m_Bno))
                drtmp = GetDR("select sum((qty*rate)+tax-damt) amt,max(roamt) roamt,sum(scamt) scamt ,max(servicetax) servicetax,max(cess) cess " _
               & ",max(ppcouponamt) ppcouponamt " _
               & "from currentkot where bno = " & m_Bno, 0, 1000000)
                ' Without KOT merge, each bill prints on its own pass. With merge, printing waits
                ' for the last bill, then every bill is tagged with the full list in
                ' kithist1.strbno and printed once.
                If i = ds.Tables("t").Rows.Count - 1 Then
                    If G_KOTMerge = 0 Then
                        PrintKit(m_Bno, 0, Amount, 1, 1)
                    Else
                        ' Removes the leading comma, for example ",12,13" becomes "12,13".
                        Strbno = Mid(Strbno, 2)
                        Mbno = Split(Strbno, ",")
                        For j = 0 To UBound(Mbno)
                            Using cn As New SqlConnection(CnString)
                                cn.Open()
                                Dim cmd As New SqlCommand
                                cmd.Connection = cn
                                cmd.CommandText = "update kithist1 set strbno='" & Strbno & "' where bno=" & Mbno(j).ToString
                                cmd.ExecuteNonQuery()
                            End Using

                        Next
                        PrintKit(Strbno, 0, 0, 1, 1)

                    End If
                Else
                    If G_KOTMerge = 0 Then
                        PrintKit(m_Bno, 0, Amount, 1, 1)
                    End If
                End If
                ' Amount holds the bills printed before this one, as the bill's "Total of All Bills" adds its own.
                Amount = Amount + CDec(drtmp("amt")) + CDec(drtmp("roamt")) + CDec(drtmp("scamt")) + CDec(drtmp("servicetax")) + CDec(drtmp("cess")) - CDec(drtmp("ppcouponamt"))

            Next
            ' Reached only if everything above succeeds; an exception shows its message and keeps
            ' this form open.
            Me.Dispose()
            Frm_TSN_Starter.Focus()
            Frm_TSN_Starter.LoadTables()
            Frm_TSN_Starter.ShowPanel(1)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The KF and discount work tables are dropped whether or not generation succeeded.
            DROPfile(TblKoFact)
            DROPfile(TblKoDiscount)

        End Try

    End Sub

    Private Sub Grid3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid3.CellContentClick

    End Sub

    Private Sub TBPax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBPax.TextChanged

    End Sub

    Private Sub LabelCouponAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCouponAmt.Click

    End Sub

    Private Sub LabelCouponAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCouponAmt.TextChanged
        ' LabelFinal subtracts the coupon amount, so a change to this label requires a
        ' recalculation.
        DoTotal()
    End Sub
End Class
