' Lists the bills of one client within a chosen date range, adds a total row, and lets the user
' email, print, view, edit or delete selected bills. Load fills the client picker and the
' financial-year combo, sets the date range, and only then sets Started so that Generate may run.
' Generate queries bills for the picked client and binds them to DGV1, whose hidden ctrlno column
' drives every later action. The email and print handlers reset shared fields (MSC, J, EMailSent)
' and then call SendMailsToclient for each selected row. That method fills the shared Report, then
' either exports and mails a PDF or sends it to the printer or viewer.
Imports System.ComponentModel
Imports PowerReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Public Class Frm_BillClientWise
    Public Sub Generate()

        ' Started stays False until Load has set both dates, so picker events raised during setup
        ' do not run a query early.
        If Started = False Then Exit Sub
        PbtbList1.RefreshDRV()
        Dim DS As New DataSet
        Dim DRV As DataRowView

        DRV = PbtbList1.DRV

        If DRV Is Nothing Then Exit Sub

        Try
            ' Both dates become whole-day counts from a fixed base, so time parts are ignored and
            ' a bill on the end date is still included; Narration takes one history row per bill.
            SQL = "select bills.bno [Bill No.],bills.txndt [Bill Date], Narration=(SELECT TOP 1 NARRATION FROM BILLSHIST WHERE BCTRLNO=BILLS.CTRLNO),bills.amount  [Bill Amount],bills.ctrlno from bills where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','"
            SQL = SQL & Format(DP1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & Format(DP1.DP2.Value, "dd MMM yyyy") & "') and custid=" & DRV("ctrlno") & " order by txndt"
            ExecuteSQLDs(DS, SQL, "2", 10000000, 0, "org")
            ' Appends the total row; the single value goes into the first column.
            DS.Tables("2").Rows.Add("1")
            ' The new row's amount is still null when Compute runs, so the sum covers only real
            ' bills, e.g. bills of 100 and 250 put 350 in the last row.
            DS.Tables("2").Rows(DS.Tables("2").Rows.Count - 1)("Bill Amount") = DS.Tables("2").Compute("sum([Bill Amount])", "")
            DGV1.DataSource = DS.Tables("2")
            DGV1.Columns("ctrlno").Visible = False
            DGV1.Columns("narration").Width = 500
            ' The last grid row is the total row appended above, so it is highlighted.
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan
            DGV1.Columns("Bill Date").DefaultCellStyle.Format = "dd MMM yyyy"
            DGV1.Columns("Bill Amount").DefaultCellStyle.Format = "#0.00"
            DGV1.Columns("Bill Date").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns("Bill Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        
    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_BillClientWise_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_BillClientWise_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Dim Started As Boolean
    Dim SQL As String
    Private Sub Frm_BillClientWise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PbtbList1.LSTWords = ListBox1
        With PbtbList1
            .CNSTR = CnString
            .SQL = "select *,'.'+ name + '.' name1 from clients order by name"
            .DPMember = "name1"
            .VALMember = "ctrlno"
            .GetData()
        End With

        Dim DS As New DataSet
        Started = False
        ' The combo lists financial years by fy; the starting range runs from the start of the
        ' first listed year to now, not to that year's end.
        ExecuteSQLDs(DS, "select * from finyear order by fy", "2", 10000000, 0, "org")
        With Me.ComboBox2
            .DataSource = DS.Tables("2")
            .DisplayMember = "description"
            .ValueMember = "fy"
            SetIndex(ComboBox2, 0)
        End With
        Dim DRCOMBO As DataRowView = ComboBox2.SelectedItem
        DP1.DP1.Value = BOFYFY(DRCOMBO("fy"))
        DP1.DP2.Value = Now
        Started = True
        Generate()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Generate()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Generate()

    End Sub

    Private Sub DP1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DP1.Load

    End Sub

    ''' <summary>
    ''' Any change to either date regenerates the list.
    ''' </summary>
    Private Sub DP1_On_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DP1.On_Changed
        Generate()
    End Sub
    ''' <summary>
    ''' Attachment paths handed to SendThis; it is cleared and refilled for each bill, so each mail
    ''' carries one PDF.
    ''' </summary>
    Dim MSC As New Collection
    Dim FName As String = ""
    ''' <summary>
    ''' Reset to False before a batch and set True when a bill finishes without an exception, so it
    ''' reports whether at least one bill went through.
    ''' </summary>
    Dim EMailSent As Boolean
    Private Sub EmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailToolStripMenuItem.Click

        MSC.Add(FName)
        EMailSent = False
        J = 0
        For X As Integer = 0 To DGV1.SelectedRows.Count - 1
            SendMailsToclient(DGV1.SelectedRows(X).Index)
        Next


        If EMailSent = True Then
            Label1.Text = "Emails Sent Successfully"
        Else
            Label1.Text = "Error in sending mails..Please check your internet connection"
        End If
    End Sub
    ''' <summary>
    ''' One report instance is reused for every bill; each call overwrites its data sources,
    ''' parameters and text.
    ''' </summary>
    Dim Report As New Cry_Bill1
    ''' <summary>
    ''' Running count of exported PDFs shown in Label1; the menu handlers reset it before a batch.
    ''' </summary>
    Dim J As Integer
    Dim DRV As DataRowView
    ''' <summary>
    ''' x is a DGV1 row index. Email1 = 0 exports and mails a PDF; any other value prints, or opens
    ''' the viewer when DispReport is nonzero.
    ''' </summary>
    Public Sub SendMailsToclient(ByVal x As Integer, Optional ByVal Email1 As Integer = 0, Optional ByVal DispReport As Integer = 0)
        Try
            Dim sq As String
            Dim sm As String
            Dim DS As New DataSet
            sq = "select billshist.amount as Amt,bills.*,clients.*,billshist.* from bills join clients on bills.custid=clients.ctrlno join billshist on bills.ctrlno=billshist.bctrlno where bills.ctrlno=" & DGV1.Rows(x).Cells("ctrlno").Value
            ' The main report gets history lines of type 'C' and the subreport gets type 'D', both
            ' in sno order.
            sm = "select bills.txndt,bills.bno,clients.*,billshist.* ,billshist.amount as amt,bills.amount as  finalamt,tamt,st,cess1,cess2 from bills join clients on bills.custid=clients.ctrlno join billshist on billshist.bctrlno=bills.ctrlno where bills.ctrlno = " & DGV1.Rows(x).Cells("ctrlno").Value & "  and amttyp='C' order by sno"
            Dim smi As String
            smi = "select bills.txndt,bills.bno,clients.*,billshist.* ,billshist.amount as amt,bills.amount as  finalamt,tamt,st,cess1,cess2 from bills join clients on bills.custid=clients.ctrlno join billshist on billshist.bctrlno=bills.ctrlno where bills.ctrlno = " & DGV1.Rows(x).Cells("ctrlno").Value & "  and amttyp='D' order by sno"


            ExecuteSQLDs(DS, sm, "1", 10000000, 0, "org")

            Report.Database.Tables(0).SetDataSource(DS.Tables("1"))

            ExecuteSQLDs(DS, smi, "2", 10000000, 0, "org")

            Report.Subreports(0).SetDataSource(DS.Tables("2"))
            ' Passes the number of 'D' lines, so the report receives zero when the bill has none.
            Report.SetParameterValue("subreporthide", DS.Tables("2").Rows.Count)

            Dim TXT2 As CrystalDecisions.CrystalReports.Engine.TextObject = Report.ReportDefinition.ReportObjects.Item("english")
            ' The grid amount is turned into words for the report's "english" text object.
            TXT2.Text = English(DGV1.Rows(x).Cells("Bill Amount").Value, 0)


            If Email1 = 0 Then
                'Send In Email
                Report.SetParameterValue("signature", 1)

                ' Builds the file name from the client text, bill number and bill date, e.g. bill
                ' 12 dated 5 Mar 2024 gives "... BNo12_05Mar24.pdf"; any old file with that name
                ' is deleted before export.
                FName = Application.StartupPath & "\" & PbtbList1.TXTSelection.Text & " BNo" & DGV1.Rows(x).Cells(0).Value.ToString.Trim & "_" & Format(DGV1.Rows(x).Cells(1).Value, "ddMMMyy") & ".pdf"
                MSC.Clear()
                MSC.Add(FName)
                If File.Exists(FName) Then File.Delete(FName)

                Report.ExportToDisk(ExportFormatType.PortableDocFormat, FName)
                J = J + 1
                Label1.Text = J & "  " & PbtbList1.TXTSelection.Text
                Application.DoEvents()

                Report.SetParameterValue("signature", 1)
                FName = Application.StartupPath & "\" & PbtbList1.TXTSelection.Text & " BNo" & DGV1.Rows(x).Cells(0).Value.ToString.Trim & "_" & Format(DGV1.Rows(x).Cells(1).Value, "ddMMMyy") & ".pdf"
                MSC.Clear()
                MSC.Add(FName)
                If File.Exists(FName) Then File.Delete(FName)

                Report.ExportToDisk(ExportFormatType.PortableDocFormat, FName)
                J = J + 1
                Label1.Text = J & "  " & PbtbList1.TXTSelection.Text
                Application.DoEvents()
                ' Re-reads the picked client row so its email column supplies the recipient.
                PbtbList1.RefreshDRV()

                DRV = PbtbList1.DRV

                ' Commas are stripped from the client text in the subject, and CheckBox1 is passed
                ' as 1 or 0.
                SendThis("JalleLin-Bill (" & PbtbList1.TXTSelection.Text.Replace(",", "").Trim & ")", "Bill Attached", "info@billing.example", DRV("email").ToString.Trim, MSC, IIf(CheckBox1.Checked, 1, 0), 0)
                EMailSent = True


                ' The exported PDF is removed once the mail call returns.
                If File.Exists(FName) Then File.Delete(FName)
            Else
                'to Printer
                Report.SetParameterValue("signature", 0)
                If DispReport = 0 Then
                    ' Prints one collated copy of page 1 only.
                    Report.PrintToPrinter(1, True, 1, 1)
                Else
                    ' The viewer form reads the report from ReportObj, so it must be assigned
                    ' before ShowDialog.
                    G_Cry.CryNo = 201
                    ReportObj = Report
                    Frm_Cry_ReportViewer.ShowDialog()

                End If
                EMailSent = True


            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        MSC.Add(FName)
        EMailSent = False
        J = 0
        For X As Integer = 0 To DGV1.SelectedRows.Count - 1
            ' Passing 1 for Email1 routes every selected bill to the printer path.
            SendMailsToclient(DGV1.SelectedRows(X).Index, 1)
        Next
        If EMailSent = True Then
            Label1.Text = "Printing Job Completed Successfully"
        Else
            Label1.Text = "Error in Printing Bills..Please check your Printer"
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        MSC.Add(FName)
        EMailSent = False
        J = 0
        ' Acts only on the current row, passing its ctrlno, Label1 and the CheckBox1 flag.
        SendMailsToclientNEW(DGV1.CurrentRow.Cells("ctrlno").Value, 1, 1, Label1, IIf(CheckBox1.Checked, 1, 0), 0)
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        G_BCtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        ' No is the default button, and any answer but Yes leaves the bill untouched.
        If MsgBox("Are you sure to DELETE the Bill No. : " & DGV1.CurrentRow.Cells("bill no.").Value, MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Delete Bill") <> MsgBoxResult.Yes Then Exit Sub
        ' Deletion runs through the delbill procedure with the bill's control number, then the
        ' list is rebuilt.
        ExecuteSQL("exec delbill " & G_BCtrlno, 0, 999999999, "org")
        Generate()
    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
        G_BCtrlno = DGV1.CurrentRow.Cells("ctrlno").Value
        ' G_BCtrlno tells the edit form which bill to open; the list is regenerated after the
        ' dialog closes to show changes.
        Frm_EditBill.ShowDialog()
        Generate()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim DR As DataRowView = ComboBox2.SelectedItem
        DP1.DP1.Value = BOFYFY(DR("fy"))
        ' Choosing a year sets both bounds to that year's start and end.
        DP1.DP2.Value = EOFYFY(DR("fy"))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PbtbList1.RefreshDRV()
        Dim DR As DataRowView
        DR = PbtbList1.DRV
        ' G_ClientID tells the client edit form which client to open.
        G_ClientID = DR("ctrlno")
        Frm_EditClients.ShowDialog()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        With PbtbList1
            .CNSTR = CnString
            ' Reloads the client list with the same query as Load, so edits made in the client
            ' form appear.
            .SQL = "select *,'.'+ name + '.' name1 from clients order by name"
            .DPMember = "name1"
            .VALMember = "ctrlno"
            .GetData()
        End With

    End Sub

    Private Sub PbtbList1_KeyDown1(ByRef sender As System.Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbtbList1.KeyDown1
        ' Enter in the client picker runs the query for the picked client.
        If e.KeyCode = Keys.Enter Then
            Generate()
        End If
    End Sub

    Private Sub PbtbList1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PbtbList1.Load

    End Sub
End Class
