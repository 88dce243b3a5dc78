' Builds an on-screen bill summary for the guest held in G_CO_GNo. Load lists the billing
' companies of that guest's booking and selects the first one. CreateBill runs the createbill
' procedure into a temporary table, reads its non-zero lines with a description chosen by bill
' type and entry type, and appends a total row. The grid shows the result, and the hidden amttyp
' column colours debit lines red.
Option Compare Text
Public Class Frm_BillFormat3
    Public Sub CreateBill()
        Dim clsds As New DataSet, company As Integer
        ' SelectedValue is the cno of the chosen billing row. When it is Nothing it converts to
        ' zero, so nothing is rebuilt and the grid keeps its previous contents.
        company = ComboBoxBillCo.SelectedValue
        If company > 0 Then
            ' The random table name is dropped, created by TempTables, filled by createbill, and
            ' dropped again once its rows have been copied into the DataSet.
            Dim FName As String = RandFile()
            DROPfile(FName)
            TempTables(FName)
            ExecuteSQL("exec createbill " & company & ",1,'" & FName & "'", 0, 999999999, "org")
            ' amt1 carries the sign used for the total: C rows stay positive and all others are
            ' negated. For example, room rent 1000 C and advance 300 D give 1000 and -300.
            ExecuteSQLDs(clsds, "select case when btype=1 and amttyp='C' then 'Room Rent'  when btype=1 and amttyp='D' then 'Discount' when btype=2 then 'Service A Bills' when btype=3 then 'Service B Bills' when btype=4 then 'Travel Desk' when btype=5 then 'Less Advance' when btype=6 then 'Other Room Dues' when btype=7 and amttyp='D' then 'Special Discount' when btype=7 and amttyp='C' then '" & Replace(CStr(RSSETTING("foodbillnarration")), "'", "''") & "' else 'Unknown' end as Description,cast(Amt as decimal(18,2)) as Amount,case when amttyp='C' then isnull(amt,0) else isnull(amt,0) *-1 end as amt1,amttyp from " & FName & " where amt<>0", "1", 10000000, 0, "org")
            DROPfile(FName)
            If clsds.Tables("1").Rows.Count > 0 Then
                ' The total row is the sum of amt1, so 1000 less 300 gives "700.00". Its amt1 of 0
                ' and type C keep it black and out of any later sum.
                Dim drow As DataRow = clsds.Tables("1").Rows.Add({1})
                drow(1) = Format(clsds.Tables("1").Compute("sum([amt1])", ""), "#0.00")
                drow(0) = "Total Bill Amount"
                drow(2) = 0
                drow(3) = "C"
            End If
            DGV1.DataSource = clsds.Tables("1")
            DGV1.Columns(0).Width = 400
            DGV1.Columns(1).Width = 150
            ' amt1 and amttyp stay in the table for the total and for row colouring, but are
            ' hidden from view.
            DGV1.Columns(2).Visible = False
            DGV1.Columns(3).Visible = False
            DGV1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            StopSort(DGV1)

        End If
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_BillFormat3_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_BillFormat3_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_BillFormat3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Str As String, clsdr As DataRow, clsds As New DataSet
        Str = "select brno from guest where gno=" & G_CO_GNo
        clsdr = GetDR(Str, 0, 1000000)
        ' Each billview row of the booking becomes one choice, ordered by company and then split.
        ' Split 'Y' is labelled Split-, 'F' or 'C' is labelled Comp-, and anything else is
        ' labelled Main-.
        Str = "select *,case when split='Y' then 'Split-' when split='F' or split='C' then 'Comp-' else 'Main-' end + compname as billco from billview where brno = " & clsdr("BRNO") & " order by company,split"
        ExecuteSQLDs(clsds, Str, "1", 10000000, 0, "org")
        With Me.ComboBoxBillCo
            .DataSource = clsds.Tables("1")
            .DisplayMember = "billco"
            .ValueMember = "cno"
        End With
        ' The first company is selected before the first CreateBill call, so the bill shown on
        ' opening is for that company.
        SetIndex(ComboBoxBillCo, 0)
        CreateBill()
    End Sub

    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click
        CreateBill()
    End Sub

    Private Sub DGV1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DGV1.CellPainting
        Dim row As Integer = e.RowIndex
        Try
            If row < 0 Then Exit Sub
            ' Under Option Compare Text, a lowercase 'c' also counts as credit. Every other type
            ' is painted red.
            If DGV1.Rows(row).Cells("amttyp").Value = "C" Then
                DGV1.Rows(row).DefaultCellStyle.ForeColor = Color.Black
            Else
                DGV1.Rows(row).DefaultCellStyle.ForeColor = Color.Red
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DGV1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.RowEnter

    End Sub

    Private Sub DGV1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        ' Sets the grid-wide alternating-row colour from the type of the row just painted, not
        ' this row's own style.
        If DGV1.Rows(e.RowIndex).Cells("amttyp").Value = "C" Then
            DGV1.AlternatingRowsDefaultCellStyle.ForeColor = Color.Black
        Else
            DGV1.AlternatingRowsDefaultCellStyle.ForeColor = Color.Red
        End If
    End Sub
End Class
