' Lists store item balances per financial year, joined to item and store names, with optional
' filters for negative balances or negative opening balances. BRetrieve builds the query from the
' two filter check boxes and binds the result to the grid, and Load, the retrieve button, the
' store combo and both check boxes all call it. Load gives each store a row colour before the
' first retrieve, and RowPostPaint applies it by store number. A separate check box saves whether
' stock may go below zero, and the Started flag stops that handler from saving while Load sets the
' box from the stored setting.
Option Compare Text
Public Class Frm_StorePrimary
    Dim SQL As String
    Dim DS As New DataSet
    Dim mStoreNo As Integer
    Dim Started As Boolean
    Dim Colour(6)
    Public ColorDICT(100) As Color

    Sub BRetrieve()

        ' Store name comes from a correlated subquery per row; storeno is selected only so rows
        ' can be coloured by store.
        Dim XSTOREADD As String = "storeitems.storeno storeno,(select storename from store where storeno=storeitems.storeno) storename,"
        SQL = "select " & XSTOREADD & "storeitems.ctrlno,storeitems.iname,a.fy,a.opgbal,a.balance from storeprimary a  " &
                  "join storeitems on STOREITEMS.CTRLNO=A.ICTRLNO order by storename,iname,fy"
        ' With neither box checked, the base query returns all rows. Balance alone keeps balance <
        ' 0, Opgbal alone keeps opgbal < 0, and both give a union of the two sets, which also
        ' drops duplicate rows that match both.
        If CBBalance.Checked Then
            SQL = "select " & XSTOREADD & " storeitems.ctrlno,storeitems.iname,a.fy,a.opgbal,a.balance from storeprimary a  " &
                 "join storeitems on STOREITEMS.CTRLNO=A.ICTRLNO where balance < 0 "
            If CBOpgbal.Checked Then
                SQL = SQL + " union select " & XSTOREADD & " storeitems.ctrlno,storeitems.iname,a.fy,a.opgbal,a.balance from storeprimary a  " &
                    "join storeitems on STOREITEMS.CTRLNO=A.ICTRLNO where opgbal < 0 order by storename,iname,fy"
            Else
                SQL = SQL + " order by storename,iname,fy"
            End If
        Else
            If CBOpgbal.Checked Then
                SQL = " select  " & XSTOREADD & "storeitems.ctrlno,storeitems.iname,a.fy,a.opgbal,a.balance from storeprimary a  " &
                        "join storeitems on STOREITEMS.CTRLNO=A.ICTRLNO where opgbal < 0  order by storename,iname,fy"
            End If
        End If
        ' Grid columns are addressed by the select's aliases, so renaming a column in the SQL
        ' breaks the settings below.
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("1")
        ' Hidden, but RowPostPaint still reads it for the row colour.
        DGV1.Columns("storeno").Visible = False
        DGV1.Columns("storename").Width = 100
        DGV1.Columns("iname").Width = 250
        DGV1.Columns("fy").Width = 30
        DGV1.Columns("ctrlno").Width = 50
        DGV1.Columns("opgbal").Width = 70
        DGV1.Columns("balance").Width = 70
        DGV1.Columns("ctrlno").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("opgbal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_StorePrimary_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_StorePrimary_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_StorePrimary_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Six colours cycle across stores.
        Colour(0) = Color.Yellow
        Colour(1) = Color.Cyan
        Colour(2) = Color.LightBlue
        Colour(3) = Color.LightGray
        Colour(4) = Color.LightCoral
        Colour(5) = Color.LightYellow
        ExecuteSQLDs(DS, "select * from store", "store", 10000000, 0, "org")
        ' Store row K gets Colour(K Mod 6), so the seventh store (K = 6) reuses Yellow. The array
        ' is indexed by the storeno value itself, which must fall within 0 to 100.
        For K = 0 To DS.Tables("store").Rows.Count - 1

            ColorDICT(DS.Tables("store").Rows(K)("storeno")) = Colour(K Mod 6)


        Next
        ' Setting the box here raises CheckedChanged, but Started is still False, so nothing is
        ' written back.
        CheckBox1.Checked = (RSSETTING("g_storeminus") = 1)
        Started = True
        BRetrieve()
    End Sub

    Private Sub ButtonRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetrieve.Click
        BRetrieve()
    End Sub

    Private Sub ComboBoxStores_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStores.SelectedIndexChanged
        BRetrieve()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Not Started Then
            Exit Sub
        End If
        ' CheckState becomes 0 when unchecked and 1 when checked. The setting row is then re-read
        ' so G_StoreMinus holds what was actually stored.
        ExecuteSQL("update setting set g_storeminus=" & CheckBox1.CheckState, 0, 999999999, "org")
        RSSETTING = GetDR("select * from setting", 0, 1000000)
        G_StoreMinus = RSSETTING("g_storeminus")
        ' The message text and icon both follow the re-read value, with Critical shown when minus
        ' balances are allowed.
        MsgBox("Allowing Minus Balance in Store Stock is now " & IIf(G_StoreMinus = 0, "----NOT allowed----", " ****ALLOWED****"), IIf(G_StoreMinus = 0, MsgBoxStyle.Information, MsgBoxStyle.Critical), "MINUS Balance")
    End Sub

    Private Sub CBBalance_CheckedChanged(sender As Object, e As EventArgs) Handles CBBalance.CheckedChanged
        BRetrieve()


    End Sub

    Private Sub CBOpgbal_CheckedChanged(sender As Object, e As EventArgs) Handles CBOpgbal.CheckedChanged
        BRetrieve()

    End Sub

    Private Sub RewriteOpgBalanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RewriteOpgBalanceToolStripMenuItem.Click
        ' No current row, for example an empty grid, leaves nothing to rewrite.
        If IsNothing(DGV1.CurrentRow) Then
            Exit Sub
        End If
        Try

            ' With NoMsg 0 a failure raises into the Catch below, so DONE shows only after success.
            ExecuteSQL("exec SpStRewriteSTOpgbal " & DGV1.CurrentRow.Cells("ctrlno").Value, 0, 999999999, "org")
            MsgBox("---==||> D O N E <||==---", MsgBoxStyle.OkOnly)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub RewriteForThisListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RewriteForThisListToolStripMenuItem.Click
        ' Rows run independently: a failing ctrlno shows its error and the loop carries on, so the
        ' completion message appears even when some rows failed.
        For K = 0 To DGV1.Rows.Count - 1

            Try

                ExecuteSQL("exec SpStRewriteSTOpgbal " & DGV1.Rows(K).Cells("ctrlno").Value, 0, 999999999, "org")

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Next
        MsgBox("............Process Completed............")
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DGV1.CellPainting

    End Sub

    Private Sub DGV1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        ' Looked up by the row's hidden storeno. A store number not loaded in Load gets the
        ' array's default Color.
        DGV1.Rows(e.RowIndex).DefaultCellStyle.BackColor = ColorDICT(DGV1.Rows(e.RowIndex).Cells("storeno").Value)
    End Sub


End Class
