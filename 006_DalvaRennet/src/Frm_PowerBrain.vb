' Lets the user pick a server, database, date range and bill type, then loads matching bills with
' their client names into DGV1. Loading seeds the date pickers from bom(Now) and EOM(Now) and the
' server and database boxes from GetCatelog. Button1 saves those names back with SetCatelog,
' builds the connection string and runs one of three queries chosen by ComboBox1. Option Compare
' Text makes string comparisons such as the empty-name checks case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_PowerBrain
    Dim PBCNString As String
    Dim SQL As String

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the form is maximized again each time it regains focus.
    ''' </summary>
    Private Sub Frm_PowerBrain_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_PowerBrain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Index 0 selects the query that applies no bill-type filter.
    ''' </summary>
    Private Sub Frm_PowerBrain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = bom(Now)
        ActiveDPNet1.DP2.Value = EOM(Now)
        ServerName.Text = GetCatelog(Me, 1, 1)
        DatabaseName.Text = GetCatelog(Me, 2, 1)
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ServerName.Text = "" Then
            MsgBox("Server Name")
            Exit Sub
        End If
        If DatabaseName.Text = "" Then
            MsgBox("Database Name")
            Exit Sub
        End If
        SetCatelog(Me, 1, Nothing, ServerName.Text.Trim)
        SetCatelog(Me, 2, Nothing, DatabaseName.Text.Trim)
        ' Uses SQL Server authentication with the shared DatabaseUser and DatabasePassword rather
        ' than Windows login.
        PBCNString = "Server=" + ServerName.Text + ";Database=" + DatabaseName.Text + ";User ID=" + DatabaseUser + ";Password=" + DatabasePassword + ";Trusted_Connection=False;"
        Select Case ComboBox1.SelectedIndex
            Case 0
                ' Both sides are turned into whole-day counts from a fixed base date, so the time
                ' of day is ignored and BETWEEN includes every bill on both the start and end
                ' days.
                SQL = "select bills.bno [Bill No.],bills.txndt [Bill Date], clients.name [Client Name], Narration,convert(varchar(20),bills.amount) [Bill Amount],clients.email,bills.ctrlno from bills inner join clients on bills.custid=clients.ctrlno where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') order by txndt"
            Case 1
                ' Same query as case 0, restricted to btype 0.
                SQL = "select bills.bno [Bill No.],bills.txndt [Bill Date], clients.name [Client Name], Narration,convert(varchar(20),bills.amount) [Bill Amount],clients.email,bills.ctrlno from bills inner join clients on bills.custid=clients.ctrlno where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and btype=0 order by txndt"
            Case 2
                ' Same query again, restricted to btype 1.
                SQL = "select bills.bno [Bill No.],bills.txndt [Bill Date], clients.name [Client Name], Narration,convert(varchar(20),bills.amount) [Bill Amount],clients.email,bills.ctrlno from bills inner join clients on bills.custid=clients.ctrlno where datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and btype=1 order by txndt"
        End Select
        ' The DataSet holds its own copy of the rows, so the grid keeps them after Using closes
        ' the connection.
        Using conn As New SqlConnection(PBCNString)
            conn.Open()
            Dim sda As New SqlDataAdapter(SQL, conn)
            Dim xds As New DataSet
            sda.Fill(xds, "dgv")
            DGV1.DataSource = xds.Tables("dgv")
            ' Looked up by name, so this must match the ctrlno column returned by the query.
            DGV1.Columns("ctrlno").Visible = False
            DGV1.Columns.Item(0).Width = 60
            DGV1.Columns.Item(1).Width = 50
            DGV1.Columns.Item(2).Width = 80
            DGV1.Columns.Item(2).DefaultCellStyle.Format = "dd MMM yyyy"
            DGV1.Columns.Item(3).Width = 150
            DGV1.Columns.Item(4).Width = 300
            DGV1.Columns.Item(6).Width = 200
            DGV1.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End Using
    End Sub


    ''' <summary>
    ''' Only a click in the first column flips the current cell's value with Not.
    ''' </summary>
    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        If DGV1.CurrentCell.ColumnIndex = 0 Then
            DGV1.CurrentCell.Value = Not DGV1.CurrentCell.Value
        End If
    End Sub

    
    Private Sub ButtonMailAll_Click(sender As Object, e As EventArgs) Handles ButtonMailAll.Click
        For i = 0 To DGV1.Rows.Count - 1
        Next
    End Sub
End Class
