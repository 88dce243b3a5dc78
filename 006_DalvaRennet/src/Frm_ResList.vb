' Shows one reservation, picked by the shared G_RS_CtrlNo, as guest details plus a grid of room
' types that still have rooms neither arrived nor cancelled. Load fills the labels first, then
' calls MakeDGV1 for the grid. Clicking a row stores its hidden myctrlno in G_RS_myCtrlNo, sets
' CalledByReservation to 4 and opens Frm_ResCancell modally.
Imports System.Data.SqlClient
Public Class Frm_ResList
    Dim DS As New DataSet
    Dim SQL As String
    Sub MakeDGV1()
        ' Outstanding rooms are noofrooms minus arrived and cancelled; 5 booked, 2 arrived and 1
        ' cancelled gives 2, and rows that reach 0 are left out.
        SQL = "select Roomtype [Room Type] , noofrooms - (arrivedrooms+cancelledrooms) [No.of Rooms],myctrlno " & _
        "from sptbrs1 where noofrooms - (arrivedrooms+cancelledrooms) > 0 and ctrlno=@ctrlno"
        Using newconnection As SqlConnection = New SqlConnection(CnString)
            newconnection.Open()
            Dim DA As New SqlDataAdapter(SQL, newconnection)
            DA.SelectCommand.Parameters.AddWithValue("@ctrlno", G_RS_CtrlNo)
            ' Clearing the kept "rs" table before Fill stops repeated calls from adding its rows
            ' again.
            If Me.DS.Tables.Contains("rs") Then Me.DS.Tables("rs").Clear()
            DA.Fill(DS, "rs")

            DGV1.DataSource = Me.DS.Tables("rs")
            ' Column indexes follow the SELECT order: 0 room type, 1 rooms, 2 myctrlno, which is
            ' hidden but still read on click.
            For i As Integer = 1 To DGV1.Columns.Count - 1 : DGV1.Columns(i).Width = 50 : Next
            DGV1.Columns(0).Width = 300
            DGV1.Columns(2).Visible = False
            newconnection.Close()
        End Using
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

    Private Sub Frm_ResList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_ResList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using newconnection As SqlConnection = New SqlConnection(CnString)
            newconnection.Open()
            Dim dta As New SqlDataAdapter
            Dim cmd As New SqlCommand
            cmd.Connection = newconnection
            cmd.CommandText = "select * from sptbrs_v1 where  ctrlno = @ctrlno"
            cmd.Parameters.AddWithValue("@ctrlno", G_RS_CtrlNo)
            Dim rs As SqlDataReader = cmd.ExecuteReader()
            ' Only the first matching row fills the labels; with no row they keep their designer
            ' text.
            If rs.Read Then
                Me.LabelGuestName.Text = rs("name")
                Me.LabelBookingDate.Text = FormatDate(rs("bookingdate"), "dd/MM/yy")
                Me.LabelArrivalDate.Text = FormatDate(rs("arrivaldate"), "dd/MM/yy")
                Me.LabelNOR.Text = rs("noofrooms")
                ' Remaining advance is received minus adjusted and refunded; 1000 - (300 + 200)
                ' shows 500.00.
                Me.LabelAdvance.Text = Format(rs("advancerecd") - (rs("advanceadjd") + rs("refundamount")), "#0.00")
            End If
            newconnection.Close()
        End Using
        MakeDGV1()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        ' Header clicks give RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        G_RS_myCtrlNo = DGV1.CurrentRow.Cells("myctrlno").Value
        CalledByReservation = 4
        Frm_ResCancell.ShowDialog()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' Same handling as a content click.
        If e.RowIndex < 0 Then Exit Sub
        G_RS_myCtrlNo = DGV1.CurrentRow.Cells("myctrlno").Value
        CalledByReservation = 4
        Frm_ResCancell.ShowDialog()
    End Sub
End Class
