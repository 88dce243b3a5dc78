''' <summary>
''' Lists the advance receipts recorded against the banquet booking whose control number is in
''' G_BnqCtrlno, and lets the user delete one or print a duplicate of it. Load reads the booking,
''' its hall master row and its function row to fill the two header labels and find the company,
''' then fills the grid. The update button and a deletion refill the grid with the same query. Both
''' menu actions work on the grid's current row, using its hidden Sys.No column as the receipt key,
''' and printing also uses the company found at load.
''' </summary>
Public Class Frm_BnqAdvDet
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim m_CO As Integer
    Dim Started As Boolean
    Dim DR As DataRow
    Dim RS, RS2, RS3 As DataRow
    Dim m_COmpany As Integer
    Dim m_FY As Integer
    Sub UpDateDGV1()
        ' The query maps mop 0, 1 and 2 to Cash, Credit Card and DD/Cheque, and any other value
        ' shows as GL a/c. The column aliases are the names the formatting below and both menu
        ' handlers look up, so renaming one here means renaming it there too.
        ExecuteSQLDs(DS, "select ctrlno [Sys.No],advrno [ADv.Rec.No], txndt [Rec.Date],Amount,case when mop=0 then 'Cash' when mop=1 then 'Credit Card' when mop=2 then 'DD/Cheque' else 'GL a/c' end [Mode of Payment] from banqadv where bnqctrlno=" & G_BnqCtrlno, "dgv", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("dgv")
        ' Hidden but kept, because delete and print read the receipt's control number from this
        ' cell.
        DGV1.Columns("Sys.No").Visible = False
        DGV1.Columns("ADv.Rec.No").Width = 70
        DGV1.Columns("Rec.Date").Width = 120
        DGV1.Columns("Rec.Date").DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
        DGV1.Columns("Amount").Width = 80
        DGV1.Columns("Amount").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("Mode of Payment").Width = 200
        DGV1.Columns("ADv.Rec.No").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub Frm_BnqAdvDet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub ButtonExit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonUpdate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUpdate.Click
        UpDateDGV1()
    End Sub
    Private Sub Frm_BnqAdvDet_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Using CONN As New SqlClient.SqlConnection(CnString)
            CONN.Open()
            Dim ADP As New SqlClient.SqlDataAdapter
            Dim CMDD As New SqlClient.SqlCommand
            CMDD.Connection = CONN
            RS = GetDR("select * from banquet where ctrlno=" & G_BnqCtrlno, 0, 1000000)
            ' The hall master row is found through the booking's bnqno, and the function row
            ' through its ftype.
            RS2 = GetDR("select * from banqmaster where bnqno=" & RS("bnqno"), 0, 1000000)
            RS3 = GetDR("select* from banqfunction where ctrlno = " & RS("ftype"), 0, 1000000)
            Label1.Text = "Reg.No " & G_BnqCtrlno & " Name : " & RS("name")
            Label2.Text = "Function Date : " & FormatDate(RS("sdof"), "dd/MM/yy HH:mm tt") & " Function : " & RS3("name")
            ' The print handler's company and logo query uses this company number.
            m_COmpany = RS2("company")
            m_FY = GetFY(m_COmpany, Now(), "")
            Started = True
        End Using
        ' The grid is filled only after the header rows are read.
        UpDateDGV1()
    End Sub

    Private Sub DeleteThisReceiptToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteThisReceiptToolStripMenuItem.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' Only a Yes answer deletes.
        If MsgBox("Are you sure", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "D e l e t i o n") = MsgBoxResult.Yes Then
            ExecuteSQL("exec sptbadvd " & DGV1.CurrentRow.Cells("Sys.No").Value, 1, 999999999, "org")
            UpDateDGV1()
            ' The registration form's grid is refreshed too, so it matches the deletion.
            Frm_BnqReg.UpDateDGV()
        End If
    End Sub

    Private Sub PrintDuplicateReceiptToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintDuplicateReceiptToolStripMenuItem.Click
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' This local RS hides the field of the same name and rereads the booking for its dob and
        ' sdof dates.
        Dim RS As DataRow = GetDR("select * from banquet where ctrlno=" & G_BnqCtrlno, 0, 1000000)
        With G_Cry
            .CryNo = 89
            .Crystr = "select * from banqadv where ctrlno=" & DGV1.CurrentRow.Cells("Sys.No").Value
            .CryStr1 = "select * from banquet where ctrlno=" & G_BnqCtrlno
            .CryStr2 = "select *,companylogo.logodata from company join companylogo on companylogo.company=company.company where company.company=" & m_COmpany
            ' The amount goes to the report twice: through English here, and formatted with two
            ' decimals in CryPara4.
            .CryPara1 = English(DGV1.CurrentRow.Cells("Amount").Value, 0)
            .CryPara2 = FormatDate(RS("dob"), "dd MMM yyyy")
            .CryPara3 = FormatDate(RS("sdof"), "dd MMM yyyy")
            .CryStr3 = Format(G_BnqCtrlno, "#0")
            .CryPara4 = Format(DGV1.CurrentRow.Cells("Amount").Value, "#0.00")
            .CryFy = 0
            Frm_Cry_ReportViewer.ShowDialog()
        End With
    End Sub
End Class
