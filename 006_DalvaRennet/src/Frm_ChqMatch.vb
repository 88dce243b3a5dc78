''' <summary>
''' Links a bank name, taken from glprimld rows with flag 29, to a cheque format name from
''' chqformat, storing the pairs in chqmatch and listing them in a grid. On load the form fills both
''' combo boxes and then the grid. The link button replaces the chosen bank's row and reloads the
''' grid.
''' </summary>
Public Class Frm_ChqMatch

    Public Sub UpDtGrid()
        Dim TDS As New DataSet
        ' Each call builds a fresh dataset, so the grid always shows the current table contents
        ' ordered by bank name.
        ExecuteSQLDs(TDS, "select * from chqmatch order by bankname", "1", 10000000, 0, "org")
        Grid1.DataSource = TDS.Tables("1")
        ' The first column from select * is hidden, and the next two are sized for display.
        Grid1.Columns(0).Visible = False
        Grid1.Columns(1).Width = 260
        Grid1.Columns(2).Width = 170
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_ChqMatch_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_ChqMatch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_ChqMatch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TDS As New DataSet
        ExecuteSQLDs(TDS, "select distinct cgp_desc from glprimld where flag=29 order by cgp_desc", "1", 10000000, 0, "org")
        With Me.ComboBox1
            .DataSource = TDS.Tables("1")
            .DisplayMember = "cgp_desc"
        End With
        SetIndex(Me.ComboBox1, 0)

        ' Reuses the same dataset under table name "2", so each combo box keeps its own table.
        ExecuteSQLDs(TDS, "select distinct iname from chqformat order by iname", "2", 10000000, 0, "org")
        With Me.ComboBox2
            .DataSource = TDS.Tables("2")
            .DisplayMember = "iname"
        End With
        SetIndex(Me.ComboBox2, 0)
        UpDtGrid()
    End Sub

    Private Sub ButtonLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLink.Click
        Dim SqlStr As String
        ' Single quotes are doubled so that a name such as A'B becomes A''B inside the SQL
        ' literal.
        Dim BankName As String = ComboBox1.Text.Trim.Replace("'", "''")
        Dim ChqModel As String = ComboBox2.Text.Trim.Replace("'", "''")
        ' Deletes then inserts in one batch, so relinking a bank replaces its old rows with a
        ' single row holding the new model.
        SqlStr = "delete from chqmatch where bankname='" & BankName & "' insert into chqmatch (bankname,chqmodel) values ('" & BankName & "','" & ChqModel & "')"
        ExecuteSQL(SqlStr, 0, 999999999, "org")
        UpDtGrid()
    End Sub
End Class
