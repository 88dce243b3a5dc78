' Loads a saved bill's item lines into Grid1, lets the user edit, add or delete lines, recomputes
' every line's rate, discount, service charge and taxes, and saves the result through a stored
' procedure. FillGrid must run first: it reads the header (kithist1), the lines (kithist) and the
' outlet settings into form fields that GridToT and the editors depend on. GridToT is the single
' calculation routine; the Next button, the grid's Insert key and the discount, service-charge,
' packing and part-payment text boxes all call it. DiscountUpdate stays True while FillGrid fills
' those boxes, so their TextChanged handlers skip GridToT. ButtonFinish copies the grid into a
' scratch table and passes it, with the totals, to pbpk1106.
Option Compare Text

Public Class Frm_EditKOT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tax computed on the flat discount in TBDiscount. FillGrid loads it from kithist1.ndiscgst,
    ''' and every GridToT call recomputes it; it is subtracted from the totals and passed to
    ''' pbpk1106.
    ''' </summary>
    Dim MnDiscGST As Decimal
    Dim SQL As String
    ''' <summary>
    ''' Bill number, copied from G_KOT_CM_Bno on load; every kithist and kithist1 query is filtered
    ''' by it.
    ''' </summary>
    Dim M_BNo As Integer
    ''' <summary>
    ''' Holds the kithist1, kithist and outlet tables that FillGrid fills by name.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim m_Outlet As Integer
    ''' <summary>
    ''' Rate type 0, 1 or 2, which picks the rate, rate1 or rate2 column in FillCombo; LabelRateType
    ''' cycles it and ButtonFinish sends it to pbpk1106.
    ''' </summary>
    Dim M_RType As Short
    Dim G_Channel As Integer
    ''' <summary>
    ''' Outlet settings read in FillGrid. G_STaxIncl "Y" means item rates include tax, so GridToT
    ''' backs the tax out. T_KIT_Disc and T_KIT_Sc decide whether line tax and service charge are
    ''' taken after the line discount.
    ''' </summary>
    Dim G_STaxIncl As String
    Dim G_RoundOff As String
    Dim T_KIT_Disc As Integer
    Dim T_KIT_Sc As Integer
    ''' <summary>
    ''' True only while ButtonSave adds a row, so Grid1_CellEnter does not copy the blank new row
    ''' into the editors before UpDateGrid1 reads them.
    ''' </summary>
    Dim NewItem As Boolean
    ''' <summary>
    ''' Set from the first bill line's item (norate = "Y"); it chooses which items FillCombo lists
    ''' and whether the rate box opens for typing.
    ''' </summary>
    Dim FlexiItem As Boolean
    ''' <summary>
    ''' Starts True, so no recalculation runs until FillGrid has finished setting the text boxes.
    ''' </summary>
    Dim DiscountUpdate As Boolean = True

    ''' <summary>
    ''' m_Tamt is reused: first as each line's taxable base for the tax procedures, then as the
    ''' grand total before round-off; m_Tamt1 holds that total's integer part.
    ''' </summary>
    Dim m_Tamt As Decimal, m_Tamt1 As Decimal
    ''' <summary>
    ''' Magnitude of the round-off; m_rofftype is "C" when the total is rounded up and "D" when
    ''' rounded down. After GridToT, m_Roff holds the signed value.
    ''' </summary>
    Dim m_Roff As Decimal
    Dim m_rofftype As String
    Dim m_ServicetaxEligible As Boolean
    Dim m_ServiceTax As Decimal
    Dim m_CESS As Decimal
    Dim m_CESS2 As Decimal
    Dim m_CESS21 As Decimal
    ''' <summary>
    ''' Bill date, used for every tax-rate and tax-name lookup.
    ''' </summary>
    Dim m_Txndt As Date
    ''' <summary>
    ''' Coupon amount from the header; it is subtracted only from the final payable, never from the
    ''' taxable totals.
    ''' </summary>
    Dim Couponamt As Decimal
    Dim nDiscount As Decimal
    Dim mPackingChgs As Decimal
    Dim m_MOP As Integer
    Dim m_MOP1 As Integer
    Dim mGNO1 As Integer
    Dim CRName As String
    Dim CRNum As String
    Dim CRBank As String
    ''' <summary>
    ''' Part payment from TbnUmber1; it is subtracted from LabelFinal only.
    ''' </summary>
    Dim m_PartPayment As Decimal
    ''' <summary>
    ''' Recomputes every grid row and then the bill totals. For each row it derives the pre-tax rate
    ''' (orate), the amount, the discount (disc1), the service charge (sc1) and the service tax and
    ''' cesses (st1, cess1, cess2) through SQL procedures, and then the item tax (tax). It sums
    ''' these, deducts the tax on the flat discount, applies the round-off rules, and writes all the
    ''' labels. The hidden cells it fills are what ButtonFinish saves.
    ''' </summary>
    Public Sub GridToT()
        Dim Rst As New DataSet

        ' The outlet flags are re-read on each call; if the query fails, m_ServicetaxEligible and
        ' G_VATonST keep their previous values.
        If ExecuteSQLDs(Rst, "select * from outlet where code=" & m_Outlet, "ds1", 10000000, 0, "org") = True Then
            m_ServicetaxEligible = (Rst.Tables("ds1").Rows(0).Item("servicetax") = "Y")
            G_VATonST = CInt(Rst.Tables("ds1").Rows(0).Item("vatonst"))
        End If

        Dim Tamtx As Decimal = 0
        Dim TAmt As Decimal = 0
        Dim TST As Decimal = 0
        Dim TDisc As Decimal = 0
        Dim iDamt As Decimal = 0
        Dim cess1 As Decimal = 0
        m_ServiceTax = 0
        m_CESS = 0
        m_CESS2 = 0
        ' Val returns 0 for blank or non-numeric text, so empty boxes count as no packing charge
        ' and no flat discount.
        mPackingChgs = Val((TBPackingChgs.Text))
        nDiscount = Val(TBDiscount.Text)

        Dim m_Discx As Decimal = 0
        Dim m_Scx As Decimal = 0
        Dim TSCP As Decimal = 0
        ' The discount and service-charge percentages are used only when positive; otherwise they
        ' stay 0.
        If Val(Discount.Text) > 0 Then m_Discx = CDec(Val(Discount.Text))
        If Val(ServiceCharges.Text) > 0 Then m_Scx = CDec(Val(ServiceCharges.Text))

        Dim mi As Decimal = 0
        ' mi is a Decimal used as the row index; the loop visits every row, including any blank
        ' one.
        While mi <= Grid1.Rows.Count - 1
            ' For taxorgst 0 rows, the stored strate is passed to GetKITVATRate with the bill date
            ' and outlet and replaced by its result; other rows keep the value they have.
            If Grid1.Rows(mi).Cells("taxorgst").Value = 0 Then
                Grid1.Rows(mi).Cells("strate").Value = GetKITVATRate(Givenothing(Grid1.Rows(mi).Cells("strate").Value, 0), m_Txndt, m_Outlet)
            Else
                Grid1.Rows(mi).Cells("strate").Value = Grid1.Rows(mi).Cells("strate").Value
            End If

            ' With tax-inclusive rates the tax is backed out: orate = rate × 100 / (100 + strate).
            ' For example, rate 105 at strate 5 gives 100.00. A zero strate leaves the rate as is.
            If G_STaxIncl = "Y" Then
                If Val(Grid1.Rows(mi).Cells("strate").Value) = 0 Then
                    Grid1.Rows(mi).Cells("orate").Value = Grid1.Rows(mi).Cells("rate").Value
                Else
                    Grid1.Rows(mi).Cells("orate").Value = (Val(Grid1.Rows(mi).Cells("rate").Value) * 100) / (100 + Val(Grid1.Rows(mi).Cells("strate").Value))
                End If
            Else
                Grid1.Rows(mi).Cells("orate").Value = Grid1.Rows(mi).Cells("rate").Value
            End If

            ' orate is rounded to 2 places before the amount is computed; orate 100 with qty 3
            ' gives "300.00".
            Grid1.Rows(mi).Cells("orate").Value = Math.Round(Val(Grid1.Rows(mi).Cells("orate").Value), 2)
            Grid1.Rows(mi).Cells("amount").Value = Format(Val(Grid1.Rows(mi).Cells("orate").Value) * Val(Grid1.Rows(mi).Cells("qty").Value), "#0.00")

            Dim mp As Decimal = Val(Grid1.Rows(mi).Cells("amount").Value)
            Dim TSc As Decimal = 0

            ' Line discount = amount × discount% / 100, rounded to one decimal: 333.33 at 10%
            ' gives 33.333, stored as 33.3.
            iDamt = Val(Grid1.Rows(mi).Cells("amount").Value) * m_Discx / 100
            iDamt = Math.Round(iDamt, 1)
            Grid1.Rows(mi).Cells("disc1").Value = iDamt
            ' NOTAX 0 marks a taxable line; other lines get only a service charge, in the Else
            ' branch further down.
            If Grid1.Rows(mi).Cells("NOTAX").Value = 0 Then
                TSc = 0
                If m_Scx > 0 Then
                    ' T_KIT_Sc 0 charges service on the gross amount, otherwise on the amount
                    ' after discount: 300 with a 30 discount at 10% gives 30 or 27.
                    If T_KIT_Sc = 0 Then
                        TSc = mp * m_Scx / 100
                    Else
                        TSc = (mp - iDamt) * m_Scx / 100
                    End If
                End If

                Grid1.Rows(mi).Cells("sc1").Value = TSc

                TSCP += TSc
                Dim TScVat As Decimal = 0
                ' With G_SCVAT = 1 the service charge becomes part of the base for the item tax
                ' below.
                If G_SCVAT = 1 Then
                    TScVat = TSc
                Else
                    TScVat = 0
                End If
                ' The per-line tax values are reset so that an ineligible outlet or a failed query
                ' leaves zeros in st1, cess1 and cess2.
                TST = 0
                cess1 = 0
                m_CESS21 = 0

                Grid1.Rows(mi).Cells("st1").Value = 0
                Grid1.Rows(mi).Cells("cess1").Value = 0
                Grid1.Rows(mi).Cells("cess2").Value = 0
                ' taxorgst 0 rows reach the tax procedures only when the outlet is flagged for
                ' service tax.
                If Grid1.Rows(mi).Cells("taxorgst").Value = 0 Then
                    If m_ServicetaxEligible Then
                        ' G_STONSC = 1 adds the service charge to the service-tax base.
                        If G_STONSC = 1 Then
                            m_Tamt = mp + TSc - iDamt
                        Else
                            m_Tamt = mp - iDamt
                        End If


                        ' For exclusive rates, getServiceTaxr returns st, cs and cess2 through
                        ' output parameters. nocount keeps the batch to the final one-row select
                        ' that is read as ds1.
                        If G_STaxIncl = "N" Then
                            If ExecuteSQLDs(Rst, "set nocount on declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 money exec getServiceTaxr " & m_Tamt & ",'" & FormatDate(m_Txndt, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out set nocount off select st=@st ,cs=@cs,cess2=@cess2 ", "ds1", 10000000, 0, "org") = True Then
                                TST = CDec(Rst.Tables("ds1").Rows(0).Item("st"))
                                cess1 = CDec(Rst.Tables("ds1").Rows(0).Item("cs"))
                                m_CESS21 = CDec(Rst.Tables("ds1").Rows(0).Item("cess2"))
                            End If
                        Else
                            ' For inclusive rates, getServiceTaxr1 also returns @amt1. It replaces
                            ' orate (amt / qty), amount and mp, so the item tax below uses that
                            ' amount. Any exception in these three assignments is ignored, and the
                            ' cells keep what was set before it.
                            If ExecuteSQLDs(Rst, "set nocount on declare @amt1 money declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) exec getServiceTaxr1 " & m_Tamt & ",'" & FormatDate(m_Txndt, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out,@amt1 out set nocount off select st=@st ,cs=@cs,cess2=@cess2,amt=@amt1 ", "ds1", 10000000, 0, "org") = True Then
                                TST = CDec(Rst.Tables("ds1").Rows(0).Item("st"))
                                cess1 = CDec(Rst.Tables("ds1").Rows(0).Item("cs"))
                                m_CESS21 = CDec(Rst.Tables("ds1").Rows(0).Item("cess2"))
                                Try
                                    Grid1.Rows(mi).Cells("orate").Value = Rst.Tables("ds1").Rows(0).Item("amt") / Grid1.Rows(mi).Cells("qty").Value
                                    Grid1.Rows(mi).Cells("amount").Value = Rst.Tables("ds1").Rows(0).Item("amt")
                                    mp = CDec(Rst.Tables("ds1").Rows(0).Item("amt"))
                                Catch ex As Exception

                                End Try
                            End If
                        End If
                        Grid1.Rows(mi).Cells("st1").Value = TST
                        Grid1.Rows(mi).Cells("cess1").Value = cess1
                        Grid1.Rows(mi).Cells("cess2").Value = m_CESS21
                    End If

                Else
                    m_Tamt = TSc

                    ' Rows with a non-zero taxorgst run the same tax procedures without the outlet
                    ' eligibility check.
                    If G_STONSC = 1 Then
                        m_Tamt = mp + TSc - iDamt
                    Else
                        m_Tamt = mp - iDamt
                    End If


                    If G_STaxIncl = "N" Then
                        If ExecuteSQLDs(Rst, "set nocount on declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 money exec getServiceTaxr " & m_Tamt & ",'" & FormatDate(m_Txndt, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out set nocount off select st=@st ,cs=@cs,cess2=@cess2 ", "ds1", 10000000, 0, "org") = True Then
                            TST = CDec(Rst.Tables("ds1").Rows(0).Item("st"))
                            cess1 = CDec(Rst.Tables("ds1").Rows(0).Item("cs"))
                            m_CESS21 = CDec(Rst.Tables("ds1").Rows(0).Item("cess2"))
                        End If
                    Else
                        If ExecuteSQLDs(Rst, "set nocount on declare @amt1 money declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) exec getServiceTaxr1 " & m_Tamt & ",'" & FormatDate(m_Txndt, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out,@amt1 out set nocount off select st=@st ,cs=@cs,cess2=@cess2,amt=@amt1 ", "ds1", 10000000, 0, "org") = True Then
                            TST = CDec(Rst.Tables("ds1").Rows(0).Item("st"))
                            cess1 = CDec(Rst.Tables("ds1").Rows(0).Item("cs"))
                            m_CESS21 = CDec(Rst.Tables("ds1").Rows(0).Item("cess2"))
                            Try
                                Grid1.Rows(mi).Cells("orate").Value = Rst.Tables("ds1").Rows(0).Item("amt") / Grid1.Rows(mi).Cells("qty").Value
                                Grid1.Rows(mi).Cells("amount").Value = Rst.Tables("ds1").Rows(0).Item("amt")
                                mp = CDec(Rst.Tables("ds1").Rows(0).Item("amt"))
                            Catch ex As Exception

                            End Try
                        End If
                    End If

                    Grid1.Rows(mi).Cells("st1").Value = TST
                    Grid1.Rows(mi).Cells("cess1").Value = cess1
                    Grid1.Rows(mi).Cells("cess2").Value = m_CESS21
                End If
                Dim TAx As Decimal = 0
                Dim TST2 As Decimal = 0
                ' When G_VATonST is non-zero, the service tax and both cesses join the item-tax
                ' base.
                If G_VATonST = 0 Then
                    TST2 = 0
                Else
                    TST2 = TST + cess1 + m_CESS21
                End If

                ' T_KIT_Disc 0 taxes the amount before discount. Example: mp 300, service 30
                ' included, no service tax, discount 30, strate 5: 16.50 here against 15.00 in the
                ' Else branch.
                If T_KIT_Disc = 0 Then
                    TAx = (mp + TScVat + TST2) * Givenothing(Grid1.Rows(mi).Cells("strate").Value, 0) / 100
                Else
                    TAx = (mp + TScVat + TST2 - iDamt) * Givenothing(Grid1.Rows(mi).Cells("strate").Value, 0) / 100
                    TAx = (mp + TScVat + TST2 - iDamt) * Givenothing(Grid1.Rows(mi).Cells("strate").Value, 0) / 100
                End If
                ' TAmt adds the amount cell, which the inclusive-rate procedure may have replaced.
                TAmt = TAmt + Val(Grid1.Rows(mi).Cells("amount").Value)
                TAx = Math.Round(TAx, 2)
                Grid1.Rows(mi).Cells("tax").Value = TAx
                Grid1.Rows(mi).Cells("disc1").Value = iDamt

                Tamtx = Tamtx + TAx
                TDisc += iDamt
                m_ServiceTax += TST
                m_CESS += cess1
                m_CESS2 += m_CESS21

            Else
                ' NOTAX lines carry no service tax or cess. Their service charge uses the global
                ' G_SCSet instead of T_KIT_Sc and is rounded to 2 places.
                TST = 0
                cess1 = 0
                m_CESS21 = 0
                TSc = 0
                If m_Scx > 0 Then
                    If G_SCSet = 0 Then
                        TSc = mp * m_Scx / 100
                    Else
                        TSc = (mp - iDamt) * m_Scx / 100
                    End If
                End If
                TSc = Math.Round(TSc, 2)
                Grid1.Rows(mi).Cells("sc1").Value = TSc

                TSCP += TSc
                Grid1.Rows(mi).Cells("st1").Value = TST
                Grid1.Rows(mi).Cells("cess1").Value = cess1
                Grid1.Rows(mi).Cells("cess2").Value = m_CESS21
                TAmt = TAmt + Val(Grid1.Rows(mi).Cells("amount").Value)
            End If

            mi = mi + 1
        End While
        ' The tax on the flat discount is recomputed from zero on every call, replacing the value
        ' FillGrid loaded. Its cesses reduce m_CESS and m_CESS2, and its st becomes MnDiscGST,
        ' which the totals subtract.
        MnDiscGST = 0
        If Val(TBDiscount.Text) > 0 Then
            If ExecuteSQLDs(Rst, "set nocount on declare @st decimal(14,2) declare @cs decimal(14,2) declare @cess2 decimal(14,2) exec getServiceTaxr " & Val(TBDiscount.Text) & ",'" & FormatDate(m_Txndt, "dd MMM yyyy") & "',@st out,@cs out," & m_Outlet & ",1000,@cess2 out set nocount off select st=@st ,cs=@cs,cess2=@cess2 ", "ds1", 10000000, 0, "org") = True Then
                TST = CDec(Rst.Tables("ds1").Rows(0).Item("st"))
                cess1 = CDec(Rst.Tables("ds1").Rows(0).Item("cs"))
                m_CESS21 = CDec(Rst.Tables("ds1").Rows(0).Item("cess2"))
                m_CESS -= cess1
                m_CESS2 -= m_CESS21
                MnDiscGST = TST
            End If
        End If
        LabelST.Text = Trim(Format(m_ServiceTax, "#0.00"))
        LabelCESS.Text = Trim(Format(m_CESS, "#0.00"))
        LabelCESS2.Text = Trim(Format(m_CESS2, "#0.00"))
        LabelNdistGST.Text = Format(MnDiscGST, "#0.00")
        ' Grand total before round-off. Example: amounts 300, item tax 15, service 30, discount
        ' 30, no service tax, packing 10, no discount GST: 325.00.
        m_Tamt = (Tamtx + TAmt + TSCP) - TDisc + m_ServiceTax + m_CESS + m_CESS2 + mPackingChgs - MnDiscGST

        ' Int floors the total, so m_Roff below is the fraction in [0, 1).
        m_Tamt1 = Int(m_Tamt)
        m_Roff = 0
        m_rofftype = "D"
        ' With G_KitRoff = 1, a fraction of 0.5 or more rounds up. Otherwise only a fraction above
        ' 0.5 rounds up, and exactly 0.5 leaves the total unrounded. Smaller fractions round down.
        ' Examples: 325.60 gives 0.40 "C", which is 326; 325.30 gives 0.30 "D", which is 325.
        If G_RoundOff = "Y" Then
            m_Roff = m_Tamt - m_Tamt1
            If G_KitRoff = 1 Then
                If m_Roff >= 0.5 Then
                    m_Roff = 1 - m_Roff
                    m_rofftype = "C"
                End If
            Else
                If m_Roff > 0.5 Then
                    m_Roff = 1 - m_Roff
                    m_rofftype = "C"
                ElseIf m_Roff = 0.5 Then
                    m_Roff = 0
                End If
            End If
        End If
        LabelTotal.Text = Format(TAmt, "#0.00")
        LabelDiscount.Text = Format(TDisc, "#0.00")
        LabelSaleTax.Text = Format(Tamtx, "#0.00")
        LabelServiceCharges.Text = Format(TSCP, "#0.00")
        ' Matches m_Tamt: the total before round-off, coupon, flat discount and part payment.
        LabelTotal2.Text = Format((Tamtx + TAmt + TSCP) - TDisc + m_ServiceTax + m_CESS + m_CESS2 + mPackingChgs - MnDiscGST, "#0.00")
        LabelRoundOff.Text = Format(m_Roff, "#0.00")
        ' The final payable adds the signed round-off and subtracts the coupon, the flat discount,
        ' the part payment and the discount GST.
        LabelFinal.Text = Format(Tamtx + TAmt + TSCP - TDisc + IIf(m_rofftype = "C", m_Roff, m_Roff * -1) + m_ServiceTax + m_CESS + m_CESS2 + mPackingChgs - Couponamt - nDiscount - m_PartPayment - MnDiscGST, "#0.00")
        ' Positive when rounded up, negative when rounded down; ButtonFinish sends this signed
        ' value to pbpk1106.
        m_Roff = IIf(m_rofftype = "C", m_Roff, m_Roff * -1)

    End Sub
    ''' <summary>
    ''' Binds the item combo to the outlet's items whose status is a single space and whose norate
    ''' matches FlexiItem, with the price taken from the column M_RType picks (any other value falls
    ''' back to rate). So flexi and fixed-rate items never appear together.
    ''' </summary>
    Public Sub FillCombo()
        Dim X As String = ""
        Select Case M_RType
            Case 0
                X = "rate"
            Case 1
                X = "rate1"
            Case 2
                X = "rate2"
            Case Else
                X = "rate"
        End Select
        SQL = "SELECT [NAME],CODE,TAX,cast(" & X & " as decimal(12,2)) as rate,norate,TAXORGST,NOTAX=ISNULL(NOTAXCATEGORY,0) FROM KITMAST_v WHERE OUTLET = " & m_Outlet & " and status=' ' and norate='" & IIf(FlexiItem = True, "Y", "N") & "' ORDER BY NAME "
        Dim Rst As New DataSet

        ExecuteSQLDs(Rst, SQL, "rates", 10000000, 0, "org")
        ComboBoxItems.DataSource = Rst.Tables("rates")
        ComboBoxItems.DisplayMember = "name"

    End Sub
    ''' <summary>
    ''' Rebuilds the form from the database for bill M_BNo: header fields, outlet settings, labels
    ''' and one grid row per kithist line. It then binds the combo, which needs the FlexiItem and
    ''' M_RType values set here. DiscountUpdate is True throughout and cleared at the end.
    ''' </summary>
    Public Sub FillGrid()
        DiscountUpdate = True


        ' Join of KITMAST and kitprime, used below as the derived table kitmast_v for per-item
        ' lookups.
        Dim X As String = "SELECT dbo.KITMAST.outlet, dbo.KITMAST.CODE, dbo.KITMAST.RATE, dbo.KITMAST.TAX, dbo.KITMAST.NOTAXCATEGORY, dbo.KITMAST.RATE1, dbo.KITMAST.RATE2, dbo.KITMAST.STATUS, dbo.KITMAST.ICODE, " & _
                                "dbo.kitprime.name,dbo.kitprime.class, dbo.kitprime.grp, dbo.kitprime.rcode, dbo.kitprime.subclass, dbo.kitprime.NoRate, dbo.kitprime.shcode, " & _
                                "dbo.kitprime.preference, dbo.kitprime.shcodeud, dbo.kitprime.hsn, dbo.kitprime.TAXOrGST FROM dbo.KITMAST INNER JOIN dbo.kitprime ON dbo.KITMAST.ICODE = dbo.kitprime.icode"
        ' Header row; drate1 is the discount rate cast to two decimals for the Discount box.
        SQL = "select *,cast(drate as numeric(12,2)) as drate1" & _
              " from kithist1 where bno=" & M_BNo
        ExecuteSQLDs(DS, SQL, "kithist1", 10000000, 0, "org")
        Dim m_ratetype As Integer = DS.Tables("kithist1").Rows(0).Item("ratetype")
        ' The rate type is shown 1-based: stored 0 displays "Rate Type : 1".
        LabelRateType.Text = "Rate Type : " & m_ratetype + 1

        SQL = "select *,orate=case when exists(select * from (" & X & ") kitmast_v where code=kithist.code and norate='Y') then rate else " & _
              "(select case when 0=" & m_ratetype & " then rate when 1=" & m_ratetype & " then rate1 else rate2 end from kitmast where code = kithist.code) end" & _
              " from kithist where bno=" & M_BNo

        ' Each line gets its item name, NOTAX (0 when null) and orate. orate is the saved
        ' kithist.rate for items with norate 'Y'; for others it is the current master price for
        ' the bill's rate type (0 rate, 1 rate1, else rate2).
        SQL = "select kithist.CTRLNO,kithist.BNO,kithist.KOT,kithist.CODE,kithist.QTY,kithist.RATE" & _
                    ",kithist.STRATE,kithist.TAX,kithist.DISCOUNT,kithist.preference,kithist.ST,kithist.CESS" & _
                    ",kithist.SC,kithist.cess2,kitprime.name" & _
                    ",NOTAX=ISNULL(NOTAXCATEGORY,0)" & _
                    ",orate=case when exists(select * from (" & "SELECT dbo.KITMAST.outlet, dbo.KITMAST.CODE, dbo.KITMAST.RATE, dbo.KITMAST.TAX, dbo.KITMAST.NOTAXCATEGORY, dbo.KITMAST.RATE1, dbo.KITMAST.RATE2, dbo.KITMAST.STATUS, dbo.KITMAST.ICODE, " & _
                                "dbo.kitprime.name,dbo.kitprime.class, dbo.kitprime.grp, dbo.kitprime.rcode, dbo.kitprime.subclass, dbo.kitprime.NoRate, dbo.kitprime.shcode, " & _
                                "dbo.kitprime.preference, dbo.kitprime.shcodeud, dbo.kitprime.hsn, dbo.kitprime.TAXOrGST,NOTAX=ISNULL(NOTAXCATEGORY,0) FROM dbo.KITMAST INNER JOIN dbo.kitprime ON dbo.KITMAST.ICODE = dbo.kitprime.icode" & _
                                ") kitmast_v where code=kithist.code and norate='Y') then kithist.rate else " & _
              "(select case when 0=" & m_ratetype & " then rate when 1=" & m_ratetype & " then rate1 else rate2 end from kitmast where code = kithist.code) end" & _
         "         from kithist " & _
            "  join kitmast on kithist.code= kitmast.code join kitprime on kitprime.icode=kitmast.icode where bno=" & M_BNo

        ExecuteSQLDs(DS, SQL, "kithist", 10000000, 0, "org")

        ' Writing TBPackingChgs updates LabelPackingChgs through its handler; GridToT is skipped
        ' because DiscountUpdate is True.
        mPackingChgs = DS.Tables("kithist1").Rows(0).Item("packingchgs")
        TBPackingChgs.Text = mPackingChgs
        m_Outlet = CInt(DS.Tables("kithist1").Rows(0).Item("outlet"))
        M_RType = CShort(DS.Tables("kithist1").Rows(0).Item("RATEtYPE"))
        m_Txndt = DS.Tables("kithist1").Rows(0).Item("txndt")
        TBDiscount.Text = DS.Tables("kithist1").Rows(0).Item("ndiscount")
        Discount.Text = (DS.Tables("kithist1").Rows(0).Item("drate1"))
        ServiceCharges.Text = Format(DS.Tables("kithist1").Rows(0).Item("scrate"), "#0.00")
        LabelCoupon.Text = Format(GiveNull(DS.Tables("kithist1").Rows(0).Item("ppcouponamt"), 0, 0), "#0.00")
        Couponamt = CDec(GiveNull(DS.Tables("kithist1").Rows(0).Item("ppcouponamt"), 0, 0))
        SQL = "select * from outlet where code=" & m_Outlet
        ExecuteSQLDs(DS, SQL, "outlet", 10000000, 0, "org")
        ' Title shows the outlet name, the bill's sno and its date as dd/MM/yy.
        Label10.Text = DS.Tables("outlet").Rows(0).Item("name").ToString.Trim + " B.No " & DS.Tables("kithist1").Rows(0).Item("sno") & " Dt " & Format(DS.Tables("kithist1").Rows(0).Item("txndt"), "dd/MM/yy")
        With DS.Tables("outlet").Rows(0)
            ' The cess, packing and tax captions depend on the bill date and the outlet's
            ' sttableno.
            Labelcessname1.Text = GetCessNameR(Format(m_Txndt, "dd MMM yyyy"), CInt(.Item("sttableno")))
            LabelCessName2.Text = GetCessNameR2(Format(m_Txndt, "dd MMM yyyy"), CInt(.Item("sttableno")))
            LabelPkgChgsName.Text = GetPkgChgsName(Format(m_Txndt, "dd MMM yyyy"), CInt(.Item("sttableno")), "sttabler")
            Label11.Text = GetTaxNameR(Format(m_Txndt, "dd MMM yyyy"), CInt(.Item("sttableno")), "sttabler")
            G_Channel = CInt(.Item("CHANNEL"))
            ' Outlet settings are copied into form fields that GridToT reads.
            G_STaxIncl = .Item("G_STaxIncl")
            G_RoundOff = .Item("ROUNDOFF")
            T_KIT_Disc = .Item("stset")
            T_KIT_Sc = .Item("scset")
        End With
        ' Shows the stored discount GST until GridToT recomputes it.
        LabelNdistGST.Text = Format(Format(DS.Tables("kithist1").Rows(0).Item("ndiscgst"), "#0.00"), "#.00")
        MnDiscGST = CDec(DS.Tables("kithist1").Rows(0).Item("ndiscgst"))
        ' One row is added before the loop and filled by the first record (Fp); each later record
        ' adds its own row. With no lines, one empty row remains.
        Grid1.Rows.Clear()
        Dim mrow As Integer = 1
        Dim Fp As Boolean = True
        mrow = Grid1.Rows.Add(1)
        For Each row As DataRow In DS.Tables("kithist").Rows
            SQL = "select * from (" & X & ") kitmast_v where code=" & row("code")
            Dim OitemR As DataRow = GetDR(SQL, 0, 1000000)
            ' FlexiItem is decided from the first line's item only.
            If Fp = True Then
                If Not IsNothing(OitemR) Then
                    FlexiItem = (OitemR("norate").ToString = "Y")
                End If
            Else
                mrow = Grid1.Rows.Add(1)
            End If
            Fp = False
            ' rate and orate both show the query's orate, but amount uses the saved kithist.rate.
            ' A saved rate of 95 against a master of 100 at qty 2 shows rate 100.00 and amount
            ' 190.00 until GridToT recomputes.
            Grid1.Rows(mrow).Cells("iname").Value = row("name")
            Grid1.Rows(mrow).Cells("orate").Value = Format(row("orate"), "#0.00")
            Grid1.Rows(mrow).Cells("qty").Value = row("qty")
            Grid1.Rows(mrow).Cells("amount").Value = Format((row("qty") * row("rate")), "#0.00")
            Grid1.Rows(mrow).Cells("strate").Value = row("strate")
            Grid1.Rows(mrow).Cells("code").Value = row("code")
            Grid1.Rows(mrow).Cells("kot").Value = row("kot")
            Grid1.Rows(mrow).Cells("rate").Value = Format(row("orate"), "#0.00")
            Grid1.Rows(mrow).Cells("st1").Value = row("st")
            Grid1.Rows(mrow).Cells("cess1").Value = row("cess")
            Grid1.Rows(mrow).Cells("cess2").Value = row("cess2")
            Grid1.Rows(mrow).Cells("sc1").Value = row("sc")
            Grid1.Rows(mrow).Cells("disc1").Value = row("discount")
            Grid1.Rows(mrow).Cells("NOTAX").Value = GiveNull(row("NOTAX"), 0, 0)
            ' The item tax starts at 0 and is filled by GridToT.
            Grid1.Rows(mrow).Cells("TAX").Value = 0

            ' A second lookup by icode supplies taxorgst; when nothing is found, the row uses 0.
            SQL = "select * from (" & X & ") kitmast_v where icode=" & OitemR("icode")
            OitemR = GetDR(SQL, 0, 1000000)
            If Not IsNothing(OitemR) Then
                Grid1.Rows(mrow).Cells("taxorgst").Value = OitemR("taxorgst")
            Else
                Grid1.Rows(mrow).Cells("taxorgst").Value = 0
            End If
        Next
        ' The hidden columns still carry the computed values that ButtonFinish writes out.
        Grid1.Columns(0).Visible = False
        Grid1.Columns("iname").Width = 200
        Grid1.Columns("rate").Width = 60
        Grid1.Columns("qty").Width = 60
        Grid1.Columns("amount").Width = 60
        Grid1.Columns("strate").Visible = True
        Grid1.Columns("tax").Visible = False
        Grid1.Columns("code").Visible = False
        Grid1.Columns("kot").Width = 60
        Grid1.Columns("orate").Visible = False
        Grid1.Columns("st1").Visible = False
        Grid1.Columns("cess1").Visible = False
        Grid1.Columns("cess2").Visible = False
        Grid1.Columns("sc1").Visible = False
        Grid1.Columns("disc1").Visible = False
        Grid1.Columns("taxorgst").Visible = False
        FillCombo()
        DiscountUpdate = False
        StopSort(Grid1)
        Grid1.CurrentCell = Grid1.Item(1, 0)
        Grid1.Focus()
    End Sub

    Private Sub Frm_EditKOT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

    End Sub

    ''' <summary>
    ''' Sets the bill number from G_KOT_CM_Bno before FillGrid and trims the payment control's tabs.
    ''' It then re-reads the header to find the company and financial year and preloads KitPayment1
    ''' with the saved part-payment details.
    ''' </summary>
    Private Sub Frm_EditKOT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox2.Location = New Point(203, 83)
        GroupBox2.Size = New System.Drawing.Size(459, 277)
        With KitPayment1
            ' The second RemoveAt uses the indexes left after the first removal.
            .TabControl1.TabPages.RemoveAt(1)
            .TabControl1.TabPages.RemoveAt(4)
        End With
        M_BNo = G_KOT_CM_Bno
        FillGrid()

        Dim RdrPT As DataRow = GetDR("select  * from kithist1 where bno=" & M_BNo, 0, 1000000)

        ' Company is reached through outlet → channel → restco → company; the financial year comes
        ' from that company and the bill date.
        Dim RdrC As DataRow = GetDR("select * from company where company=(select company from restco where channel=" & _
                                    "(select channel from outlet where code=" & RdrPT("outlet") & "))", 0, 1000000)
        m_Fy = GetFY(RdrC.Item("company"), RdrPT.Item("txndt"), "")

        With KitPayment1
            .CNSTRKP = CnString
            .mFY = m_Fy
            .Getdata()
            ' KitPayment1 gets the GL form only when PWCheck1 passes.
            If PWCheck1(846, 0, 0, 0) Then
                .GLForm = Frm_GLOpen1
            Else
                .GLForm = Nothing
            End If
            .OBJ = TBPackingChgs
            .BTN = ButtonFinish

            If IsNothing(RdrPT) = False Then
                TbnUmber1.Text = RdrPT.Item("partpayment")
                TBGSTIN.Text = RdrPT.Item("gstin")

                .GLACTNO = RdrPT.Item("gno1")
                .CRName = RdrPT.Item("crname1")
                .CRNum = RdrPT.Item("crnum1")
                .CRType = RdrPT.Item("crbank1")
                .MOP = RdrPT.Item("pmode1")
                ' For pmode1 4 the GL account gno1 is looked up in the bill's financial year and
                ' its description is shown in Label5. ButtonEditPartPayment later copies it into
                ' the payment list's selection box.
                If RdrPT.Item("pmode1") = 4 Then
                    RdrPT = GetDR("select *,'.'+cgp_desc+'.' cgp_desc1 from glprimld where fy = " & m_Fy & " and cgp_actno=" & RdrPT.Item("gno1") & " order by cgp_Desc ", 0, 1000000)
                    Label5.Text = RdrPT.Item("cgp_desc")
                End If

                ' ReSetValues runs after all the saved payment fields are assigned.
                .ReSetValues()
            End If
        End With
        Me.ActiveControl = Grid1

    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' Closes without saving; grid edits are lost.
        Me.Dispose()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click

        ' Reloads from the database, discarding unsaved grid edits.
        FillGrid()


    End Sub


    ''' <summary>
    ''' Enter on a flexi item opens the rate box for typing. Otherwise it copies the item's price
    ''' and moves on to quantity. Escape leaves edit or new mode.
    ''' </summary>
    Private Sub comboboxitems_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            If FlexiItem Then
                TextBoxRate.Enabled = True
                TextBoxRate.Focus()
            Else
                DRV = ComboBoxItems.SelectedItem
                TextBoxRate.Text = DRV.Item("rate")
                TextBoxQty.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ButtonCancel_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Returns to browse mode. UpDateGrid1 and ButtonSave also end by calling this.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonCancel.Enabled = False
        ButtonDelete.Enabled = True
        ButtonRefresh.Enabled = True
        ButtonNext.Enabled = True
        ComboBoxItems.Enabled = False
        TextBoxQty.Enabled = False
        TextBoxKOT.Enabled = False
        Grid1.Focus()

    End Sub

    ''' <summary>
    ''' Edit mode: Update is enabled and Save disabled, so Enter in TextBoxKOT commits through
    ''' ButtonUpdate.
    ''' </summary>
    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonCancel.Enabled = True
        ButtonDelete.Enabled = False
        ButtonRefresh.Enabled = False
        ButtonNext.Enabled = False
        ComboBoxItems.Enabled = True
        TextBoxQty.Enabled = True
        TextBoxKOT.Enabled = True
        ComboBoxItems.Focus()
    End Sub

    ''' <summary>
    ''' New mode: Save is enabled, the first combo item is selected, and quantity and KOT start at
    ''' 0.
    ''' </summary>
    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonCancel.Enabled = True
        ButtonDelete.Enabled = False
        ButtonRefresh.Enabled = False
        ButtonNext.Enabled = False
        ComboBoxItems.Enabled = True
        ComboBoxItems.SelectedIndex = 0
        TextBoxQty.Enabled = True
        TextBoxKOT.Enabled = True
        TextBoxQty.Text = 0
        TextBoxKOT.Text = 0
        ComboBoxItems.Focus()

    End Sub
    ''' <summary>
    ''' Copies the editors into Grid1.CurrentRow, so a current row and a selected combo item must
    ''' exist. orate is not set here; GridToT derives it from rate, and Finish stays disabled until
    ''' GridToT runs again.
    ''' </summary>
    Public Sub UpDateGrid1()
        Grid1.CurrentRow.Cells("iname").Value = ComboBoxItems.Text
        Grid1.CurrentRow.Cells("rate").Value = Format(Val(TextBoxRate.Text), "#0.00")
        Grid1.CurrentRow.Cells("qty").Value = TextBoxQty.Text
        ' Amount comes from TextBoxAmt, which the rate and quantity handlers keep equal to rate ×
        ' quantity.
        Grid1.CurrentRow.Cells("amount").Value = Format(Val(TextBoxAmt.Text), "#0.00")
        Grid1.CurrentRow.Cells("kot").Value = TextBoxKOT.Text
        DRV = ComboBoxItems.SelectedItem
        Grid1.CurrentRow.Cells("code").Value = DRV.Item("code")
        Grid1.CurrentRow.Cells("taxorgst").Value = DRV.Item("taxorgst")
        Grid1.CurrentRow.Cells("NOTAX").Value = DRV.Item("NOTAX")
        Grid1.CurrentRow.Cells("strate").Value = GetKITVATRate(CDec(DRV.Item("tax")), m_Txndt, m_Outlet)

        ' taxorgst 0 items store the rate returned by GetKITVATRate; others store the item's raw
        ' tax value.
        If DRV.Item("taxorgst") = 0 Then
            Grid1.CurrentRow.Cells("STRATE").Value = GetKITVATRate(CDec(DRV.Item("tax")), m_Txndt, m_Outlet)
            Grid1.CurrentRow.Cells("TAX").Value = GetKITVATRate(CDec(DRV.Item("tax")), m_Txndt, m_Outlet)
        Else
            Grid1.CurrentRow.Cells("STRATE").Value = DRV.Item("tax")
            Grid1.CurrentRow.Cells("TAX").Value = DRV.Item("tax")
        End If

        ButtonCancel_Click(Grid1, New EventArgs)
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        UpDateGrid1()

    End Sub

    ''' <summary>
    ''' Adds a row and makes it current. NewItem keeps CellEnter from overwriting the editors with
    ''' the blank row before UpDateGrid1 reads them.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        NewItem = True
        Grid1.Rows.Add(1)
        Grid1.CurrentCell = Grid1.Item(1, Grid1.Rows.Count - 1)
        UpDateGrid1()
        NewItem = False
        ButtonCancel_Click(sender, e)
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ' Totals are not recomputed here; GridToT does that when Next is used.
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        Grid1.Rows.RemoveAt(Grid1.CurrentRow.Index)

    End Sub

    Private Sub TextBoxQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxQty.GotFocus
        SetText(sender)

    End Sub

    Private Sub TextBoxQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxQty.KeyDown
        ' IniTText is given the key first; then Enter moves to KOT and Escape goes back to the
        ' item combo.
        Call IniTText(TextBoxQty, e.KeyCode, 0)

        If e.KeyCode = Keys.Enter Then
            TextBoxKOT.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxItems.Focus()
        End If

    End Sub

    Private Sub TextBoxQty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxQty.LostFocus
        TextBoxQty.BackColor = Color.White

    End Sub

    Private Sub TextBoxQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxQty.TextChanged
        ' Val ignores non-numeric text: rate "12.5" and quantity "2" give 25.
        TextBoxAmt.Text = Val(TextBoxRate.Text) * Val(TextBoxQty.Text)
    End Sub

    Private Sub TextBoxKOT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxKOT.GotFocus
        SetText(TextBoxKOT)

    End Sub

    Private Sub TextBoxKOT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxKOT.KeyDown
        Call IniTText(TextBoxKOT, e.KeyCode, 0)
        If e.KeyCode = Keys.Escape Then
            TextBoxQty.Focus()
        End If
        ' Enter commits the line: Save when in new mode, Update otherwise.
        If e.KeyCode = Keys.Enter Then
            If ButtonSave.Enabled Then
                ButtonSave_Click(sender, e)
            Else
                ButtonUpdate_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub TextBoxKOT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxKOT.LostFocus
        TextBoxKOT.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Recomputes totals, enables Finish and shows the totals panel. Focusing the grid again hides
    ''' the panel and disables Finish, so every save follows a fresh GridToT.
    ''' </summary>
    Private Sub ButtonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext.Click
        GridToT()
        ButtonFinish.Enabled = True
        GroupBox1.Visible = True
        Discount.Focus()


    End Sub

    Private Sub TextBoxRate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxRate.GotFocus
        SetText(sender)

    End Sub

    Private Sub TextBoxRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxRate.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBoxQty.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxItems.Focus()
        End If
    End Sub

    Private Sub TextBoxRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxRate.LostFocus
        TextBoxRate.BackColor = Color.White

    End Sub


    Private Sub Discount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Discount.GotFocus
        Discount.BackColor = Color.Cyan
        Discount.SelectionStart = 0
        ' Tag 1 marks that the next keystroke is the first one since focus.
        Discount.Tag = 1
    End Sub

    Private Sub Discount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Discount.KeyDown
        If Val(Discount.Tag) = 1 Then
            ' On the first keystroke, a digit from the top row or the numeric keypad (96–105)
            ' clears the box, so typing replaces the old percentage.
            If (e.KeyCode >= Asc("0") And e.KeyCode <= Asc("9")) Or (e.KeyCode >= 96 And e.KeyCode <= 105) Then Discount.Text = ""
        End If
        Discount.Tag = 0
        If e.KeyCode = Keys.Enter Then
            ServiceCharges.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            ' Escape returns to the grid, which hides the totals panel and disables Finish.
            Grid1.Focus()
        End If
    End Sub

    Private Sub Discount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Discount.LostFocus
        Discount.BackColor = Color.White

    End Sub

    Private Sub ServiceCharges_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ServiceCharges.GotFocus
        ServiceCharges.BackColor = Color.Cyan
        ServiceCharges.SelectionStart = 0
        ServiceCharges.Tag = 1
    End Sub

    Private Sub ServiceCharges_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ServiceCharges.KeyDown
        If Val(ServiceCharges.Tag) = 1 Then
            ' Same first-keystroke replace rule as Discount.
            If (e.KeyCode >= Asc("0") And e.KeyCode <= Asc("9")) Or (e.KeyCode >= 96 And e.KeyCode <= 105) Then ServiceCharges.Text = ""
        End If
        ServiceCharges.Tag = 0
        If e.KeyCode = Keys.Enter Then
            TBPackingChgs.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Discount.Focus()
        End If


    End Sub

    Private Sub ServiceCharges_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ServiceCharges.LostFocus
        ServiceCharges.BackColor = Color.White

    End Sub

    ''' <summary>
    ''' Confirms, then saves. It recreates this host's scratch table from DUMMYKIT, inserts each row
    ''' with a positive quantity, and calls pbpk1106 with the totals and part-payment details. It
    ''' then refreshes the list chosen by ChModeKit and closes. Any exception shows its message and
    ''' keeps the form open.
    ''' </summary>
    Private Sub ButtonFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFinish.Click
        If MsgBox("Can these changes be effected ?", MsgBoxStyle.YesNo, "SAVE CHANGES !") = MsgBoxResult.No Then Exit Sub
        Try
            ' HostID in the name gives each host its own scratch table.
            Dim xTB As String = "xxxEditKOT" & HostID
            Dim m_MOP As Integer = 0
            Dim CRName As String = ""
            Dim CRNum As String = ""
            Dim CRBank As String = ""
            Dim mGNO1 As Integer = 0
            ' Math.Abs makes a negative part payment positive.
            Dim m_PartPayment As Decimal = Math.Abs(Val(TbnUmber1.Text))
            Dim Prm As String = ""

            Prm = ""
            ' The default parameter tail sends empty card details, zero GL and mode, and the
            ' GSTIN, with quotes doubled for SQL.
            Prm = CDec(m_PartPayment) & ",'" & Replace(CRName, "'", "''") & "','" & Replace(CRNum, "'", "''") & "','" & Replace(CRBank, "'", "''") & "'," & mGNO1 & "," & m_MOP & ",'" & Replace(TBGSTIN.Text, "'", "''") & "'"
            ' With a part payment, the mode, card details and GL account come from KitPayment1
            ' after StoreValues.
            If m_PartPayment > 0 Then
                KitPayment1.StoreValues()
                m_MOP = KitPayment1.MOP
                CRName = KitPayment1.CRName
                CRNum = KitPayment1.CRNum
                CRBank = KitPayment1.CRType
                mGNO1 = KitPayment1.mGNO
                Prm = CDec(m_PartPayment) & ",'" & Replace(CRName, "'", "''") & "','" & Replace(CRNum, "'", "''") & "','" & Replace(CRBank, "'", "''") & "'," & mGNO1 & "," & m_MOP & ",'" & Replace(TBGSTIN.Text, "'", "''") & "'"
            End If

            nDiscount = Val(TBDiscount.Text)
            DROPfile(xTB)
            ' SELECT INTO creates the table with DUMMYKIT's columns; the VALUES order below must
            ' match that column order.
            ExecuteSQL("SELECT * INTO " & xTB & " FROM DUMMYKIT", 0, 999999999, "org")
            For mRow As Integer = 0 To Grid1.Rows.Count - 1
                ' Rows with a blank, zero or negative quantity are left out, so setting a line's
                ' quantity to 0 drops it.
                If Val(Grid1.Rows(mRow).Cells("qty").Value) > 0 Then
                    ' Column order: code, qty, orate, strate, amount, tax, disc1, kot, three fixed
                    ' values (0, 0, ''), st1, cess1, sc1, cess2.
                    SQL = "INSERT INTO " & xTB & " VALUES (" & Grid1.Rows(mRow).Cells("code").Value & "," _
                                                         & Val(Grid1.Rows(mRow).Cells("qty").Value) & "," _
                                                         & Math.Round(Val(Grid1.Rows(mRow).Cells("orate").Value), 2) & "," _
                                                         & Grid1.Rows(mRow).Cells("strate").Value & "," _
                                                         & Math.Round(Val(Grid1.Rows(mRow).Cells("amount").Value), 2) & "," _
                                                         & Grid1.Rows(mRow).Cells("tax").Value & "," _
                                                         & Grid1.Rows(mRow).Cells("disc1").Value & "," _
                                                         & Val(Grid1.Rows(mRow).Cells("kot").Value) & "," _
                                                         & "0,0,''," _
                                                         & Grid1.Rows(mRow).Cells("st1").Value & "," _
                                                         & Grid1.Rows(mRow).Cells("cess1").Value & "," _
                                                         & Grid1.Rows(mRow).Cells("sc1").Value & "," _
                                                         & Givenothing(Grid1.Rows(mRow).Cells("cess2").Value, 0) & ")"
                    ExecuteSQL(SQL, 0, 999999999, "org")
                End If
            Next
            Dim m_rndD As Decimal = IIf(m_rofftype = "C", Val(LabelRoundOff.Text), Val(LabelRoundOff.Text) * -1)

            ' Arguments: scratch table, bill number, signed round-off, discount %, 0, service
            ' charge %, user number, three zeros, rate type, flat discount, packing charges,
            ' discount GST, then the part-payment tail.
            ExecuteSQL("EXEC pbpk1106 " & "'" & xTB & "'," & Str(M_BNo) & "," & m_Roff & "," & Val(Discount.Text) & ",0," & Val(ServiceCharges.Text) & "," & User.Number & ",0,0,0" & "," & M_RType & "," & nDiscount & "," & mPackingChgs & "," & MnDiscGST & "," & Prm, 0, 999999999, "org")
            CheckTB2()

            ' ChModeKit selects which open list is refreshed to show the changed bill.
            If ChModeKit = 1 Then
                Frm_F12Sales.BtnRefresh_Click(sender, e)
            ElseIf ChModeKit = 2 Then
                Frm_GuestServiceBills.FillGrid()
            End If

            MsgBox("Modifications done successfully")
            Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub Discount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Discount.TextChanged
        ' Skipped while FillGrid is loading; otherwise every edit recomputes the totals.
        If DiscountUpdate Then Exit Sub
        GridToT()

    End Sub

    Private Sub ServiceCharges_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceCharges.TextChanged
        If DiscountUpdate Then Exit Sub
        GridToT()

    End Sub

    ''' <summary>
    ''' Cycles the rate type 0 → 1 → 2 → 0 and reloads the combo prices. Existing grid rows keep
    ''' their rates, and the new M_RType is what Finish sends.
    ''' </summary>
    Private Sub LabelRateType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRateType.Click
        Select Case M_RType
            Case 0
                M_RType = 1
            Case 1
                M_RType = 2
            Case 2
                M_RType = 0
        End Select
        LabelRateType.Text = "Rate Type : " & M_RType + 1
        FillCombo()
    End Sub

    Private Sub comboboxitems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxItems.SelectedIndexChanged
        ' Errors, for example no selected item or no current row, are skipped line by line.
        On Error Resume Next
        DRV = ComboBoxItems.SelectedItem
        If ButtonUpdate.Enabled Then
            ' In edit mode a flexi item keeps the grid row's own rate; otherwise the item's listed
            ' price is used.
            TextBoxRate.Text = IIf(DRV.Item("norate") = "Y", Grid1.CurrentRow.Cells("rate").Value, DRV.Item("rate"))
        Else
            TextBoxRate.Text = DRV.Item("rate")
        End If
        TextBoxAmt.Text = Val(TextBoxRate.Text) * Val(TextBoxQty.Text)

    End Sub

    Private Sub TextBoxRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxRate.TextChanged
        TextBoxAmt.Text = Val(TextBoxRate.Text) * Val(TextBoxQty.Text)
    End Sub

    ''' <summary>
    ''' Loads the current row into the editors, except while ButtonSave is adding a row.
    ''' </summary>
    Private Sub Grid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEnter
        If Grid1.CurrentRow Is Nothing Then Exit Sub
        If NewItem Then Exit Sub
        ComboBoxItems.Text = Grid1.CurrentRow.Cells("iname").Value
        TextBoxRate.Text = Grid1.CurrentRow.Cells("rate").Value
        TextBoxQty.Text = Grid1.CurrentRow.Cells("qty").Value
        TextBoxAmt.Text = Grid1.CurrentRow.Cells("amount").Value
        TextBoxKOT.Text = Grid1.CurrentRow.Cells("kot").Value
    End Sub

    Private Sub Grid1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.GotFocus
        ' Any return to the grid hides the totals and disables Finish until Next runs GridToT
        ' again.
        ButtonFinish.Enabled = False
        GroupBox1.Visible = False
    End Sub

    Private Sub Grid1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonEdit_Click(sender, New EventArgs)
            ' Handled stops the grid from moving to the next row on Enter.
            e.Handled = True
        End If
        ' Chr of the key code, upper-cased, catches the N key to start a new line.
        If Chr(e.KeyCode).ToString.ToUpper = "N" Then
            ButtonNew_Click(sender, New EventArgs)
        End If
        If e.KeyCode = Keys.Delete AndAlso Grid1.CurrentRow IsNot Nothing Then
            Grid1.Rows.RemoveAt(Grid1.CurrentRow.Index)
        End If
        ' Insert does the same as the Next button.
        If e.KeyCode = Keys.Insert Then
            ButtonNext_Click(sender, New EventArgs)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' G_PWCheckType is 1 only for this check and User1 is cleared first. On success TBDiscount
        ' becomes editable.
        G_PWCheckType = 1
        User1.Number = 0
        User1.Name = ""
        If PWCheck(831, 0, 0, "None", 1) = True Then
            TBDiscount.ReadOnly = False
        End If
        G_PWCheckType = 0
    End Sub

    Private Sub ServiceCharges_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs)

    End Sub

    Private Sub TBDiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBDiscount.TextChanged
        ' Same load guard as Discount_TextChanged.
        If DiscountUpdate Then Exit Sub
        GridToT()

    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub TBPackingChgs_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPackingChgs.GotFocus
        ' Hides the payment panel when the packing box gets focus.
        GroupBox2.Visible = False

    End Sub

    Private Sub TBPackingChgs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPackingChgs.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter here goes straight to Finish, which still asks for confirmation.
            ButtonFinish_Click(sender, e)
        End If
        If e.KeyCode = Keys.Escape Then
            ServiceCharges.Focus()
        End If

    End Sub
    Private Sub TBPackingChgs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPackingChgs.TextChanged
        ' The label mirrors the text even during loading; only the recalculation waits for
        ' DiscountUpdate.
        LabelPackingChgs.Text = TBPackingChgs.Text
        If DiscountUpdate Then Exit Sub
        GridToT()

    End Sub

    Private Sub TbnUmber1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbnUmber1.KeyDown

        If e.KeyCode = Keys.Enter Then
            ButtonFinish.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors into TBPartPayment and recomputes. Unlike the other handlers, it does not check
    ''' DiscountUpdate.
    ''' </summary>
    Private Sub TbnUmber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbnUmber1.TextChanged
        TBPartPayment.Text = TbnUmber1.Text
        m_PartPayment = Val(TBPartPayment.Text)
        GridToT()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        GroupBox2.Visible = False

    End Sub

    Private Sub ButtonFinish_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonFinish.GotFocus
        GroupBox2.Visible = False
    End Sub

    Private Sub LabelPackingChgs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPackingChgs.Click

    End Sub

    Private Sub TBPartPayment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPartPayment.TextChanged

    End Sub

    Private Sub ButtonEditPartPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditPartPayment.Click
        ' Carries the saved GL description into the payment list's selection box before showing
        ' the panel.
        KitPayment1.PbList1.TXTSelection.Text = Label5.Text

        GroupBox2.Visible = True
    End Sub

    Private Sub Label30_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label30.Click

    End Sub

    Private Sub Label30_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Label30.MouseEnter
        ' Labelhelp is shown only while the mouse is over Label30.
        Labelhelp.Visible = True
    End Sub

    Private Sub Label30_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Label30.MouseLeave
        Labelhelp.Visible = False
    End Sub

    Private Sub Frm_EditKOT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click

    End Sub

End Class
