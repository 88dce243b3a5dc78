''' <summary>
''' Shows guest address records from guestad in dgv1. Each row carries a Visits count of the
''' matching guest rows. ComboBoxAlpha can limit the list to names beginning with one letter.
''' MakeDGV rebuilds the shared DataSet and the grid each time. It runs when the combo selection
''' changes (Load sets it to the first entry), on Retrieve, and after a delete. Double-click and the
''' menu items copy the current row's hidden cno into a global (G_SECno or G_VCNo) and open another
''' form modally. The Delete key removes that cno's guestad records and reloads the grid.
''' </summary>
Public Class Frm_GuestDataBase

    Dim DS As New DataSet
    Dim SQL As String
    ''' <summary>
    ''' Timer1 empties SStr once more than three seconds have passed since STime.
    ''' </summary>
    Dim SStr As String = ""
    Dim STime As Date


    Public Sub MakeDGV()
        SETDGVPOS(dgv1, Me.Name)
        Dim s1 As String = "1=1"
        ' Index 0 means no letter filter. Any later entry filters on its text, e.g. "B" gives name
        ' like 'B%'.
        If ComboBoxAlpha.SelectedIndex > 0 Then
            s1 = " name like '" + ComboBoxAlpha.Text + "%'"
        Else
            s1 = "1=1"
        End If
        ' The grid is unbound before the old table is removed. ExecuteSQLDs then fills a fresh
        ' "dgv1" table rather than adding to the previous one.
        dgv1.DataSource = Nothing
        DS.Tables.Clear()
        ' Names starting with Quick are always excluded. Visits counts the guest rows whose cno
        ' equals this row's cno.
        SQL = "select rtrim(Name) as 'Guest Name',rtrim(add1) 'Address Line 1',rtrim(add2) 'Address Line 2',rtrim(City) City ,rtrim(state) State,ltrim(Rent) rent,ltrim(Discount) Discount,cno,rtrim(ltrim(name)) + '|' + ltrim(rtrim(str(cno))) as ikey,(select count(*) from guest where cno=guestad.cno) as Visits from guestad where " + s1 + " and name not like 'Quick%' order by name"
        ExecuteSQLDs(DS, SQL, "dgv1", 10000000, 0, "org")
        ' The key is the trimmed name, a "|" and cno, e.g. "Smith" and 12 give "Smith|12". Setting
        ' it fails if two rows produce the same key.
        DS.Tables("dgv1").PrimaryKey = New System.Data.DataColumn() {DS.Tables("dgv1").Columns("ikey")}

        dgv1.DataSource = DS.Tables("dgv1")
        ' Column indexes follow the select order: 0 to 3 are name, both address lines and City, 4
        ' is State and 5 is rent.
        dgv1.Columns(0).Width = 200
        dgv1.Columns(1).Width = 200
        dgv1.Columns(2).Width = 200
        dgv1.Columns(3).Width = 150
        dgv1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgv1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' cno and ikey stay in the table but are hidden. The row actions read cno from these
        ' hidden cells.
        dgv1.Columns("cno").Visible = False
        dgv1.Columns("ikey").Visible = False
        GetDGVPOS(dgv1, Me.Name)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_GuestDataBase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GuestDataBase_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GuestDataBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBoxAlpha.SelectedIndex = 0
    End Sub

    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick
    End Sub

    Private Sub dgv1_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgv1.DefaultValuesNeeded

    End Sub

    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        ' With no current row, nothing is opened.
        If dgv1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        G_SECno = CInt(dgv1.CurrentRow.Cells("cno").Value)
        Frm_EditArchive.ShowDialog()
    End Sub

    Private Sub dgv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv1.KeyDown
        If e.KeyCode = Keys.Delete Then
            If dgv1.CurrentRow Is Nothing Then
                Exit Sub
            End If
            ' Removes every guestad record with this cno, then MakeDGV reloads the list.
            SQL = " delete from guestad where cno=" & dgv1.CurrentRow.Cells("cno").Value
            ExecuteSQL(SQL, 0, 999999999, "org")
            MakeDGV()
            ' Marking the key handled keeps the grid from also processing the Delete key itself.
            e.Handled = True
        End If
    End Sub

    Private Sub ButtonRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetrieve.Click
        MakeDGV()
    End Sub

    Private Sub dgv1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv1.KeyPress

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' DateDiff counts whole seconds between STime and now.
        If DateDiff(DateInterval.Second, STime, Now) > 3 Then
            SStr = ""
        End If

    End Sub

    Private Sub ComboBoxAlpha_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAlpha.SelectedIndexChanged
        MakeDGV()
    End Sub

    Private Sub EditDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDetailsToolStripMenuItem.Click
        If dgv1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' Frm_EditArchive is passed the guest's cno through G_SECno, the same way as on
        ' double-click.
        G_SECno = CInt(dgv1.CurrentRow.Cells("cno").Value)
        Frm_EditArchive.ShowDialog()
    End Sub

    Private Sub VisitStatisticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitStatisticsToolStripMenuItem.Click
        If dgv1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' Frm_GuestVisitsNew is passed the cno through G_VCNo instead of G_SECno.
        G_VCNo = CInt(dgv1.CurrentRow.Cells("cno").Value)
        Frm_GuestVisitsNew.ShowDialog()
    End Sub
End Class
