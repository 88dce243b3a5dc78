''' <summary>
''' Shows a grid of bookings whose arrival date falls in the range chosen on ActiveDPNet1 and which
''' still have rooms neither arrived nor cancelled. MakeDGV1 queries sptbrs_v1 for that range,
''' refills the shared DataSet table "rs" and lays out the grid. It runs on load, on the Retrieve
''' button and whenever the date range changes. The print button builds its own query and title into
''' G_Cry for the report viewer.
''' </summary>
Public Class Frm_ExpectedArrivals
    Private SQL As String
    ''' <summary>
    ''' Kept for the form's lifetime so each retrieval reuses the same "rs" table.
    ''' </summary>
    Dim DS As New DataSet

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ExpectedArrivals_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_ExpectedArrivals_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_ExpectedArrivals_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Both ends start at today, so the first load lists today's arrivals.
        ActiveDPNet1.DP1.Value = Now
        ActiveDPNet1.DP2.Value = Now
        MakeDGV1()
    End Sub

    Private Sub ButtonRetrieve_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRetrieve.Click
        MakeDGV1()
    End Sub
    Sub MakeDGV1()


        ' One style code is used for every date column, so changing it here changes all of them.
        Dim DateFormat As String = "106"

        Dim Arr1 As String = FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy")
        Dim Arr2 As String = FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")


        SQL = "select [Arrival Date]=convert(varchar(20),arrivaldate," & DateFormat & ")" & " ,[Departure Date]=convert(varchar(20),departuredate," & DateFormat & ")," & "[Booked On]=convert(varchar(20),bookingdate," & DateFormat & ")" & ",[Guest Name]=name,[City]=city,[No.of Rooms]=noofrooms,[Arrived Rooms]=arrivedrooms,[Advance Received]=CONVERT(VARCHAR(20),advancerecd),[Advance Adjusted]=CONVERT(VARCHAR(20),advanceadjd),convert(varchar(20),cancelledon," & DateFormat & ") [Cancelled On],BookedBy,convert(varchar(20),pickup,8)" & " [Flight / Train Arrival Time],PickupStation [Pickup From],pickupfltno [Pickup Flight Train Number],PickupInstrn [Pickup Instructions],PickupTaxiNo [Pickup Taxi Number],PickupDriver [Pickup Driver Name],convert(varchar(20),pickupsenttime,8) [Taxi Sent at],email,phone from sptbrs_v1"
        ' Keeps rows with outstanding rooms, e.g. 3 booked, 1 arrived, 1 cancelled leaves 1 and is
        ' kept. Dates are compared as day counts from one base, so the time part of arrivaldate is
        ' ignored.
        SQL = SQL & " where status = '' and noofrooms-arrivedrooms-cancelledrooms <> 0 and datediff(d,'1/1/90',arrivaldate) between datediff(d,'1/1/90',@Arr1) and datediff(d,'1/1/90',@Arr2) order by datediff(d,'1/1/90',arrivaldate)"

        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()

            Dim DA As New SqlClient.SqlDataAdapter(SQL, CN)
            DA.SelectCommand.Parameters.AddWithValue("@Arr1", Arr1)
            DA.SelectCommand.Parameters.AddWithValue("@Arr2", Arr2)
            ' Fill appends rows, so the old range's rows are cleared first.
            If DS.Tables.Contains("rs") Then DS.Tables("rs").Clear()
            DA.Fill(DS, "rs")
            DGV1.DataSource = DS.Tables("rs")

            For X As Integer = 0 To DGV1.Columns.Count - 1
                DGV1.Columns(X).Width = 70
            Next

            ' Indexes follow the select order: 3 is Guest Name, 5 and 6 are the room counts.
            DGV1.Columns(3).Width = 130
            DGV1.Columns(5).Width = 40
            DGV1.Columns(6).Width = 40


            ' The dates and guest name stay visible when scrolling sideways.
            DGV1.Columns(0).Frozen = True
            DGV1.Columns(1).Frozen = True
            DGV1.Columns(2).Frozen = True
            DGV1.Columns(3).Frozen = True

            CN.Close()
        End Using
    End Sub

    Private Sub ActiveDPNet1_on_Changed(sender As Object, e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        MakeDGV1()
    End Sub

    Private Sub ButtonPrintWIN_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPrintWIN.Click
        ' Unlike the grid, this subtracts cancellations summed from sptbrs_can, counting none as
        ' 0.
        G_Cry.Crystr = "select * from (select *,blocked=dbo.getblocks(myctrlno),(select sum(cancelrooms) cancelrooms from sptbrs_can where mctrlno=sptbrs_v1.myctrlno) cancelrooms  from sptbrs_v1 where datediff(d,'1/1/90',arrivaldate) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')) a where noofrooms - (arrivedrooms+isnull(cancelrooms,0)) > 0 "
        G_Cry.CryStr1 = "Expected Arrivals- From " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        ' The viewer reads G_Cry, so it must be set before ShowDialog.
        G_Cry.CryNo = 15
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
