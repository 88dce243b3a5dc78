''' <summary>
''' Prints one rent advance receipt for each advance record whose transaction date lies in the
''' chosen range (by default thirty days before to thirty days after today), on a printer picked
''' from the installed printers. Dates are compared as day counts from a fixed base with BETWEEN, so
''' both ends are inclusive and times are ignored. Start acts only for the first report choice. For
''' each record, two queries are built and loaded into tables "1" and "2" and bound to the report's
''' two data sources, then the GSTIN text is filled and the report is printed. The first query holds
''' the receipt wording, with the amount in figures and words and payment text chosen by mode of
''' payment. The second holds the company's logo and address.
''' </summary>
Public Class Frm_AdvancePrint

    Private Sub Frm_AdvancePrint_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_AdvancePrint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_AdvancePrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = Now.AddDays(-30)
        ActiveDPNet1.DP2.Value = Now.AddDays(30)

        For Each sPrinters As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            CBOPrinter.Items.Add(sPrinters)
        Next
        SetIndex(CBOPrinter, 0)
        SetIndex(PbCombobox1, 0)
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonStart_Click(sender As Object, e As EventArgs) Handles ButtonStart.Click

        Dim Str As String, clsds As New DataSet
        Dim amount As Decimal
        Dim co As Integer
        Dim clsdr As DataRow
        Dim G_Prn As New Printing.PrinterSettings
        G_Prn.PrinterName = CBOPrinter.Text
        Select Case PbCombobox1.SelectedIndex
            Case 0 'RENT ADVANCE
                Str = "Select * from advance where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') order by txndt"
                ExecuteSQLDs(clsds, Str, "x", 10000000, 0, "org")
                For I As Integer = 0 To clsds.Tables("x").Rows.Count - 1
                    clsdr = clsds.Tables("x").Rows(I)
                    amount = clsdr("amount")
                    co = clsdr("company")
                    G_Cry.Crystr = "select title='" & RSSETTING("advancename") & "',advance.* ,'Received with thanks from ' + ltrim(rtrim(address)) + '.' +ltrim(rtrim(name)) + ','+ltrim(rtrim(add1))+','+ltrim(rtrim(add2))+','+ltrim(rtrim(isnull(add3,''))) + ',' + ltrim(rtrim(city))+ ' a sum of Rs." & Format(amount, "#0.00") & " (" & English(amount, 0) & ") being Room Rent Advance for Room No. ' + ltrim(rtrim(str(rno)))  details,payment = case when mop=1 then 'Cash Payment' when mop=2 then 'Credit Card  :' + crcardnum + ', ' + crcardname  + ', ' + crcardbank when mop=3 then 'DD/Cheque : '  + crcardnum + ', ' + crcardname  + ', ' + crcardbank when mop=4 then 'GL Account : ' + (select top 1 cgp_desc from glprimld where cgp_actno=glactnum and fy=dbo.findfy(company,txndt)) else '***Unknown***' end from advance  join guest on advance.gno=guest.gno where advance.cno=" & clsdr("cno")

                    G_Cry.CryStr1 = "select companylogo.logodata,companylogo.footerdata,company.*,ltrim(rtrim(add1)) + ',' + ltrim(rtrim(add2)) a1,case when add3 is null then city else ltrim(rtrim(isnull(add3,''))) + ',' + ltrim(rtrim(city)) end a2 from company Join companylogo on companylogo.company=company.company where company.company = " & co
                    G_Cry.CryCompany = co
                    G_Cry.CryFy = GetFY(co, clsdr("txndt"), "")
                    ExecuteSQLDs(clsds, G_Cry.Crystr, "1", 10000000, 0, "org")
                    ExecuteSQLDs(clsds, G_Cry.CryStr1, "2", 10000000, 0, "org")
                    Dim rptinsert As New PowerReports.Cry_Advance
                    rptinsert.Database.Tables("Command").SetDataSource(clsds.Tables("1"))
                    rptinsert.Database.Tables("Command_1").SetDataSource(clsds.Tables("2"))
                    Dim Tgstin As CrystalDecisions.CrystalReports.Engine.TextObject
                    Tgstin = rptinsert.ReportDefinition.ReportObjects("GSTIN")
                    Tgstin.Text = GETLIC1(G_Cry.CryCompany)


                    rptinsert.PrintOptions.PrinterName = G_Prn.PrinterName
                    rptinsert.PrintToPrinter(0, False, 1, 100)
                    rptinsert.Dispose()
                Next

        End Select

    End Sub
End Class
