' Computes a kitchen order's totals from the rows of Grid1 and shows them in the form's labels,
' with helpers that clear the grid, set up the payment control and load a party list. DoTotal
' reads tax, service-charge and round-off settings from the selected ComboBox2 row and from outlet
' tables. For each grid row it works out the net rate, amount, discount, service charge and taxes,
' the taxes coming from stored procedures, and writes them back into the row's cells. The class
' fields keep the summed charges, round-off and final amount after the call. InitGrid1 sets
' Changing while it clears the grid, so any DoTotal call made meanwhile returns at once.
Option Compare Text
Imports System.Data.SqlClient
Imports PowerReports
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Drawing.Printing
Partial Public Class Frm_KitchenNEW
    Inherits System.Windows.Forms.Form

    Dim MnDiscGST As Decimal
    Public G_SHOWSC As Boolean
    Dim PackingCharges As Decimal
    Dim nDiscount As Decimal
    ''' <summary>
    ''' Final bill amount from DoTotal, before PPCAmt(0) is subtracted for display.
    ''' </summary>
    Dim M_PreFInal As Decimal
    Dim m_ServicetaxEligible As Boolean
    Dim m_ServiceTax As Decimal
    Dim m_CESS As Decimal
    Dim m_CESS2 As Decimal
    Dim m_CESS21 As Decimal
    ''' <summary>
    ''' While True, DoTotal returns immediately; InitGrid1 raises it around the grid clear.
    ''' </summary>
    Dim Changing As Boolean
    Dim m_Outlet, m_Fy As Long
    Dim Opened As Boolean
    ''' <summary>
    ''' "D" means the fraction is dropped (subtracted) and "C" means the total is rounded up
    ''' (added).
    ''' </summary>
    Dim m_ROffType As Char
    Dim m_rOff As Decimal
    Dim m_SCAmt As Decimal
    Dim m_SCAmt1 As Decimal
    Dim G_SCSet, G_STSet As Int16
    Dim GuestDetails As Boolean

    ''' <summary>
    ''' Only when GoForward is 0 does a completed run set Opened; a run that exits early leaves
    ''' Opened untouched.
    ''' </summary>
    Sub DoTotal(Optional ByVal GoForward As Int16 = 0)
        Dim GrossTotal As Decimal

        If Changing Then Exit Sub
        setPC()

        Dim DS As New DataSet
        Dim DRV As DataRowView = ComboBox2.SelectedItem
        Dim TaxOrNoTax As Decimal

        Dim vat As Decimal
        Dim amt, m_rOff2 As Decimal
        ' Option Compare Text makes the later "Y"/"N" tests on these settings case-insensitive.
        Dim G_Taxinclusive() As Char = DRV("g_staxincl")
        Dim scrate As Decimal = DRV("scrate")
        Dim rnd() As Char = DRV("roundoff")
        Dim rrate, round, DiscPer As Decimal
        Dim ramt, rtaxamt, rtax1, rtaxamt1, rdisc1, rsc1 As Decimal
        Dim Row As DataRow
        Dim i As Integer
        If G_SHOWSC Then scrate = Val(TBSC.Text)
        nDiscount = Val(TBDiscount.Text)

        Row = GetDR("select * from outlet where code=" & m_Outlet, 0, 1000000)
        ' The outlet's STTABLENO is kept in i for the packing-charges name lookup near the end.
        i = Row("STTABLENO")
        ' Minutes since midnight, e.g. 14:35 gives 875, compared with stime/etime "HH:MM" strings
        ' converted the same way in SQL.
        Dim m_entrycurtime As Integer = Now.TimeOfDay.Hours * 60 + Now.TimeOfDay.Minutes
        ' A happy-hours discount rate is filled in only when no discount percentage is already
        ' entered.
        If Val(DiscountText.Text) = 0 Then
            Row = GetDR("select * from happyhours where outlet=" & m_Outlet & " and datediff(d,'1 jan 2000',getdate()) between datediff(d,'1 jan 2000',sdt) and datediff(d,'1 jan 2000',edt) and " & m_entrycurtime & " between  cast(substring(stime,1,2) as int) * 60 + cast(substring(stime,4,2) as int )  and   cast(substring(etime,1,2) as int) * 60 + cast(substring(etime,4,2) as int ) ", 0, 1000000)
            If Not IsNothing(Row) Then
                DiscountText.Text = Format(Row("drate"), "#0.00")
            End If
        End If
        ' Abs makes a typed negative percentage act as the same positive one.
        DiscPer = Math.Abs(Val(DiscountText.Text))
        G_STSet = DRV("stset")
        G_SCSet = DRV("scset")
        G_VATonST = DRV("VATONST")
        Dim DrComp As DataRow
        ' Apostrophes in the computer name are doubled so the name stays one SQL literal.
        DrComp = GetDR("select * from outletcomputersetting where code=" & m_Outlet & " and computer='" & Replace(ThisComputerName, "'", "''") & "'", 0, 1000000)

        If IsNothing(DrComp) = False Then GuestDetails = DrComp("guestdetails") Else GuestDetails = False
        ' These fields keep their values between calls, so they are reset before the row loop adds
        ' to them.
        m_SCAmt = 0
        m_ServiceTax = 0
        m_CESS = 0
        m_CESS2 = 0
        m_CESS21 = 0
        For j As Integer = 0 To Grid1.Rows.Count - 1
            If G_Taxinclusive = "Y" Then
                'tax inclusive
                If GiveNull(Grid1.Rows(j).Cells("tax").Value, 0, 0) = 0 Then
                    Grid1.Rows(j).Cells("rate1").Value = Grid1.Rows(j).Cells("rate").Value
                Else
                    ' Tax-inclusive rates are reduced to the pre-tax rate, e.g. 118 with tax 18
                    ' gives 118*100/118 = 100; this reads column index 1.
                    Grid1.Rows(j).Cells("rate1").Value = (GiveNull(Grid1.Rows(j).Cells(1).Value, 0, 0) * 100) / (100 + GiveNull(Grid1.Rows(j).Cells("tax").Value, 0, 0))
                End If
            Else
                Grid1.Rows(j).Cells("rate1").Value = Grid1.Rows(j).Cells("rate").Value
            End If
            Grid1.Rows(j).Cells("rate1").Value = Math.Round(Val(Grid1.Rows(j).Cells("rate1").Value), 2)
            ' Example: rate1 100 and qty 3 give amt 300.
            amt = Val(Grid1.Rows(j).Cells("rate1").Value) * Val(GiveNull(Grid1.Rows(j).Cells("qty").Value, 0, 0))
            Grid1.Rows(j).Cells("amt1").Value = amt
            ' Line discount is rounded to one decimal, e.g. 5% of 300 gives 15.0.
            rdisc1 = Math.Round(amt * DiscPer / 100, 1)
            Grid1.Rows(j).Cells("disc1").Value = rdisc1
            ' Rows with NOTAX 0 get service charge and taxes; other rows fall to the Else branch
            ' with service charge only.
            If Grid1.Rows(j).Cells("NOTAX").Value = 0 Then
                m_SCAmt1 = 0
                If scrate > 0 Then
                    ' G_SCSet 0 charges service on the gross amount, otherwise after discount,
                    ' e.g. 10% on 300 gives 30, or 28.5 after a 15 discount.
                    If G_SCSet = 0 Then
                        m_SCAmt1 = amt * scrate / 100
                    Else
                        m_SCAmt1 = ((amt - rdisc1) * (scrate) / 100)
                    End If
                End If
                m_SCAmt1 = Math.Round(m_SCAmt1, 2)
                Grid1.Rows(j).Cells("sc1").Value = m_SCAmt1
                m_SCAmt = m_SCAmt + m_SCAmt1
                ' The service charge joins the item-tax base only when setting G_SCVAT is 1.
                If RSSETTING("G_SCVAT") = 1 Then
                    rsc1 = m_SCAmt1
                Else
                    rsc1 = 0
                End If
                ' Per-row tax values are zeroed first so a row whose lookup is skipped or fails
                ' writes zeros.
                rtaxamt1 = 0
                rtax1 = 0
                m_CESS21 = 0
                Grid1.Rows(j).Cells("st1").Value = rtax1
                Grid1.Rows(j).Cells("cess1").Value = rtaxamt1
                Grid1.Rows(j).Cells("cess2").Value = m_CESS21
                ' When taxorgst is 0 the service-tax lookup runs only if m_ServicetaxEligible; any
                ' other value always runs it.
                If Grid1.Rows(j).Cells("taxorgst").Value = 0 Then
                    If m_ServicetaxEligible Then
                        ' With G_STONSC 1 the service charge is part of the base passed to the tax
                        ' procedure.
                        If G_STONSC = 1 Then
                            rrate = (amt + m_SCAmt1 - rdisc1)
                        Else
                            rrate = (amt - rdisc1)
                        End If
                        If G_Taxinclusive = "N" Then
                            ' getServiceTaxr returns st, cs and cess2 for the base amount as
                            ' output parameters, read from the first row of table ds1.
                            If ExecuteSQLDs(DS, "set nocount on " & _
                        "declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) " & _
                        "exec getServiceTaxr " & rrate & ",'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out " & _
                        "set nocount off select st=@st ,cs=@cs,cess2=@cess2 ", "ds1", 10000000, 0, "org") Then
                                rtax1 = DS.Tables("ds1").Rows(0).Item("st")
                                rtaxamt1 = DS.Tables("ds1").Rows(0).Item("cs")
                                m_CESS21 = DS.Tables("ds1").Rows(0).Item("cess2")
                            End If
                        Else
                            ' getServiceTaxr1 also returns an amount that replaces the row's rate1
                            ' (amount divided by qty), amt1 and the working amt.
                            If ExecuteSQLDs(DS, "set nocount on " & _
                        "declare @amt1 money declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) " & _
                        "exec getServiceTaxr1 " & rrate & ",'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out,@amt1 out " & _
                        "set nocount off select st=@st ,cs=@cs,cess2=@cess2,amt=@amt1 ", "ds1", 10000000, 0, "org") Then
                                rtax1 = DS.Tables("ds1").Rows(0).Item("st")
                                rtaxamt1 = DS.Tables("ds1").Rows(0).Item("cs")
                                m_CESS21 = DS.Tables("ds1").Rows(0).Item("cess2")
                                ' Any exception in these assignments is ignored and the row keeps
                                ' its earlier rate and amount.
                                Try
                                    Grid1.Rows(j).Cells("rate1").Value = DS.Tables("ds1").Rows(0).Item("amt") / Grid1.Rows(j).Cells("qty").Value
                                    Grid1.Rows(j).Cells("amt1").Value = DS.Tables("ds1").Rows(0).Item("amt")
                                    amt = DS.Tables("ds1").Rows(0).Item("amt")
                                Catch ex As Exception

                                End Try
                            End If
                        End If
                    End If
                    Grid1.Rows(j).Cells("st1").Value = rtax1
                    Grid1.Rows(j).Cells("cess1").Value = rtaxamt1
                    Grid1.Rows(j).Cells("cess2").Value = m_CESS21
                    Dim DrOut As DataRow
                    DrOut = GetDR("select * from outlet where code=" & m_Outlet, 0, 1000000)
                    ' Shows the first element returned by GetServiceTaxName for the outlet's tax
                    ' table and the current date.
                    LabelSTNAME.Text = GetServiceTaxName("sttabler", DrOut("sttableno"), Now())(0)
                Else
                    ' Same lookup as the eligible path above, used for rows whose taxorgst is
                    ' non-zero.
                    If G_STONSC = 1 Then
                        rrate = (amt + m_SCAmt1 - rdisc1)
                    Else
                        rrate = (amt - rdisc1)
                    End If

                    If G_Taxinclusive = "N" Then
                        If ExecuteSQLDs(DS, "set nocount on " & _
                    "declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) " & _
                    "exec getServiceTaxr " & rrate & ",'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out " & _
                    "set nocount off select st=@st ,cs=@cs,cess2=@cess2 ", "ds1", 10000000, 0, "org") Then
                            rtax1 = DS.Tables("ds1").Rows(0).Item("st")
                            rtaxamt1 = DS.Tables("ds1").Rows(0).Item("cs")
                            m_CESS21 = DS.Tables("ds1").Rows(0).Item("cess2")
                        End If
                    Else
                        If ExecuteSQLDs(DS, "set nocount on " & _
                    "declare @amt1 money declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) " & _
                    "exec getServiceTaxr1 " & rrate & ",'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out,@amt1 out " & _
                    "set nocount off select st=@st ,cs=@cs,cess2=@cess2,amt=@amt1 ", "ds1", 10000000, 0, "org") Then
                            rtax1 = DS.Tables("ds1").Rows(0).Item("st")
                            rtaxamt1 = DS.Tables("ds1").Rows(0).Item("cs")
                            m_CESS21 = DS.Tables("ds1").Rows(0).Item("cess2")
                            Try
                                Grid1.Rows(j).Cells("rate1").Value = DS.Tables("ds1").Rows(0).Item("amt") / Grid1.Rows(j).Cells("qty").Value
                                Grid1.Rows(j).Cells("amt1").Value = DS.Tables("ds1").Rows(0).Item("amt")
                                amt = DS.Tables("ds1").Rows(0).Item("amt")
                            Catch ex As Exception

                            End Try
                        End If
                    End If
                    Grid1.Rows(j).Cells("st1").Value = rtax1
                    Grid1.Rows(j).Cells("cess1").Value = rtaxamt1
                    Grid1.Rows(j).Cells("cess2").Value = m_CESS21
                    Dim DrOut As DataRow
                    DrOut = GetDR("select * from outlet where code=" & m_Outlet, 0, 1000000)
                    LabelSTNAME.Text = GetServiceTaxName("sttabler", DrOut("sttableno"), Now())(0)

                End If
                ' When G_VATonST is non-zero, the row's service tax and both cesses are added to
                ' the base for the item tax.
                If G_VATonST = 0 Then
                    'do not add
                    round = 0
                Else
                    round = rtax1 + rtaxamt1 + m_CESS21
                End If

                ' G_STSet 0 taxes the undiscounted base, e.g. 300 at 5% gives 15; otherwise (300 -
                ' 15) at 5% gives 14.25.
                If G_STSet = 0 Then
                    rtaxamt = (amt + rsc1 + round) * Givenothing(Grid1.Rows(j).Cells("tax").Value, 0) / 100
                Else
                    rtaxamt = (amt + rsc1 + round - rdisc1) * Givenothing(Grid1.Rows(j).Cells("tax").Value, 0) / 100
                End If
                rtaxamt = Math.Round(rtaxamt, 2)
                Grid1.Rows(j).Cells("taxamt").Value = rtaxamt
                ' GrossTotal sums item taxes and TaxOrNoTax sums line discounts, the latter only
                ' for taxable rows.
                GrossTotal = GrossTotal + rtaxamt
                TaxOrNoTax = TaxOrNoTax + rdisc1
                m_ServiceTax += rtax1
                m_CESS += rtaxamt1
                m_CESS2 += m_CESS21
                vat = vat + amt
            Else
                ' Non-taxable rows get a service charge but zero taxes, and their discount is not
                ' added to TaxOrNoTax.
                rtax1 = 0
                rtaxamt1 = 0
                m_CESS21 = 0
                m_SCAmt1 = 0
                If scrate > 0 Then
                    If G_SCSet = 0 Then
                        m_SCAmt1 = amt * scrate / 100
                    Else
                        m_SCAmt1 = (amt - rdisc1) * (scrate) / 100
                    End If
                End If
                m_SCAmt1 = Math.Round(m_SCAmt1, 2)
                Grid1.Rows(j).Cells("sc1").Value = m_SCAmt1
                m_SCAmt = m_SCAmt + m_SCAmt1
                Grid1.Rows(j).Cells("st1").Value = rtax1
                Grid1.Rows(j).Cells("cess1").Value = rtaxamt1
                Grid1.Rows(j).Cells("cess2").Value = m_CESS21
                Grid1.Rows(j).Cells("taxamt").Value = 0
                vat = vat + amt
            End If
        Next
        MnDiscGST = 0
        ' A flat discount gets its own tax split; its cesses are taken off the totals and its st
        ' part is kept in MnDiscGST for the final amount.
        If Val(TBDiscount.Text) > 0 Then
            If ExecuteSQLDs(DS, "set nocount on " & _
            "declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) " & _
            "exec getServiceTaxr " & Val(TBDiscount.Text) & ",'" & FormatDate(Now, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out " & _
            "set nocount off select st=@st ,cs=@cs,cess2=@cess2 ", "ds1", 10000000, 0, "org") Then
                rtax1 = DS.Tables("ds1").Rows(0).Item("st")
                rtaxamt1 = DS.Tables("ds1").Rows(0).Item("cs")
                m_CESS21 = DS.Tables("ds1").Rows(0).Item("cess2")
                m_CESS -= rtaxamt1
                m_CESS2 -= m_CESS21
                MnDiscGST = rtax1
            End If
        End If

        LabelST.Text = Trim(Format(m_ServiceTax, "#0.00"))
        Labelcess1.Text = Trim(Format(m_CESS, "#0.00"))
        Labelcess2.Text = Trim(Format(m_CESS2, "#0.00"))
        LabelPKGCHGSName.Text = GetPkgChgsName(Format(Now, "dd MMM yyyy"), i, "sttabler")
        m_ROffType = "D"
        m_rOff = 0
        ' Pre-round total: amounts plus item tax, service charge, service tax and cesses, less
        ' line discounts.
        m_rOff2 = vat + GrossTotal + m_SCAmt - TaxOrNoTax + m_ServiceTax + m_CESS + m_CESS2
        ' Only totals of at least 1 are rounded.
        If m_rOff2 > 0 AndAlso m_rOff2 >= 1 Then
            ramt = Int(m_rOff2)
            If rnd = "Y" Then
                m_rOff = m_rOff2 - ramt
                ' With G_KitRoff 1 a fraction of .5 or more rounds up, e.g. 245.50 gives m_rOff
                ' 0.50 type C; otherwise exactly .5 makes m_rOff 0, leaving 245.50 unrounded.
                If G_KitRoff = 1 Then
                    If m_rOff >= 0.5 Then
                        m_rOff = 1 - m_rOff
                        m_ROffType = "C"
                    End If
                Else
                    ' Example: 245.70 gives fraction 0.70, so m_rOff 0.30 type C adds up to 246;
                    ' 245.30 keeps type D and 0.30 is subtracted.
                    If m_rOff > 0.5 Then
                        m_rOff = 1 - m_rOff
                        m_ROffType = "C"
                    ElseIf m_rOff = 0.5 Then
                        m_rOff = 0
                    End If
                End If
            End If
        End If
        ' A zero amount total stops before any total label is set and before Opened, though the
        ' round-off fields are already updated.
        If vat = 0 Then
            MsgBox("There are no items entered")
            Exit Sub
        End If
        Label21.Text = Format(vat, "#0.00")
        Label22.Text = Format(GrossTotal, "#0.00")
        Label23.Text = Format(m_SCAmt, "#0.00")
        ' Label24 shows the sum before discounts and round-off, including packing charges.
        Label24.Text = Format(vat + GrossTotal + m_SCAmt + m_ServiceTax + m_CESS + m_CESS2 + PackingCharges, "#0.00")
        LabelNDiscGST.Text = Format(MnDiscGST, "#0.00")
        ' Example: 300 + 14.25 + 28.5 - 15 with no other charges gives 327.75; type C 0.25 makes
        ' it 328.
        M_PreFInal = vat + GrossTotal + m_SCAmt + (IIf(m_ROffType = "C", m_rOff, m_rOff * -1)) - TaxOrNoTax + m_ServiceTax + m_CESS - nDiscount + m_CESS2 + PackingCharges - MnDiscGST
        Label20.Text = Format(M_PreFInal - PPCAmt(0), "#0.00")
        ' Stored signed from here on: positive when rounding up, negative when dropping the
        ' fraction.
        m_rOff = IIf(m_ROffType = "C", m_rOff, m_rOff * -1)
        ' Label25 combines the signed round-off with the summed line discounts.
        Label25.Text = Format(m_rOff + TaxOrNoTax, "#0.00")
        If GoForward = 0 Then Opened = True
    End Sub
    Sub InitGrid1()
        Changing = True
        Grid1.Rows.Clear()
        Grid1.CurrentCell = Grid1(0, 0)
        Grid1.Focus()
        Changing = False
    End Sub
    Sub updtGLAcs()
        ' Nothing is set up until a financial year is known.
        If m_Fy = 0 Then Exit Sub
        Cursor = Cursors.WaitCursor
        ' The payment control receives the connection string and year before its Getdata loads
        ' data.
        With KitPayment1
            .CNSTRKP = CnString
            .mFY = m_Fy
            .Getdata()

            ' Frm_GLOpen1 is handed over only when PWCheck1 passes; otherwise the control gets
            ' Nothing.
            If PWCheck1(846, 0, 0, 0) Then
                .GLForm = Frm_GLOpen1
            Else
                .GLForm = Nothing
            End If
            ' TBPCAmt and BtnGenerate are passed to the control as its OBJ and BTN.
            .OBJ = TBPCAmt
            .BTN = BtnGenerate
        End With
        ' The payment tab is chosen by the same index as the payment-mode combo, so both lists
        ' must be in the same order.
        KitPayment1.TabControl1.SelectedIndex = ComboPaymentMode.SelectedIndex
        Cursor = Cursors.Default
    End Sub
    Sub UpDtFree()
        ' Loads party codes with upper-cased names, ordered by name, into a local dataset.
        Dim dap As New SqlClient.SqlDataAdapter("select code,name=upper(name) from comparty order by name", CnString)
        Dim ds As New DataSet
        dap.Fill(ds, "comparty")
    End Sub
End Class
