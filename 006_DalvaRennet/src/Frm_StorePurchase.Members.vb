Option Compare Text
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Frm_StorePurchase
    Dim SQL As String
    Dim mPurchaseOrder As Boolean
    Dim DS As New DataSet
    Dim PrintRow As Integer

    Sub PuTTotal()
        Dim TOTAL, DISCTOTAL, GSTCGST, GSTSGST, GSTIGST, SALETAX, CESS, EXCISE, TCS As Decimal
        With Grid1
            For X As Integer = 0 To .Rows.Count - 1
                If .Rows(X).IsNewRow Then Continue For
                TOTAL += Val(.Rows(X).Cells(9).Value)
                DISCTOTAL += Val(.Rows(X).Cells(COLDAMT).Value)
                GSTCGST += Val(.Rows(X).Cells(COLCGSTAMT).Value)
                GSTSGST += Val(.Rows(X).Cells(COLSGSTAMT).Value)
                GSTIGST += Val(.Rows(X).Cells(COLIGSTAMT).Value)
                SALETAX += Val(.Rows(X).Cells(COLSALETAX).Value)
                CESS += Val(.Rows(X).Cells(COLCESSAMT).Value)
                EXCISE += Val(.Rows(X).Cells(COLEXCISEAMT).Value)
                TCS += Val(.Rows(X).Cells(COLTCSAMT).Value)
            Next
        End With
        TBAmount.Text = Format(TOTAL, "#0.00")
        TBCGST.Text = Format(GSTCGST, "#0.00")
        TBSGST.Text = Format(GSTSGST, "#0.00")
        TBIGST.Text = Format(GSTIGST, "#0.00")
        TBSaleTax.Text = Format(SALETAX, "#0.00")
        TBEXCISE.Text = Format(EXCISE, "#0.00")
        TBTCS.Text = Format(TCS, "#0.00")
        TBTotalAmount.Text = Format(TOTAL - DISCTOTAL + GSTCGST + GSTSGST + GSTIGST + SALETAX + CESS + EXCISE + TCS - Val(TBDiscount.Text) + Val(TBOTherCharges.Text), "#0.00")
    End Sub

    Sub LC(ByVal x As Integer, ByVal ccol As Integer)
        If x < 0 Then Exit Sub
        PuTTotal()
    End Sub

    Sub FillItems()
        If ComboBoxStores.SelectedItem Is Nothing Then Exit Sub
        Dim DR As DataRow = GetDRParams("select company,storeno from store where storeno=@storeno", New SqlParameter("@storeno", ComboBoxStores.SelectedValue))
        If IsNothing(DR) Then Exit Sub
        Dim FY As Integer = GetFY(DR("company"), DateTimePicker1.Value)
        If FY = 0 Then
            MsgBox("There is no financial account for the date you have selected.", MsgBoxStyle.OkOnly, "W A R N I N G ! ! ! ")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        PBList1.SQL = "select '.' + rtrim(iname) + '.' iname1,*,dbo.getstocknew(ctrlno,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "'," & FY & ",0) balance from storeitems where storeno = " & DR("storeno") & " order by iname"
        PBList1.CNSTR = CnString
        PBList1.DPMember = "iname1"
        PBList1.VALMember = "ctrlno"
        PBList1.GetData()
        Using da As New SqlDataAdapter("select name=upper(suppliers.name),suppliers.stmode,suppliers.sid from suppliers where sid in (select sid from suppglac where supplier=suppliers.sid and fy in (select fy from finyear where company=@company)) order by name", CnString)
            da.SelectCommand.Parameters.AddWithValue("@company", DR("company"))
            DSClear(DS, "supp")
            da.Fill(DS, "supp")
        End Using
        ComboBoxSuppliers.DataSource = DS.Tables("supp")
        ComboBoxSuppliers.DisplayMember = "name"
        ComboBoxSuppliers.ValueMember = "sid"
        Cursor = Cursors.Default
    End Sub

    Function PurchaseDocument() As PrintDocument
        Dim PD As New PrintDocument
        PrintRow = 0
        AddHandler PD.PrintPage, AddressOf PrintPurchasePage
        Return PD
    End Function

    Private Sub PrintPurchasePage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim F As New Font("Courier New", 9)
        Dim Y As Single = e.MarginBounds.Top
        Dim H As Single = F.GetHeight(e.Graphics)
        e.Graphics.DrawString(PADC(ComboBoxStores.Text.Trim, 60) & vbCrLf & "Purchase No. " & G_BCtrlno & "  Dt. " & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "  Inv. " & TBInvoice.Text.Trim & vbCrLf & IIf(RBCredit.Checked, ComboBoxSuppliers.Text, TBSupplierName.Text.Trim), F, Brushes.Black, e.MarginBounds.Left, Y)
        Y += H * 4
        While PrintRow < Grid1.Rows.Count
            If Not Grid1.Rows(PrintRow).IsNewRow Then
                e.Graphics.DrawString(padR(Givenothing(Grid1.Rows(PrintRow).Cells(0).Value, "").ToString.Trim, 30) & padL(Givenothing(Grid1.Rows(PrintRow).Cells(6).Value, "").ToString, 10) & padL(Givenothing(Grid1.Rows(PrintRow).Cells(8).Value, "").ToString, 10) & padL(Givenothing(Grid1.Rows(PrintRow).Cells(9).Value, "").ToString, 12), F, Brushes.Black, e.MarginBounds.Left, Y)
                Y += H
            End If
            PrintRow += 1
            If Y > e.MarginBounds.Bottom - H * 2 Then
                e.HasMorePages = PrintRow < Grid1.Rows.Count
                If e.HasMorePages Then Exit Sub
            End If
        End While
        e.Graphics.DrawString(padL("Total : " & TBTotalAmount.Text, 62), F, Brushes.Black, e.MarginBounds.Left, Y + H)
        e.HasMorePages = False
    End Sub

    Sub PrintPchln(ByVal BCtrlno As Integer, ByVal Copies As Integer)
        For I As Integer = 1 To Copies
            Dim PD As PrintDocument = PurchaseDocument()
            If G_GENERALPRINTER <> "" Then PD.PrinterSettings.PrinterName = G_GENERALPRINTER
            PD.Print()
        Next
    End Sub

    Sub StorePurchaseBillPrint()
        Dim PPD As New PrintPreviewDialog
        PPD.Document = PurchaseDocument()
        PPD.ShowDialog()
    End Sub

    Sub IssueImmediate()
        ExecuteSQLWithParams("exec spstissueimmediate @bctrlno,@outlet,@usernm", New SqlParameter("@bctrlno", G_BCtrlno), _
            New SqlParameter("@outlet", CInt(GiveNull(ComboBoxOutlet.SelectedValue, 0, 1))), New SqlParameter("@usernm", "" & User.Name))
    End Sub
End Class
