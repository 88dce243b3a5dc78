' Shows a register of room bookings whose advance payment is not yet fully adjusted or refunded,
' with a total of the outstanding amounts. MakeDGV builds the SQL, fills a grid through the
' form-level DataSet and sets the total label, all on one connection. It then lays out the grid
' columns. It runs when the form loads and again on each Button1 click, so the grid and total are
' refreshed together.
Imports System.Data.SqlClient
Public Class Frm_ResAdvReg
    Dim SQL As String
    Dim SQL1 As String
    ''' <summary>
    ''' Kept for the life of the form so the "rs" table can be cleared and refilled on each refresh
    ''' rather than created again.
    ''' </summary>
    Dim DS As DataSet = New DataSet
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Double buffering cuts flicker while the maximized form and its large grid repaint.
        Me.DoubleBuffered = True
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)

    End Sub

    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles LabelTotalAmount.Click

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        MakeDGV()
    End Sub
    Sub MakeDGV()

        SQL = "select ctrlno,convert(varchar(20),bookingdate,3) [Booking Date],convert(varchar(20),arrivaldate,3) [Arrival Date],name [Guest Name],convert(varchar(20),advancerecd) [Advance Received],convert(varchar(20),advanceadjd) [Advance Adjusted],convert(varchar(20),refundamount) [Refunded Amount],convert(varchar(20),advancerecd-advanceadjd-refundamount) [Outstanding Amount],Status,noofrooms [No. of Rooms],arrivedrooms [Arrived Rooms],cancelledrooms  [Cancelled Rooms],datediff(d,'1/1/90',bookingdate) ,datediff(d,'1/1/90',arrivaldate) from sptbrs_v1  where advancerecd-advanceadjd-refundamount <>0  and status<>'C' and noofrooms<>cancelledrooms order by datediff(s,'1/1/90',bookingdate) "

        ' Gives one row per booking: osamt is received minus adjusted minus refunded (5000 - 2000
        ' - 500 = 2500), and the three room counts are summed from sptbrs1 rows sharing the
        ' ctrlno. bdt and adt are days since a fixed base date, and the outer query sorts on bdt.
        SQL1 = "select ctrlno,bookingdate,arrivaldate,name,advancerecd ,advanceadjd,refundamount,advancerecd-advanceadjd-refundamount osamt,Status,(select sum(noofrooms) from sptbrs1 where ctrlno=sptbrs.ctrlno) noofrooms,(select sum(arrivedrooms) from sptbrs1 where ctrlno=sptbrs.ctrlno) arrivedrooms,(select sum(cancelledrooms) from sptbrs1 where ctrlno=sptbrs.ctrlno) cancelledrooms,datediff(d,'1/1/90',bookingdate) bdt ,datediff(d,'1/1/90',arrivaldate) adt from sptbrs  where advancerecd-advanceadjd-refundamount <>0"
        SQL = "select ctrlno,convert(varchar(20),bookingdate,3) [Booking Date],convert(varchar(20),arrivaldate,3) [Arrival Date],name [Guest Name],convert(varchar(20),advancerecd) [Advance Received],convert(varchar(20),advanceadjd) [Advance Adjusted],convert(varchar(20),refundamount) [Refunded Amount],convert(varchar(20),osamt) [Outstanding Amount],Status,noofrooms [No. of Rooms],arrivedrooms [Arrived Rooms],cancelledrooms  [Cancelled Rooms] from (" & SQL1 & ") a  where noofrooms<>cancelledrooms order by bdt "

        ' This is the query the grid shows. It keeps any row whose advance is not fully adjusted
        ' or refunded. It has no status or room filter, and the total below uses the same
        ' condition, so the label matches the sum of the grid rows.
        SQL = "select ctrlno,convert(varchar(20),bookingdate,3) [Booking Date],convert(varchar(20),arrivaldate,3) [Arrival Date],name [Guest Name],convert(varchar(20),advancerecd) [Advance Received],convert(varchar(20),advanceadjd) [Advance Adjusted],convert(varchar(20),refundamount) [Refunded Amount],convert(varchar(20),osamt) [Outstanding Amount],Status,noofrooms [No. of Rooms],arrivedrooms [Arrived Rooms],cancelledrooms  [Cancelled Rooms] from (" & SQL1 & ") a  where advancerecd<> (advanceadjd+refundamount) order by bdt"

        Using CN As SqlConnection = New SqlConnection(CnString)
            CN.Open()
            Dim da As New System.Data.SqlClient.SqlDataAdapter(SQL, CN)
            ' Without clearing, Fill would add the new rows after the old ones on every refresh.
            If DS.Tables.Contains("rs") Then DS.Tables("rs").Clear()
            da.Fill(DS, "rs")
            ' The grid's columns are generated from this table, so the layout code below must run
            ' after this binding.
            DGV1.DataSource = DS.Tables("rs")

            ' The total uses the same inner query and condition as the grid. SUM returns NULL when
            ' no row matches, so the value goes through GiveNull before formatting.
            SQL = "select sum(osamt) amount from (" & SQL1 & ") a where advancerecd<> (advanceadjd+refundamount)"
            Dim cmd As New SqlClient.SqlCommand
            Dim rs As SqlClient.SqlDataReader
            cmd.Connection = CN : cmd.CommandText = SQL : rs = cmd.ExecuteReader
            ' An aggregate query returns a single row, so one Read is enough.
            If rs.Read Then
                ' "#0.00" shows two decimals, so a total of 2500 appears as 2500.00.
                LabelTotalAmount.Text = Format(GiveNull(rs("amount"), 0, 0), "#0.00")
            End If
            CN.Close()
        End Using
        ' Column indexes follow the SELECT order: 0 is ctrlno, 3 is Guest Name, 4 to 7 are the
        ' amounts, 8 is Status and 9 to 11 are the room counts.
        For I = 0 To DGV1.Columns.Count - 1
            DGV1.Columns(I).Width = 70
        Next
        DGV1.Columns(0).Visible = False
        DGV1.Columns(3).Width = 220
        ' The amounts come back as varchar, so right alignment is set by hand to make them read as
        ' numbers.
        DGV1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ResAdvReg_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Set on every activation, so the form returns to maximized whenever it regains focus.
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_ResAdvReg_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_ResAdvReg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fills the grid as soon as the form opens, and Button1 repeats the same refresh.
        MakeDGV()
    End Sub
End Class
