' Computes and shows the totals of a bill whose items are in Grid1, using the outlet settings held
' in the row selected in ComboBox2. UpdateItems loads the outlet's service-tax eligibility, tax
' names and item list. For channel-bill outlets it also resolves company, channel and financial
' year, then primes KitPayment1. DoTotal walks every grid row, fills its base, discount, service
' charge, service tax, cess and tax cells, and adds them into form-level totals for the labels and
' the round-off. Because DoTotal reads fields set by UpdateItems, such as m_Outlet and
' m_ServicetaxEligible, UpdateItems must run first for the selected outlet; Option Compare Text
' makes the "Y" flag tests case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports JalroDex
Partial Public Class Frm_FlexiRateBillingNEW
    Inherits Form

    ''' <summary>
    ''' Does nothing while Changing is set. Opened is set only when the run reaches the end and
    ''' GoForward is 0.
    ''' </summary>
    Public Sub DoTotal(Optional GoForward As Int16 = 0)
        If Changing Then Exit Sub
        Dim DRV As DataRowView = ComboBox2.SelectedItem
        Dim Baserate, BaseTotal1, TotalTax As Decimal
        ' When g_staxincl is Y, grid rates are treated as including taxes and charges, and each
        ' taxed row is reduced to a base rate before anything is totalled.
        Dim SCAPP As Char() = DRV("g_staxincl")
        Dim SCR As Decimal = DRV("scrate")
        Dim ROFF As Char() = DRV("roundoff")
        setPC()
        Dim BaseDisc1 As Decimal
        ' Only the first four characters are parsed with Val, so DiscountText must hold at least
        ' four characters; for example, "12.5% off" gives 12.5.
        Dim DiscRate As Decimal = Math.Abs(Val(DiscountText.Text.Substring(0, 4)))
        G_STSet = DRV("stset")
        G_SCSet = DRV("scset")
        G_VATonST = DRV("VATONST")
        GuestDetails = CBool(DRV("guestdetails"))
        ' Reset the totals of service charge, service tax and cess with every run
        m_SCAmt = 0
        m_ServiceTax = 0
        m_CESS = 0
        M_CESS2 = 0
        ' The inclusive-rate path rebuilds TBDiscount from the per-row excess below, so it starts
        ' empty. Initialised is held False while the text changes.
        If SCAPP = "Y" Then
            Initialised = False
            TBDiscount.Text = ""
            Initialised = True
        End If
        Dim BaseDiscount, TotalBilledR, TotalBilledR1, ServiceTaxR, CessR As Decimal
        For I As Int32 = 0 To Grid1.Rows.Count - 1
            If SCAPP = "Y" Then
                If GiveNull(Grid1.Rows(I).Cells("tax").Value, 0, 0) = 0 Then
                    Grid1.Rows(I).Cells("rate1").Value = Grid1.Rows(I).Cells("rate").Value
                Else
                    ' Queried with a fixed amount of 100, so the returned service tax, cess and
                    ' second cess act as percentages in the divisor below. If the query fails, the
                    ' values from the previous row remain.
                    If ExecuteSQLDs(DS, "set nocount on declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) exec getServiceTaxr 100,'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out set nocount off select st=@st ,cs=@cs,cess2=@cess2 ", "ds1", 10000000, 0, "org") Then
                        ServiceTaxR = DS.Tables("ds1").Rows(0)("st")
                        CessR = DS.Tables("ds1").Rows(0)("cs")
                        m_Cess21 = DS.Tables("ds1").Rows(0)("cess2")
                    End If
                    ' Backs the combined percentage out of the gross rate in column 1. For
                    ' example, 118 with 5 tax, SCR 10 and no service tax or cess gives 11800/115 =
                    ' 102.61 after rounding.
                    Grid1.Rows(I).Cells("rate1").Value = ((GiveNull(Grid1.Rows(I).Cells(1).Value, 0, 0)) * 100) / (100 + GiveNull(Grid1.Rows(I).Cells("tax").Value, 0, 0) + ServiceTaxR + CessR + m_Cess21 + SCR)
                End If
            Else
                Grid1.Rows(I).Cells("rate1").Value = Grid1.Rows(I).Cells("rate").Value
            End If
            ' Val reads the cell as text, so a blank cell becomes 0 before rounding to two places.
            Grid1.Rows(I).Cells("rate1").Value = Math.Round(Val(Grid1.Rows(I).Cells("rate1").Value), 2)
            BaseTotal1 = Grid1.Rows(I).Cells("rate1").Value * GiveNull(Grid1.Rows(I).Cells("qty").Value, 0, 0)
            Grid1.Rows(I).Cells("amt1").Value = BaseTotal1
            ' The discount is rounded to one decimal; for example, 205.22 at 10 gives 20.522,
            ' which becomes 20.5.
            BaseDisc1 = Math.Round(BaseTotal1 * DiscRate / 100, 1)
            Grid1.Rows(I).Cells("disc1").Value = BaseDisc1
            ' Rows with NOTAX = 0 get the service charge, service tax, cess and item tax. Other
            ' rows get only the service charge in the Else branch.
            If Grid1.Rows(I).Cells("NOTAX").Value = 0 Then
                Baserate = Baserate + BaseTotal1
                m_SCAmt1 = 0
                If SCR > 0 Then
                    ' With G_SCSet 0 the service charge is taken on the gross row amount;
                    ' otherwise it is taken after the row discount.
                    If G_SCSet = 0 Then
                        m_SCAmt1 = (BaseTotal1 * SCR) / 100
                    Else
                        m_SCAmt1 = ((BaseTotal1 - BaseDisc1) * SCR) / 100
                    End If
                End If
                ' Rounded to whole units here, whereas the no-tax branch keeps two decimals.
                m_SCAmt1 = Math.Round(m_SCAmt1)
                Grid1.Rows(I).Cells("sc1").Value = m_SCAmt1
                m_SCAmt = m_SCAmt + m_SCAmt1
                Dim SCAMT11 As Decimal
                ' The service charge enters the item-tax base only when G_SCVAT is 1.
                If G_SCVAT = 1 Then
                    SCAMT11 = m_SCAmt1
                Else
                    SCAMT11 = 0
                End If

                ' Reset for each row so that a row which gets no service tax records and adds zero
                ' instead of the previous row's values.
                ServiceTaxR = 0
                CessR = 0
                m_Cess21 = 0
                Grid1.Rows(I).Cells("st1").Value = ServiceTaxR
                Grid1.Rows(I).Cells("cess1").Value = CessR
                Grid1.Rows(I).Cells("cess2").Value = 0
                Dim STAMT11 As Decimal
                ' When taxorgst is 0, service tax applies to the row amount (including service
                ' charge when G_STONSC is 1) only if the outlet is eligible. Otherwise it applies
                ' only to the service charge, and only when G_STONSC is 1.
                If Grid1.Rows(I).Cells("taxorgst").Value = 0 Then
                    If m_ServicetaxEligible Then
                        If G_STONSC = 1 Then
                            TotalBilledR = BaseTotal1 + m_SCAmt1 - BaseDisc1
                        Else
                            TotalBilledR = BaseTotal1 - BaseDisc1
                        End If
                        Dim DSST As New DataSet
                        ' Here the actual row amount is passed, and the returned values are stored
                        ' in the row and added to the bill totals as money.
                        If ExecuteSQLDs(DSST, "set nocount on declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) exec getServiceTaxr " & TotalBilledR & ",'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out set nocount off select st=@st ,cs=@cs,cess2=@cess2 ", "ds1", 10000000, 0, "org") Then
                            ServiceTaxR = DSST.Tables("ds1").Rows(0)("st")
                            CessR = DSST.Tables("ds1").Rows(0)("cs")
                            m_Cess21 = DSST.Tables("ds1").Rows(0)("cess2")
                        End If
                        Grid1.Rows(I).Cells("st1").Value = ServiceTaxR
                        Grid1.Rows(I).Cells("cess1").Value = CessR
                        Grid1.Rows(I).Cells("cess2").Value = m_Cess21
                    End If
                Else
                    If G_STONSC = 1 Then
                        TotalBilledR = m_SCAmt1
                        Dim DSST As New DataSet
                        If ExecuteSQLDs(DSST, "set nocount on declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) exec getServiceTaxr " & TotalBilledR & ",'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out set nocount off select st=@st ,cs=@cs,cess2=@cess2 ", "ds1", 10000000, 0, "org") Then
                            ServiceTaxR = DSST.Tables("ds1").Rows(0)("st")
                            CessR = DSST.Tables("ds1").Rows(0)("cs")
                            m_Cess21 = DSST.Tables("ds1").Rows(0)("cess2")
                        End If
                        Grid1.Rows(I).Cells("st1").Value = ServiceTaxR
                        Grid1.Rows(I).Cells("cess1").Value = CessR
                        Grid1.Rows(I).Cells("cess2").Value = m_Cess21
                    End If
                End If
                ' Service tax and cess are added to the item-tax base only when G_VATonST is
                ' nonzero.
                If G_VATonST = 0 Then
                    STAMT11 = 0
                Else
                    STAMT11 = ServiceTaxR + CessR
                End If
                Dim TaxAmt1 As Decimal
                If G_STSet = 0 Then
                    ' For example, base 200 plus service charge 20 at tax 5 gives 11.00. With
                    ' G_STSet nonzero and a discount of 20 it gives 10.00.
                    TaxAmt1 = ((BaseTotal1 + SCAMT11 + STAMT11) * GiveNothing(Grid1.Rows(I).Cells("tax").Value, 0)) / 100
                Else
                    TaxAmt1 = ((BaseTotal1 + SCAMT11 + STAMT11 - BaseDisc1) * GiveNothing(Grid1.Rows(I).Cells("tax").Value, 0)) / 100
                End If

                TaxAmt1 = Math.Round(TaxAmt1, 2)
                Grid1.Rows(I).Cells("taxamt").Value = TaxAmt1
                TotalTax = TotalTax + TaxAmt1
                BaseDiscount = BaseDiscount + BaseDisc1

                m_ServiceTax = m_ServiceTax + ServiceTaxR
                m_CESS = m_CESS + CessR
                M_CESS2 = M_CESS2 + m_Cess21
                ' On the inclusive path, whenever rounding makes the rebuilt row total exceed rate
                ' times quantity, the excess is added to TBDiscount. This keeps the bill at the
                ' entered price.
                If SCAPP = "Y" Then
                    If (Grid1.Rows(I).Cells("rate").Value * GiveNull(Grid1.Rows(I).Cells("qty").Value, 0, 0)) < (Grid1.Rows(I).Cells("rate1").Value * GiveNull(Grid1.Rows(I).Cells("qty").Value, 0, 0) + CessR + ServiceTaxR - BaseDisc1 + m_SCAmt1 + TaxAmt1) Then
                        Initialised = False
                        TBDiscount.Text = Math.Round(Val(TBDiscount.Text) + (Grid1.Rows(I).Cells("rate1").Value * GiveNull(Grid1.Rows(I).Cells("qty").Value, 0, 0) + CessR + ServiceTaxR - BaseDisc1 + m_SCAmt1 + TaxAmt1 - Grid1.Rows(I).Cells("rate").Value * GiveNull(Grid1.Rows(I).Cells("qty").Value, 0, 0)), 2)
                        Initialised = True
                    End If
                End If
            Else
                ' No-tax rows still carry a service charge, but their service tax, cess and item
                ' tax are recorded as zero.
                ServiceTaxR = 0
                CessR = 0
                m_Cess21 = 0
                m_SCAmt1 = 0
                If SCR > 0 Then
                    If G_SCSet = 0 Then
                        m_SCAmt1 = (BaseTotal1 * SCR) / 100
                    Else
                        m_SCAmt1 = ((BaseTotal1 - BaseDisc1) * SCR) / 100
                    End If
                End If
                m_SCAmt1 = Math.Round(m_SCAmt1, 2)
                Grid1.Rows(I).Cells("sc1").Value = m_SCAmt1
                m_SCAmt = m_SCAmt + m_SCAmt1

                Grid1.Rows(I).Cells("st1").Value = ServiceTaxR
                Grid1.Rows(I).Cells("cess1").Value = CessR
                Grid1.Rows(I).Cells("cess2").Value = m_Cess21
                Grid1.Rows(I).Cells("taxamt").Value = 0
                Baserate = Baserate + BaseTotal1
            End If
        Next I
        LabelST.Text = Trim(Format(m_ServiceTax, "#0.00"))
        Labelcess1.Text = Trim(Format(m_CESS, "#0.00"))
        Labelcess2.Text = Trim(Format(M_CESS2, "#0.00"))
        ' nDiscount includes any excess that the inclusive path added to TBDiscount.
        nDiscount = Val(TBDiscount.Text)
        m_ROffType = "D"
        m_rOff = 0
        ' Int truncates down, so TotalBilledR minus TotalBilledR1 is the fractional part used for
        ' the round-off.
        TotalBilledR = Baserate + TotalTax + m_SCAmt - BaseDiscount + m_ServiceTax + m_CESS + M_CESS2 + PackingCharges - nDiscount
        TotalBilledR1 = Int(TotalBilledR)
        ' With G_KitRoff 1, a fraction of .5 or more rounds up (type C, amount 1 minus the
        ' fraction). Otherwise only fractions above .5 round up, and exactly .5 is left in the
        ' total. For example, 1234.60 becomes 1235.00 and 1234.30 becomes 1234.00.
        If ROFF = "Y" Then
            m_rOff = TotalBilledR - TotalBilledR1
            If G_KitRoff = 1 Then
                If CDbl(m_rOff) >= 0.5 Then
                    m_rOff = 1 - m_rOff
                    m_ROffType = "C"
                End If
            Else
                If CDbl(m_rOff) > 0.5 Then
                    m_rOff = 1 - m_rOff
                    m_ROffType = "C"
                ElseIf m_rOff = 0.5 Then
                    m_rOff = 0
                End If
            End If
        End If
        ' Exits before the labels are updated and before Opened is set, which includes the case
        ' where the rows sum to zero.
        If Baserate = 0 Then
            MsgBox("There are no items entered")
            Exit Sub
        End If
        Label21.Text = Format(Baserate, "#0.00")
        Label22.Text = Format(TotalTax, "#0.00")
        Label23.Text = Format(m_SCAmt, "#0.00")
        ' This gross total is before item discounts, the typed discount and the round-off.
        Label24.Text = Format(Baserate + TotalTax + m_SCAmt + m_ServiceTax + m_CESS + M_CESS2 + PackingCharges, "#0.00")
        ' The round-off is added for type C and subtracted for type D.
        M_PreFInal = Baserate + TotalTax + m_SCAmt + IIf(m_ROffType = "C", m_rOff, -m_rOff) - BaseDiscount + m_ServiceTax + m_CESS + M_CESS2 + PackingCharges - nDiscount
        ' PPCAmt(0) is deducted only for this displayed figure, not from M_PreFInal.
        Label20.Text = Format(M_PreFInal - PPCAmt(0), "#0.00")
        ' m_rOff is kept signed afterwards, and Label25 shows it together with the item discounts.
        m_rOff = IIf(m_ROffType = "C", m_rOff, -m_rOff)
        Label25.Text = Format(m_rOff + BaseDiscount, "#0.00")
        If GoForward = 0 Then Opened = True
    End Sub

    ''' <summary>
    ''' Empties the item grid and moves focus to its first cell for fresh entry.
    ''' </summary>
    Public Sub InitGrid1()
        Grid1.Rows.Clear()
        Grid1.CurrentCell = Grid1(0, 0)
        Grid1.Focus()
    End Sub
    ''' <summary>
    ''' Has no effect until a financial year has been resolved by UpdateItems.
    ''' </summary>
    Sub updtGLAcs()
        If m_Fy = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        With KitPayment1
            .CNSTRKP = CnString
            .mFY = m_Fy
            .Getdata()
            ' The general-ledger form is attached only when permission check 846 passes.
            If PWCheck1(846, 0, 0, 0) Then .GLForm = Frm_GLOpen1 Else .GLForm = Nothing
            .OBJ = MEB_Pax
            .BTN = BtnGenerate
        End With
        ' The payment tab follows the index of the selected payment mode, so both lists must keep
        ' the same order.
        KitPayment1.TabControl1.SelectedIndex = ComboPaymentMode.SelectedIndex
        Me.Cursor = Cursors.Default
    End Sub
    Sub UpDtFree()
        ' Reads party codes with upper-cased names, ordered by name, into a local DataSet.
        Dim da As New SqlDataAdapter("select code,name=upper(name) from comparty order by name", CnString)
        Dim ds As New DataSet
        da.Fill(ds, "comparty")
    End Sub
    Sub UpdateItems()
        ' Like DoTotal, this is skipped while Changing is set or when no outlet row is selected.
        If Changing Then Exit Sub
        Dim d As DataRowView
        Dim cmdstr As String, SCAPP As String
        ' SCAPP first holds the join of item master to item prime on icode. It is wrapped as a
        ' subquery when the list query is built.
        SCAPP = "SELECT dbo.KITMAST.outlet, dbo.KITMAST.CODE, dbo.KITMAST.RATE, dbo.KITMAST.TAX, dbo.KITMAST.NOTAXCATEGORY, dbo.KITMAST.RATE1, dbo.KITMAST.RATE2, dbo.KITMAST.STATUS, dbo.KITMAST.ICODE, dbo.kitprime.name,dbo.kitprime.class, dbo.kitprime.grp, dbo.kitprime.rcode, dbo.kitprime.subclass, dbo.kitprime.NoRate, dbo.kitprime.shcode, dbo.kitprime.preference, dbo.kitprime.shcodeud, dbo.kitprime.hsn, dbo.kitprime.TAXOrGST FROM dbo.KITMAST INNER JOIN dbo.kitprime ON dbo.KITMAST.ICODE = dbo.kitprime.icode"
        If ComboBox2.SelectedItem Is Nothing Then Exit Sub
        d = ComboBox2.SelectedItem
        m_Outlet = d("ocode")
        G_Cutter = GiveNull(d("g_cutter"), 0, 0)
        Dim dsex As New DataSet
        ' Sets the outlet's service-tax eligibility from its servicetax flag, which DoTotal later
        ' reads.
        If ExecuteSQLDs(dsex, "select * from outlet where code=" & m_Outlet, "ds1", 10000000, 0, "org") Then m_ServicetaxEligible = dsex.Tables("ds1").Rows(0)("servicetax") = "Y"
        Dim dtext As String
        ' When CheckBox2 is checked the tax and cess names are looked up for the picker's date,
        ' otherwise for today.
        If CheckBox2.Checked Then
            dtext = Format(DateTimePicker1.Value, "dd MMM yyyy")
        Else
            dtext = Format(Now, "dd MMM yyyy")

        End If
        Labelcessname1.Text = GetCessNameR(dtext, dsex.Tables("ds1").Rows(0)("sttableno"))
        Labelcessname2.Text = GetCessNameR2(dtext, dsex.Tables("ds1").Rows(0)("sttableno"))
        Labelgst.Text = GetTaxNameR(dtext, dsex.Tables("ds1").Rows(0)("sttableno"), "sttabler")

        Dim Name As String
        ' Everything below runs only for outlets configured for channel bills.
        If CheckConfigforChannelBills(m_Outlet) Then
            cmdstr = "select * from co_rest_ol where ocode=" & m_Outlet
            Dim dr1 = GetDR(cmdstr, 0, 1000000)
            If IsNothing(dr1) = False Then
                m_Company = dr1("cocode")
                m_Channel = dr1("rcode")
                ' A billdate on the same day as the fixed literal is replaced by the current time.
                ' If no year is found, the lookup is retried with the current time.
                m_Fy = GetFY(m_Company, IIf(DateDiff(DateInterval.Day, dr1("billdate"), #4/1/2000#) = 0, Now, dr1("billdate")), "")
                If m_Fy = 0 Then m_Fy = GetFY(m_Company, Now, "")
            End If
            updtGLAcs()
            If CheckBox1.Checked Then
                ' Checked, a name reads as first letter, short code, then the full name;
                ' unchecked, it is wrapped in dots.
                Name = "substring(name,1,1) + ltrim(rtrim(str(shcode))) + ' ' + name  as name"
            Else
                Name = "'.' + rtrim(name) + '.' as name "
            End If
            Dim Rate1 As String = ""
            ' Label4's caption picks the rate column. Any other caption leaves Rate1 empty.
            Select Case Label4.Text
                Case "Rate Type 1"
                    Rate1 = "rate"
                Case "Rate Type 2"
                    Rate1 = "rate1"
                Case "Rate Type 3"
                    Rate1 = "rate2"
            End Select
            ' Lists only items with blank status, this outlet and norate Y, by name. str1 gains
            ' the item's preference after a separator when one exists.
            SCAPP = "Select code," & Rate1 & " as rate," & Name & ", tax ,'Anything Specific***Pack for Take-Away'+ case when isnull(preference,'') <> '' then '***' else '' end + preference str1,(dbo.getpreference(preference)) str2 ,taxorgst,NOTAX=ISNULL(NOTAXCATEGORY,0) from (" & SCAPP & ") kitmast_v where status=' ' and outlet=" & d("ocode") & "  and norate='Y' order by name"
            PBList1.CNSTR = CnString
            PBList1.SQL = SCAPP
            PBList1.DPMember = "name"
            PBList1.VALMember = "code"
            PBList1.GetData()
            With KitPayment1
                ' The payment button uses the same permission check as the ledger form in
                ' updtGLAcs.
                .Button1.Enabled = PWCheck1(846, 0, 0, 0)
                .CNSTRKP = CnString
                .mFY = m_Fy
                .Getdata()
            End With
        End If

    End Sub

    Private Sub Frm_FlexiRateBilling_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, maximizing the form and restoring ListBox1's saved location.
        WindowState = FormWindowState.Maximized
        ListBox1.Location = My.Settings.FlexiRateBilling
    End Sub

    Private Sub Frm_FlexiRateBilling_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

End Class
