' Shows the open cash box for this computer and the logged-in user, lists its history rows and
' works out the closing balance as opening balance plus receipts minus payments, where amount type
' 'C' is a payment and 'D' a receipt. Load finds the cashboxuser row whose status is not 'N' and
' keeps its box number in L_CashBoxNo, which printing reads later. Closing sets both the cashbox
' and its cashboxuser rows to status 'N' and logs the user out. Option Compare Text makes string
' comparisons case-insensitive.
Option Compare Text
Public Class Frm_CashBoxClose
    ''' <summary>
    ''' Set in Load and read by the print handler, so printing depends on Load having run first.
    ''' </summary>
    Dim L_CashBoxNo As Int32
    Private Sub Frm_CashBoxClose_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub
    Private Sub Frm_CashBoxClose_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Cash Box - " & ThisComputerName
        Dim dr1 As DataRow
        Dim dr2 As DataRow
        Dim dr3 As DataRow
        Dim ds As New DataSet
        Label1.Text = "Computer : " & ThisComputerName
        Label2.Text = "User     : " & User.Name
        ' Quotes are doubled so that a name containing an apostrophe stays inside the SQL string
        ' literal.
        dr1 = GetDR("select * from cashboxuser where computername='" & Replace(ThisComputerName, "'", "''") & "' and usernm='" & Replace(User.Name, "'", "''") & "' and status<>'N'", 0, 1000000)
        L_CashBoxNo = dr1("cashboxno")
        dr2 = GetDR("select * from cashbox where ctrlno=" & dr1("Cashboxno"), 0, 1000000)
        ' Each amount is turned into text, with an empty string for the other type, so every grid
        ' row shows its amount in only one of the two columns.
        ExecuteSQLDs(ds, "select txndt [Txn.Date],Partic,case when amttyp='C' then convert(varchar(20),amt) else '' end Payments, " &
                            " case when amttyp='D' then convert(varchar(20),amt) else '' end Receipts from cashboxhist where cashboxno=" & dr1("Cashboxno") & " order by ctrlno", "dgv", 10000000, 0, "org")
        ' These sums cover the whole history of the box, not just the rows shown in the grid.
        dr3 = GetDR("select sum(case when amttyp='C' then amt else 0 end) payments,sum(case when amttyp='D' then amt else 0 end) receipts from cashboxhist where cashboxno=" & dr1("Cashboxno"), 0, 1000000)
        Dim L_Payments As Decimal : Dim L_Receipts As Decimal
        ' With no history rows the sums are null, so GiveNull turns them into 0. For example,
        ' opening 500, receipts 300 and payments 120 give a closing balance of 680.
        L_Payments = GiveNull(dr3("Payments"), 0, 0) : L_Receipts = GiveNull(dr3("Receipts"), 0, 0)
        Label3.Text = "Opening Balance : " & Format(dr2("opgbal"), "#0.00")
        Label4.Text = "Closing Balance : " & Format((dr2("opgbal") + L_Receipts - L_Payments), "#0.00")
        With DGV1
            .DataSource = ds.Tables("dgv")
            ' The widths apply, in order, to the date, particulars, payments and receipts columns.
            .Columns(0).Width = 100 : .Columns(1).Width = 380 : .Columns(2).Width = 80 : .Columns(3).Width = 80
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' This format takes effect only because txndt stays a date value, while the amount
            ' columns are already text.
            .Columns(0).DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
        End With
    End Sub

    Private Sub ButtonLogout_Click(sender As Object, e As EventArgs) Handles ButtonLogout.Click
        Me.Close()
        HMSMain.LogOutME(0)
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Dim dr1 As DataRow
        If MsgBox("Are you sure to close the cash box", vbYesNo + vbDefaultButton2, ThisComputerName & "-Closing Cash Box") = vbYes Then
            ' The active row is looked up again here instead of reusing L_CashBoxNo.
            dr1 = GetDR("select * from cashboxuser where computername='" & Replace(ThisComputerName, "'", "''") & "' and usernm='" & Replace(User.Name, "'", "''") & "' and status<>'N'", 0, 1000000)
            ' Both updates run in one batch. Once they finish, the status<>'N' lookup no longer
            ' finds this box.
            ExecuteSQL("update cashbox set enddate=getdate(),status='N' where ctrlno=" & dr1("Cashboxno") & " update cashboxuser set status='N' where cashboxno=" & dr1("Cashboxno"), 0, 999999999, "org")
            HMSMain.LogOutME(0)
            Me.Close()
        End If
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ' Any failing statement stops the print and its error is shown to the user.
        On Error GoTo PrintError
        Dim L_UserName As String, L_Mbl As String, L_Tmp As String
        Dim rptDoc As New PowerReports.Cry_CashBox
        Dim L_Closing As Decimal, L_Receipts As Decimal, L_Payments As Decimal
        Dim ds1 As New DataSet
        Dim dr1 As DataRow, dr2 As DataRow
        ' This local variable hides the field and is copied from it.
        Dim L_CashBoxNo As Int32
        L_CashBoxNo = Me.L_CashBoxNo
        ' Unlike the grid query, payments and receipts stay numeric here so the report can use
        ' them as numbers.
        L_Mbl = "select *, case when amttyp='C' then amt else 0 end payments, " & _
                            " case when amttyp='D' then amt else 0 end receipts from cashboxhist where cashboxno=" & L_CashBoxNo & " order by ctrlno"
        ExecuteSQLDs(ds1, L_Mbl, "t1", 10000000, 0, "org")
        rptDoc.SetDataSource(ds1.Tables("t1"))
        ' All users of the box are listed here, whatever their status.
        ExecuteSQLDs(ds1, "select * from cashboxuser where cashboxno=" & L_CashBoxNo, "rs1", 10000000, 0, "org")
        L_Tmp = "" : L_UserName = ""
        For j1 As Int32 = 0 To ds1.Tables("rs1").Rows.Count - 1
            L_Tmp = L_Tmp & ds1.Tables("rs1").Rows(j1)("computername") & ","
            L_UserName = L_UserName & ds1.Tables("rs1").Rows(j1)("usernm") & ","
        Next
        ' The trailing comma is removed, so "PC1,PC2," becomes "PC1,PC2".
        If L_Tmp <> "" Then L_Tmp = L_Tmp.Remove(L_Tmp.Length - 1)
        If L_UserName <> "" Then L_UserName = L_UserName.Remove(L_UserName.Length - 1)
        dr1 = GetDR("select * from cashbox where ctrlno=" & L_CashBoxNo, 0, 1000000)
        dr2 = GetDR("select sum(case when amttyp='C' then amt else 0 end) payments,sum(case when amttyp='D' then amt else 0 end) receipts from cashboxhist where cashboxno=" & L_CashBoxNo, 0, 1000000)
        L_Payments = GiveNull(dr2("Payments"), 0, 0)
        L_Receipts = GiveNull(dr2("Receipts"), 0, 0)
        L_Closing = dr1("opgbal") + L_Receipts - L_Payments
        ' Each named text object on the report gets its text filled in here.
        CType(rptDoc.ReportDefinition.ReportObjects("computers"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = L_Tmp
        CType(rptDoc.ReportDefinition.ReportObjects("users"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = L_UserName
        CType(rptDoc.ReportDefinition.ReportObjects("dates"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Opg Date : " & FormatDate(dr1("TxnDT"), "dd/MM/yy HH:mm") & " Closing Date : " & FormatDate(dr1("enddate"), "dd/MM/yy HH:mm")
        CType(rptDoc.ReportDefinition.ReportObjects("opgbal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Opening Balance : " & Format(dr1("opgbal"), "#0.00")
        CType(rptDoc.ReportDefinition.ReportObjects("clobal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Closing Balance : " & Format(L_Closing, "#0.00")
        ' The report is handed to the viewer through G_Cry before the dialog opens.
        G_Cry.CryNo = 57 : G_Cry.CryPara1 = rptDoc
        Frm_Cry_ReportViewer.ShowDialog()
        ' Returning here keeps a successful print from falling through into the error handler.
        Exit Sub
PrintError:
        MsgBox(Err.Description, vbExclamation, ThisComputerName & "-Cash Box Report")
    End Sub
End Class
