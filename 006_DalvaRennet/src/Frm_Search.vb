''' <summary>
''' Searches guests by a text fragment across three sources and shows the combined rows in a grid:
''' checked-out guests whose checkout date falls in a window around today, guests currently staying,
''' and pending reservations arriving in that window. BRefresh builds and runs one UNION ALL query;
''' loading the form, the refresh button, Enter in the search box and changes to the day spinner all
''' trigger it. The Started flag, set on Load, gates it.
''' </summary>
Public Class Frm_Search
    ''' <summary>
    ''' False until Load runs, so BRefresh ignores events raised before the form has loaded.
    ''' </summary>
    Private Started As Boolean
    Public Sub BRefresh()
        If Started = False Then
            Exit Sub
        End If
        
        Dim str, str1, str11, str111 As String, ds As New DataSet, F1, F2 As Date
        Try
            ' The spinner sets a symmetric window, e.g. 3 gives three days ago through three days
            ' ahead.
            F1 = Now.AddDays(-UPDN1.Value)
            F2 = Now.AddDays(UPDN1.Value)
            ' Doubling single quotes keeps a search such as O'Neil inside the SQL string literal.
            Dim srch As String = TEXT1.Text.Replace("'", "''")
            ' Comparing datediff counts from one fixed base date compares whole days, ignoring
            ' time of day.
            str1 = "select 'Checked-Out  ' as Status,eno as 'E.no/ Res.No', convert(varchar(20),co_date,103) as [Checkout Date], name,add1,add2,city,phone from guest where datediff(d,'1/1/2009',co_date) between datediff(d,'1/1/2009','" & Format(F1, "dd MMM yyyy") & "') and datediff(d,'1/1/2009','" & Format(F2, "dd MMM yyyy") & "') and (name like '%" & srch & "%'  or add1 like '%" & srch & "%' or add2 like '%" & srch & "%' or city like '%" & srch & "%')"
            str11 = "select 'Staying Now' as Status,eno as 'E.no/ Res.No', convert(varchar(20),ci_date,103) as [Checkout Date],name,add1,add2,city,phone from " & Module1.Room_guest & "  where (name like '%" & srch & "%'  or add1 like '%" & srch & "%' or add2 like '%" & srch & "%' or city like '%" & srch & "%')"
            ' Only reservations with rooms still neither cancelled nor arrived, with arrival and
            ' departure both after today, and not in status 'C'.
            str111 = "select 'Expected   ' as Status,ctrlno as 'E.no/ Res.No', convert(varchar(20),arrivaldate,103) as [Checkout Date],name,add1,add2,city,phone from sptbrs_v1 where status<>'C' and noofrooms > (cancelledrooms+arrivedrooms) and datediff(d,getdate(),departuredate) > 0 and  datediff(d,getdate(),arrivaldate) > 0 and datediff(d,'1/1/2009',arrivaldate) between datediff(d,'1/1/2009','" & Format(F1, "dd MMM yyyy") & "') and datediff(d,'1/1/2009','" & Format(F2, "dd MMM yyyy") & "') and (name like '%" & srch & "%'  or add1 like '%" & srch & "%' or add2 like '%" & srch & "%' or city like '%" & srch & "%')"

            ' UNION ALL takes column names from the first select, so stay-in and arrival dates
            ' also appear under "Checkout Date".
            str = str1 & " union all " & str11 & " union all " & str111
            ExecuteSQLDs(ds, str, "1", 10000000, 0, "org")
            DGV1.DataSource = ds.Tables("1")
            With DGV1
                ' These widths assume the eight columns the query returns; a shorter result
                ' throws, and the Catch shows the message.
                .Columns(0).Width = 130
                .Columns(1).Width = 60
                .Columns(2).Width = 60
                .Columns(3).Width = 150
                .Columns(4).Width = 150
                .Columns(5).Width = 150
                .Columns(6).Width = 150
                .Columns(7).Width = 150
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Search_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Search_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    Private Sub UPDN1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UPDN1.ValueChanged
        BRefresh()
    End Sub

    Private Sub Frm_Search_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Started = True
        BRefresh()
    End Sub

    Private Sub TEXT1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TEXT1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter triggers a search; typing alone does not.
            BRefresh()
        End If
    End Sub

    Private Sub TEXT1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TEXT1.TextChanged

    End Sub
End Class
