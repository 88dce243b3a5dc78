' Recalculates a purchase-order grid and its footer totals. PuTTotal walks every row of Grid1,
' fills each row's discount and tax amount cells from its amount and rate cells, and works some
' rates back from stored amounts. RSSETTING flags choose which amounts form the sale-tax and TCS
' bases. Each computed value is written as a two-decimal string and read back with Val, so later
' steps and totals use rounded figures. The sums then go to the footer text boxes along with a
' grand total.
Partial Public Class Frm_POCreate
    Inherits System.Windows.Forms.Form

    Friend WithEvents TBCGST As JalroDex.TBNUmber
    Friend WithEvents TBAmount As JalroDex.TBNUmber

    ''' <summary>
    ''' Loop index for PuTTotal; because it is a form field, it holds the row count once the loop
    ''' ends.
    ''' </summary>
    Dim X As Integer

    ''' <summary>
    ''' Per-row scratch values, overwritten on every row, so after the loop they hold the last row's
    ''' figures.
    ''' </summary>
    Private MDVal As Decimal
    Private EXVal As Decimal
    Private TDSVal As Decimal
    Public Sub PuTTotal()
        Dim T_CGST As Decimal = 0
        Dim T_SGST As Decimal = 0
        Dim T_IGST As Decimal = 0
        Dim T_SaleTax As Decimal = 0
        Dim T_Cess As Decimal = 0
        Dim T_Exice As Decimal = 0
        Dim T_TCS As Decimal = 0
        Dim TCamount As Decimal = 0
        Dim TCDiscount As Decimal = 0


        For X = 0 To Grid1.Rows.Count - 1

            If Val(Grid1.Rows(X).Cells(9).Value) <> 0 AndAlso Val(Grid1.Rows(X).Cells(6).Value) <> 0 Then
                ' Filled only when cells 9 and 6 are nonzero; e.g. 250 / 10 gives 25.00.
                Grid1.Rows(X).Cells(8).Value = Format(Val(Grid1.Rows(X).Cells(9).Value) / Val(Grid1.Rows(X).Cells(6).Value), "#0.00")
            End If

            ' Discount amount is cell 9 times the discount rate, e.g. 1000 × 5 / 100 = 50.00; the
            ' tax lines below read this rounded string back.
            Grid1.Rows(X).Cells(COLDAMT).Value = Format(Val(Grid1.Rows(X).Cells(9).Value) * Val(Grid1.Rows(X).Cells(COLDRATE).Value) / 100, "#0.00")
            ' Each tax is charged on the discounted amount, e.g. (1000 − 50) × 9 / 100 = 85.50.
            Grid1.Rows(X).Cells(COLCGSTAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLCGSTRATE).Value) / 100, "#0.00")
            Grid1.Rows(X).Cells(COLSGSTAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLSGSTRATE).Value) / 100, "#0.00")
            Grid1.Rows(X).Cells(COLIGSTAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLIGSTRATE).Value) / 100, "#0.00")
            Grid1.Rows(X).Cells(COLCESSAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLCESSRATE).Value) / 100, "#0.00")
            Grid1.Rows(X).Cells(COLEXCISEAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLEXCISERATE).Value) / 100, "#0.00")
            Grid1.Rows(X).Cells(COLCESSAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLCESSRATE).Value) / 100, "#0.00")

            MDVal = Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)

            EXVal = MDVal
            ' When both flags are set, the next line replaces this base, adding TCS to excise.
            If RSSETTING.Item("VATONEXCISE") Then EXVal = Val(Grid1.Rows(X).Cells(9).Value) + Val(Grid1.Rows(X).Cells(COLEXCISEAMT).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)
            If RSSETTING.Item("VATONTCS") Then EXVal = Val(Grid1.Rows(X).Cells(9).Value) + Val(Grid1.Rows(X).Cells(COLEXCISEAMT).Value) + Val(Grid1.Rows(X).Cells(COLTCSAMT).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)

            ' Sale-tax rate is derived from the stored amount, e.g. 95 / 950 × 100 = 10.00; with a
            ' zero base the cell keeps its old value.
            If EXVal <> 0 Then Grid1.Rows(X).Cells(COLSTRATE1).Value = Format(Val(Grid1.Rows(X).Cells(COLSALETAX).Value) / EXVal * 100, "#0.00")
            ' TCS base is the undiscounted amount, plus excise and sale tax when their settings
            ' are on.
            TDSVal = Val(Grid1.Rows(X).Cells(9).Value)
            If RSSETTING.Item("tcsonexcise") Then
                TDSVal += Val(Grid1.Rows(X).Cells(COLEXCISEAMT).Value)
            End If
            If RSSETTING.Item("tcsonvat") Then
                TDSVal += Val(Grid1.Rows(X).Cells(COLSALETAX).Value)
            End If
            If TDSVal <> 0 Then Grid1.Rows(X).Cells(COLTCSRATE).Value = Format(Val(Grid1.Rows(X).Cells(COLTCSAMT).Value) / TDSVal * 100, "#0.00")

            ' Totals add up the rounded cell strings, so they match the displayed row values.
            T_CGST = T_CGST + Val(Grid1.Rows(X).Cells(COLCGSTAMT).Value)
            T_SGST = T_SGST + Val(Grid1.Rows(X).Cells(COLSGSTAMT).Value)
            T_IGST = T_IGST + Val(Grid1.Rows(X).Cells(COLIGSTAMT).Value)
            T_Cess = T_Cess + Val(Grid1.Rows(X).Cells(COLCESSAMT).Value)
            T_Exice = T_Exice + Val(Grid1.Rows(X).Cells(COLEXCISEAMT).Value)
            T_TCS = T_TCS + Val(Grid1.Rows(X).Cells(COLTCSAMT).Value)
            TCDiscount = TCDiscount + Val(Grid1.Rows(X).Cells(COLDAMT).Value)
            TCamount = TCamount + Val(Grid1.Rows(X).Cells(9).Value)
            T_SaleTax = T_SaleTax + Val(Grid1.Rows(X).Cells(COLSALETAX).Value)
        Next X


        TBCGST.Text = Format(T_CGST, "#0.00")
        TBSGST.Text = Format(T_SGST, "#0.00")
        TBIGST.Text = Format(T_IGST, "#0.00")
        TBSaleTax.Text = Format(T_SaleTax, "#0.00")
        TBEXCISE.Text = Format(T_Exice, "#0.00")
        TBTCS.Text = Format(T_TCS, "#0.00")
        TBAmount.Text = Format(TCamount, "#0.00")
        ' Grand total: amount plus all taxes, minus row discounts and the header discount, plus
        ' other charges; e.g. 1000 + 171 − 50 − 0 + 20 = 1141.00.
        TBTotalAmount.Text = Format(TCamount + T_CGST + T_SGST + T_IGST + T_SaleTax - TCDiscount - Val(TBDiscount.Text) + Val(TBOTherCharges.Text) + T_Cess + T_Exice + T_TCS, "#0.00")
    End Sub

End Class
