' Recalculates the line grid and its summary text boxes in one pass. PuTTotal works through each
' row of Grid1. It derives the discount, GST, cess and excise amounts from the row value in cell
' 9, and back-computes the sale-tax and TCS rates from amounts already entered in the row. It adds
' each amount to a running total, then writes the totals to the TB text boxes. Every figure is
' stored as a two-decimal string and read back with Val, so each cell is rounded before any later
' step uses it.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Text

Imports System.Drawing.Imaging
Imports System.Windows.Forms

Imports Microsoft

Imports RestSharp

Imports Newtonsoft.Json

Partial Public Class Frm_POEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column indexes into Grid1 rows; each rate index is one less than its amount index.
    ''' </summary>
    Const COLDRATE As Integer = 10
    Const COLDAMT As Integer = 11
    Const COLCGSTRATE As Integer = 12
    Const COLCGSTAMT As Integer = 13
    Const COLSGSTRATE As Integer = 17
    Const COLSGSTAMT As Integer = 18
    Const COLIGSTRATE As Integer = 19
    Const COLIGSTAMT As Integer = 20

    Const COLSTRATE1 As Integer = 22
    Const COLSALETAX As Integer = 23
    Const COLCESSRATE As Integer = 24
    Const COLCESSAMT As Integer = 25
    Const COLEXCISERATE As Integer = 26
    Const COLEXCISEAMT As Integer = 27
    Const COLTCSRATE As Integer = 28
    Const COLTCSAMT As Integer = 29


    Sub PuTTotal()
        Dim CGSTTOT As Decimal = 0
        Dim SGSTTOT As Decimal = 0
        Dim IGSTTOT As Decimal = 0
        Dim DisTOT As Decimal = 0
        Dim CessTOT As Decimal = 0
        Dim ValTOT As Decimal = 0
        Dim vtTOT As Decimal = 0
        Dim excTOT As Decimal = 0
        Dim tcsTOT As Decimal = 0
        For X = 0 To Grid1.Rows.Count - 1
            If Val(Grid1.Rows(X).Cells(9).Value) <> 0 AndAlso Val(Grid1.Rows(X).Cells(6).Value) <> 0 Then
                ' Only rows with nonzero cells 9 and 6 get cell 8 recalculated, as cell 9 divided
                ' by cell 6: 250 / 10 gives 25.00.
                Grid1.Rows(X).Cells(8).Value = Format(Val(Grid1.Rows(X).Cells(9).Value) / Val(Grid1.Rows(X).Cells(6).Value), "#0.00")
            End If

            ' The discount amount must be written first, because every tax amount below reads it
            ' back from the cell to form its base; for example, a value of 1000 at a rate of 10
            ' gives 100.00.
            Grid1.Rows(X).Cells(COLDAMT).Value = Format(Val(Grid1.Rows(X).Cells(9).Value) * Val(Grid1.Rows(X).Cells(COLDRATE).Value) / 100, "#0.00")
            ' Taxes apply to the discounted value: continuing the example, a CGST rate of 9 gives
            ' (1000 - 100) * 9 / 100 = 81.00.
            Grid1.Rows(X).Cells(COLCGSTAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLCGSTRATE).Value) / 100, "#0.00")
            Grid1.Rows(X).Cells(COLSGSTAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLSGSTRATE).Value) / 100, "#0.00")
            Grid1.Rows(X).Cells(COLIGSTAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLIGSTRATE).Value) / 100, "#0.00")

            Grid1.Rows(X).Cells(COLCESSAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLCESSRATE).Value) / 100, "#0.00")
            Grid1.Rows(X).Cells(COLEXCISEAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLEXCISERATE).Value) / 100, "#0.00")
            Grid1.Rows(X).Cells(COLCESSAMT).Value = Format((Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)) * Val(Grid1.Rows(X).Cells(COLCESSRATE).Value) / 100, "#0.00")

            ' The discounted value is the default sale-tax base. When VATONTCS is set, its formula
            ' runs second and replaces any base set under VATONEXCISE.
            MDVal = Val(Grid1.Rows(X).Cells(9).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)
            EXVal = MDVal

            If RSSETTING("VATONEXCISE") Then
                EXVal = Val(Grid1.Rows(X).Cells(9).Value) + Val(Grid1.Rows(X).Cells(COLEXCISEAMT).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)
            End If
            If RSSETTING("VATONTCS") Then
                EXVal = Val(Grid1.Rows(X).Cells(9).Value) + Val(Grid1.Rows(X).Cells(COLEXCISEAMT).Value) + Val(Grid1.Rows(X).Cells(COLTCSAMT).Value) - Val(Grid1.Rows(X).Cells(COLDAMT).Value)
            End If
            ' The sale-tax amount is taken as entered and its rate is derived from it: 45 on a
            ' base of 900 gives 5.00. A zero base leaves the previous rate in the cell.
            If EXVal <> 0 Then Grid1.Rows(X).Cells(COLSTRATE1).Value = Format((Val(Grid1.Rows(X).Cells(COLSALETAX).Value) / EXVal) * 100, "#0.00")


            ' The TCS base starts from the undiscounted value and, depending on the two settings,
            ' adds excise and sale tax.
            TDSVal = Val(Grid1.Rows(X).Cells(9).Value)

            If RSSETTING("tcsonexcise") Then
                TDSVal += Val(Grid1.Rows(X).Cells(COLEXCISEAMT).Value)
            End If
            If RSSETTING("tcsonvat") Then
                TDSVal += Val(Grid1.Rows(X).Cells(COLSALETAX).Value)
            End If

            ' As with sale tax, the TCS rate is derived from the entered TCS amount, and it is
            ' skipped when the base is zero.
            If TDSVal <> 0 Then Grid1.Rows(X).Cells(COLTCSRATE).Value = Format((Val(Grid1.Rows(X).Cells(COLTCSAMT).Value) / TDSVal) * 100, "#0.00")


            ' The totals read the cells back, so they add the rounded two-decimal figures rather
            ' than the unrounded products.
            CGSTTOT = CGSTTOT + Val(Grid1.Rows(X).Cells(COLCGSTAMT).Value)
            SGSTTOT = SGSTTOT + Val(Grid1.Rows(X).Cells(COLSGSTAMT).Value)
            IGSTTOT = IGSTTOT + Val(Grid1.Rows(X).Cells(COLIGSTAMT).Value)
            CessTOT = CessTOT + Val(Grid1.Rows(X).Cells(COLCESSAMT).Value)
            excTOT = excTOT + Val(Grid1.Rows(X).Cells(COLEXCISEAMT).Value)
            tcsTOT = tcsTOT + Val(Grid1.Rows(X).Cells(COLTCSAMT).Value)
            DisTOT = DisTOT + Val(Grid1.Rows(X).Cells(COLDAMT).Value)
            ValTOT = ValTOT + Val(Grid1.Rows(X).Cells(9).Value)
            vtTOT = vtTOT + Val(Grid1.Rows(X).Cells(COLSALETAX).Value)
        Next
        TBCGST.Text = Format(CGSTTOT, "#0.00")
        TBSGST.Text = Format(SGSTTOT, "#0.00")
        TBIGST.Text = Format(IGSTTOT, "#0.00")
        TBSaleTax.Text = Format(vtTOT, "#0.00")
        TBEXCISE.Text = Format(excTOT, "#0.00")
        TBTCS.Text = Format(tcsTOT, "#0.00")
        TBAmount.Text = Format(ValTOT, "#0.00")
        ' Row values plus all taxes, minus row discounts and the form-level discount, plus other
        ' charges; for example, 1000 + 81 + 81 - 100 gives 1062.00 when every other field is zero.
        TBTotalAmount.Text = Format((ValTOT + CGSTTOT + SGSTTOT + IGSTTOT + vtTOT) - DisTOT - Val(TBDiscount.Text) + Val(TBOTherCharges.Text) + CessTOT + excTOT + tcsTOT, "#0.00")


    End Sub


End Class
