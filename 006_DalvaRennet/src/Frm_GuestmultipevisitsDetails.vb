''' <summary>
''' Lists the stays (guest rows with cno=0) whose phone matches the shared G_ArchievPhone, newest
''' check-in first. The selected stay can be archived through GuestArchieve, which reloads the list,
''' or opened in Frm_GuestNameAddress by double-clicking. Both paths pass the stay's gno through the
''' shared G_CO_GNo.
''' </summary>
Public Class Frm_GuestmultipevisitsDetails


    Sub BRetrieve()

        Dim Ds As New DataSet

        ' Nights is the day difference from ci_date to co_date, or 1 when that is zero or
        ' negative: a same-day check-out gives datediff 0 and shows 1. SNo is returned as 0 only
        ' so that the column exists to be filled below.
        ExecuteSQLDs(Ds, "select SNo=0,Name,add1,add2,city,phone,ci_date,co_date,case when datediff(d,ci_date,co_date) > 0 then datediff(d,ci_date,co_date) else 1 end Nights,gno from guest where phone='" & G_ArchievPhone.Replace("'", "''") & "' and cno=0 order by ci_date desc", "1", 10000000, 0, "org")
        DGV1.DataSource = Ds.Tables("1")

        ' Serial numbers follow grid order, so the newest stay gets 1.
        For I As Integer = 0 To DGV1.Rows.Count - 1
            DGV1.Rows(I).Cells("sno").Value = I + 1
        Next

        ' gno stays in the grid, hidden, because archiving and double-click read it from the
        ' current row.
        DGV1.Columns("gno").Visible = False

      
    End Sub

    Private Sub Frm_GuestmultipevisitsDetails_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GuestmultipevisitsDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BRetrieve()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ButtonArchieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonArchieve.Click

        If IsNothing(DGV1.CurrentRow) = True Then
            Exit Sub
        End If

        G_CO_GNo = DGV1.Rows(DGV1.CurrentRow.Index).Cells("gno").Value()
        GuestArchieve(G_CO_GNo)
        BRetrieve()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) = True Then
            Exit Sub
        End If

        G_CO_GNo = DGV1.Rows(DGV1.CurrentRow.Index).Cells("gno").Value()
        Frm_GuestNameAddress.ShowDialog()

    End Sub
End Class
