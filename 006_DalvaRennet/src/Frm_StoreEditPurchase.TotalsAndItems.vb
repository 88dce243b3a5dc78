' Recomputes the amount, discount and tax cells of every purchase row in Grid1 and rolls them up
' into the footer text boxes, and loads the store, financial year, item list and supplier list the
' form works from. PuTTotal writes its derived values back into the grid, so running it again
' overwrites earlier results. FillItems starts from m_StoreNo and sets m_Company and m_FY, which
' the item and supplier queries then use, and fills the "items" and "supp" tables of DS. Closing
' the form passes m_Temp to DROPfile before disposing.
Option Compare Text
Imports System.Data.SqlClient
Imports JalroDex.SQLServer
Imports JalroDex.System
Partial Public Class Frm_StoreEditPurchase
    Inherits Form

    ''' <summary>
    ''' Row order of steps matters: discount comes from cell 8, each tax is a percentage of cell 8
    ''' less discount, and then TCS and sale tax may be recomputed according to the settings flags.
    ''' </summary>
    Sub PuTTotal()
        Dim GSTCGST As Decimal = 0
        Dim GSTSGST As Decimal = 0
        Dim GSTIGST As Decimal = 0
        Dim GSTTOTAL As Decimal = 0
        Dim DISCTOTAL As Decimal = 0
        Dim TOTAL As Decimal = 0
        Dim SALETAX As Decimal = 0
        Dim TOTAL2 As Decimal = 0
        Dim DISCOUNT As Decimal = 0
        Dim EXCISE As Decimal = 0
        Dim LOSTCESSALL As Decimal = 0
        Dim LosTOTALQTY As Decimal = 0
        Dim EXCISAMATOT As Decimal = 0
        Dim TCSRATE As Decimal = 0
        With Grid1
            ' Example row: cells 7 and 5 of 10 and 5 give 50.00; a discount rate of 10 gives 5.00;
            ' a CGST rate of 9 gives 45 * 9 / 100 = 4.05.
            For X = 0 To .Rows.Count - 1
                ' LETS SSET THE TOTAL OF THE ITEMS
                .Rows(X).Cells(8).Value = Format((Val(.Rows(X).Cells(7).Value) * Val(.Rows(X).Cells(5).Value)), "#0.00")
                ' LETS SET THE DISCOUNT AMOUNT
                .Rows(X).Cells(COLDAMT).Value = Format((Val(.Rows(X).Cells(8).Value) * Val(.Rows(X).Cells(9).Value)) / 100, "#0.00")
                ' Cgst AMOUNT AFTER DISCOUNT
                .Rows(X).Cells(COLCGSTAMT).Value = Format((Val(.Rows(X).Cells(8).Value - Val(.Rows(X).Cells(COLDAMT).Value)) * Val(.Rows(X).Cells(COLCGSTRATE).Value)) / 100, "#0.00")
                ' Sgst AMOUNT AFTER DISCOUNT
                .Rows(X).Cells(COLSGSTAMT).Value = Format(((Val(.Rows(X).Cells(8).Value) - Val(.Rows(X).Cells(COLDAMT).Value)) * Val(.Rows(X).Cells(COLSGSTRATE).Value)) / 100, "#0.00")
                'IGST
                .Rows(X).Cells(COLIGSTAMT).Value = Format(((Val(.Rows(X).Cells(8).Value) - Val(.Rows(X).Cells(COLDAMT).Value)) * Val(.Rows(X).Cells(COLIGSTRATE).Value)) / 100, "#0.00")
                'EXCISE
                .Rows(X).Cells(COLEXCISEAMT).Value = Format(((Val(.Rows(X).Cells(8).Value) - Val(.Rows(X).Cells(COLDAMT).Value)) * Val(.Rows(X).Cells(COLEXCISERATE).Value)) / 100, "#0.00")
                'TCS
                .Rows(X).Cells(COLTCSAMT).Value = Format(((Val(.Rows(X).Cells(8).Value) - Val(.Rows(X).Cells(COLDAMT).Value)) * Val(.Rows(X).Cells(COLTCSRATE).Value)) / 100, "#0.00")
                'CESS
                .Rows(X).Cells(COLCESSAMT).Value = Format(((Val(.Rows(X).Cells(8).Value) - Val(.Rows(X).Cells(COLDAMT).Value)) * Val(.Rows(X).Cells(COLCESSRATE).Value)) / 100, "#0.00")
                ' SALE TAX AMOUNT
                MDVal = (Val(.Rows(X).Cells(8).Value) - Val(.Rows(X).Cells(COLDAMT).Value))
                EXVal = MDVal
                ' The sale tax base is the net amount by default. VATONEXCISE adds excise, and
                ' VATONTCS adds both excise and the TCS value that is current at this point.
                If RSSETTING("VATONEXCISE") Then
                    EXVal = Val(.Rows(X).Cells(8).Value) + Val(.Rows(X).Cells(COLEXCISEAMT).Value) - Val(.Rows(X).Cells(COLDAMT).Value)
                End If
                If RSSETTING("VATONTCS") Then
                    EXVal = Val(.Rows(X).Cells(8).Value) + Val(.Rows(X).Cells(COLEXCISEAMT).Value) + Val(.Rows(X).Cells(COLTCSAMT).Value) - Val(.Rows(X).Cells(COLDAMT).Value)
                End If
                .Rows(X).Cells(COLSALETAX).Value = Format((EXVal * Val(.Rows(X).Cells(COLSTRATE1).Value) / 100), "#0.00")

                '''''''TCS ON GST

                TDSVal = Val(.Rows(X).Cells(8).Value)
                ' This replaces the TCS computed above. Its base starts from the gross cell 8 with
                ' no discount taken off, then adds excise and the sale tax just computed when
                ' those flags are on. Example: 50 + 2 excise at a 1% rate gives 0.52.
                If RSSETTING("tcsonexcise") Then
                    TDSVal = TDSVal + Val(.Rows(X).Cells(COLEXCISEAMT).Value)
                End If
                If RSSETTING("tcsonvat") Then
                    TDSVal = TDSVal + Val(.Rows(X).Cells(COLSALETAX).Value)
                End If
                .Rows(X).Cells(COLTCSAMT).Value = Format((TDSVal * Val(.Rows(X).Cells(COLTCSRATE).Value) / 100), "#0.00")
                ' The sale tax is recomputed so that it uses the new TCS. With both tcsonvat and
                ' VATONTCS on, this is a single pass: the TCS rests on the earlier sale tax value
                ' and is not iterated.
                If RSSETTING("VATONTCS") Then
                    EXVal = Val(.Rows(X).Cells(8).Value) + Val(.Rows(X).Cells(COLEXCISEAMT).Value) + Val(.Rows(X).Cells(COLTCSAMT).Value) - Val(.Rows(X).Cells(COLDAMT).Value)
                    .Rows(X).Cells(COLSALETAX).Value = Format((EXVal * Val(.Rows(X).Cells(COLSTRATE1).Value) / 100), "#0.00")
                End If

                GSTCGST = GSTCGST + Val(.Rows(X).Cells(COLCGSTAMT).Value)
                GSTSGST = GSTSGST + Val(.Rows(X).Cells(COLSGSTAMT).Value)
                GSTIGST = GSTIGST + Val(.Rows(X).Cells(COLIGSTAMT).Value)
                LOSTCESSALL = LOSTCESSALL + Val(.Rows(X).Cells(COLCESSAMT).Value)
                EXCISE = EXCISE + Val(.Rows(X).Cells(COLEXCISEAMT).Value)
                ' TCSRATE holds the sum of TCS amounts, not rates.
                TCSRATE = TCSRATE + Val(.Rows(X).Cells(COLTCSAMT).Value)
                DISCTOTAL = DISCTOTAL + Val(.Rows(X).Cells(COLDAMT).Value)
                TOTAL = TOTAL + Val(.Rows(X).Cells(8).Value)
                SALETAX = SALETAX + Val(.Rows(X).Cells(COLSALETAX).Value)
            Next
            TBCGST.Text = Format(GSTCGST, "#0.00")
            TBSGST.Text = Format(GSTSGST, "#0.00")
            TBIGST.Text = Format(GSTIGST, "#0.00")
            TBSaleTax.Text = Format(SALETAX, "#0.00")
            TBEXCISE.Text = Format(EXCISE, "#0.00")
            TBTCS.Text = Format(TCSRATE, "#0.00")
            TBAmount.Text = Format(TOTAL, "#0.00")
        End With
        ' The footer discount in TBDiscount is subtracted on top of the per-row discounts, and
        ' other charges are added. Val returns 0 for blank or non-numeric text, so empty boxes do
        ' not change the total.
        TBTotalAmount.Text = Format(TOTAL + GSTCGST + GSTSGST + GSTIGST + SALETAX - DISCTOTAL - Val(TBDiscount.Text) + Val(TBOTherCharges.Text) + LOSTCESSALL + EXCISE + TCSRATE, "#0.00")
    End Sub
    Sub initGrid1()
        Grid1.Rows.Clear()
    End Sub
    Sub FillItems()

        ' m_StoreNo is concatenated into the query, so it must already hold a number.
        SQL = "select * from store where storeno=" & m_StoreNo
        Cursor = Cursors.WaitCursor
        Dim drr As DataRow = GetDR(SQL, 0, 1000000)
        If Not IsNothing(drr) Then
            m_Company = drr.Item("company")
            m_StoreNo = drr.Item("storeno")
            ' @cnt is 0 only when a finyear row for the company falls on the same day as BOFY of
            ' the picked date. It is returned once per row of the setting table.
            SQL = "set nocount on declare @cnt int if exists (select * from finyear where company=" & m_Company & " and datediff(d,date,'" & Format(BOFY(DateTimePicker1.Value), "dd MMM yyyy") & "') = 0) set @cnt=0 else set @cnt= 1 set nocount off select cnt=@cnt from setting"
            ExecuteSQLDs(DS, SQL, "fa", 10000000, 0, "org")
            ' If setting has no rows, no count comes back and the warning is skipped.
            If DS.Tables("fa").Rows.Count > 0 Then
                If DS.Tables("fa").Rows(0).Item("cnt") = 1 Then
                    Cursor = Cursors.Default
                    MsgBox("There is no financial account for the date you have selected.", , "W A R N I N G ! ! ! ")
                    Exit Sub
                End If
            End If
            ' m_Company and m_FY change only when the store row is found. Otherwise their earlier
            ' values feed the queries below.
            m_FY = GetFY(m_Company, DateTimePicker1.Value, "")
        End If

        If DateDiff(DateInterval.Day, DateTimePicker1.Value, Now) = 0 Then
            ' iname1 wraps the trimmed item name in dots. The balance comes from the storeprimary
            ' row for the item and m_FY.
            SQLPBLIST = "select '.' + rtrim(iname) + '.' iname1,*,(select balance from storeprimary where ictrlno=storeitems.ctrlno and fy=" & m_FY & ") balance from storeitems where storeno = " & m_StoreNo & " order by iname"
        Else
            SQLPBLIST = "select '.' + rtrim(iname) + '.' iname1,*,dbo.getstocknew(ctrlno,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "'," & m_FY & ",0) balance from storeitems where storeno = " & m_StoreNo & " order by iname"
            SQLPBLIST = "select '.' + rtrim(iname) + '.' iname1,*,(select balance from storeprimary where ictrlno=storeitems.ctrlno and fy=" & m_FY & ") balance from storeitems where storeno = " & m_StoreNo & " order by iname"
        End If
        ExecuteSQLDs(DS, SQLPBLIST, "items", 10000000, 0, "org")
        ' Making ctrlno the primary key lets rows of "items" be looked up by control number with
        ' Rows.Find.
        Dim PK(1) As DataColumn
        PK(0) = DS.Tables("items").Columns("ctrlno")
        DS.Tables("items").PrimaryKey = PK
        ' Lists only suppliers with a suppglac entry in any financial year of the company, with
        ' names in upper case. The combo shows the name and returns sid as its value.
        SQL = ("select name=upper(suppliers.name),suppliers.stmode,suppliers.sid from suppliers where sid in (select sid from suppglac where supplier=suppliers.sid and fy in (select fy from finyear where company=" & m_Company & ")) order by name ")
        ExecuteSQLDs(DS, SQL, "supp", 10000000, 0, "org")
        ComboBoxSuppliers.DataSource = DS.Tables("supp")
        ComboBoxSuppliers.DisplayMember = "name"
        ComboBoxSuppliers.ValueMember = "sid"
        Cursor = Cursors.Default
    End Sub
    Private Sub Frm_StoreEditPurchase_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' This runs on every activation, so the form goes back to maximized whenever it regains
        ' focus.
        WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_StoreEditPurchase_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' m_Temp is handed to DROPfile before the form is disposed.
        DROPfile(m_Temp)
        Dispose()
    End Sub
End Class
