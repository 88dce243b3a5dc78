' Finds rooms that still hold a guest number whose guest record is missing or already checked out,
' and frees the rooms the user selects. FillGrid runs on load and again after each release, so
' freed rooms drop out of the list.
Imports System.Data.SqlClient
Public Class Frm_RelRooms
    Private Sub Frm_RelRooms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub

    ''' <summary>
    ''' A room is dead-locked when it still holds a guest number whose guest is gone or already
    ''' checked out (co_date set).
    ''' </summary>
    Public Sub FillGrid()
        Dim DS As New DataSet
        ExecuteSQLDs(DS, "select room.rno,room.rnoa [Room No.],room.gno,guest.name [Guest],guest.co_date [Checked Out] from room left join guest on guest.gno=room.gno where room.gno<>0 and (guest.gno is null or guest.co_date is not null) order by room.rno", "1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("1")
        ' rno stays in the table though hidden; Release uses it together with gno to find each
        ' room.
        DGV1.Columns("rno").Visible = False
    End Sub

    Private Sub ButtonRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRelease.Click
        If DGV1.SelectedRows.Count = 0 Then Exit Sub
        Using CN As New SqlConnection(CnString)
            CN.Open()
            For Each R As DataGridViewRow In DGV1.SelectedRows
                ' Matching gno as well as rno leaves alone any room given to another guest since
                ' the grid was loaded. Each room is a separate statement on the shared connection,
                ' with no transaction.
                Dim CMD As New SqlCommand("update room set gno=0,qcheck='',grpname='' where rno=@rno and gno=@gno", CN)
                CMD.Parameters.AddWithValue("@rno", R.Cells("rno").Value)
                CMD.Parameters.AddWithValue("@gno", R.Cells("gno").Value)
                CMD.ExecuteNonQuery()
            Next
        End Using
        FillGrid()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_RelRooms_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
