' Keeps a list of GST ledger accounts in the gstactnum table, chosen from the glprimld accounts of
' the current financial year whose description contains GST. Brefresh loads the account choices
' into the combo box and the saved rows into the grid, both from one shared DataSet. bNew, BEdit
' and BCAncel switch the buttons between add, edit and browse modes. bSave and bUpdate reject an
' account number that is already stored, write the row, and then reload. On load, Brefresh runs
' before BCAncel, so the form opens in browse mode with data already in place.
Option Compare Text

Public Class Frm_GSTActnum
    ''' <summary>
    ''' DS holds table "1" (ledger accounts for the combo box) and table "2" (saved rows for the
    ''' grid), and each refresh refills both by name.
    ''' </summary>
    Dim DS As New DataSet
    Dim SQL As String
    Dim DR As DataRow
    Dim m_Value As String
    Dim m_name As String
    Private DRV As DataRowView

    ''' <summary>
    ''' Add mode enables only Save and Cancel, and locks the grid so its current row cannot change
    ''' while an account is being chosen.
    ''' </summary>
    Sub bNew()
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        Button1.Enabled = False
        DGV1.Enabled = False

        PbCombobox1.Enabled = True
        PbCombobox1.Focus()
    End Sub
    ''' <summary>
    ''' A negative SelectedIndex means no account is chosen, so nothing is written.
    ''' </summary>
    Sub bSave()
        If PbCombobox1.SelectedIndex < 0 Then
            Exit Sub
        End If
        m_Value = PbCombobox1.SelectedValue
        ' The query always returns one row with cnt set to 1 or 0. For example, if actnum 4012 is
        ' already stored, cnt is 1 and no insert happens.
        SQL = "if exists(select * from gstactnum where actnum=" & m_Value & ") SELECT cnt=1 else SELECT cnt=0"
        DR = GetDR(SQL, 0, 1000000)
        If DR("cnt") = 1 Then
            MsgBox("Duplicate Account")
            Exit Sub
        End If
        DRV = PbCombobox1.SelectedItem
        m_name = DRV("CGP_DESC")
        ' The name comes from the selected ledger row's CGP_DESC. Single quotes are doubled so the
        ' SQL literal stays intact; for example, GST's becomes GST''s.
        SQL = "insert into gstactnum (actnum,name) values (" & m_Value & ",'" & m_name.Replace("'", "''") & "')"
        ExecuteSQL(SQL, 0, 999999999, "org")
        Brefresh()
        ' bNew runs after the refresh, so the form stays in add mode for the next entry.
        bNew()
    End Sub

    ''' <summary>
    ''' Edit needs a current grid row. Setting the combo text to that row's name lets the combo pick
    ''' the matching ledger item. The grid is disabled so CurrentRow stays on the row that bUpdate
    ''' will change by ctrlno.
    ''' </summary>
    Sub BEdit()
        If DGV1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        Button1.Enabled = False
        PbCombobox1.Enabled = True
        DGV1.Enabled = False

        PbCombobox1.Text = GiveNull(DGV1.CurrentRow.Cells("NAME").Value.ToString().Trim(), "", 0)
        PbCombobox1.Focus()
    End Sub
    Sub bUpdate()
        If PbCombobox1.SelectedIndex < 0 Then
            Exit Sub
        End If
        DRV = PbCombobox1.SelectedItem
        ' The duplicate check skips the row's own ctrlno. Saving the same account on the same row
        ' therefore passes, while moving the row onto an account held by another row is refused.
        SQL = "if exists(select * from gstactnum where ctrlno<>" & DGV1.CurrentRow.Cells("ctrlno").Value & " and actnum=" & DRV("CGP_actnO") & ") select cnt=1 else select cnt=0"
        DR = GetDR(SQL, 0, 1000000)
        If DR("cnt") = 1 Then
            MsgBox("This account is already in the tables..no duplicate allowed")
            Exit Sub
        End If
        m_Value = DRV("cgp_actno")
        m_name = DRV("cgp_desc")
        SQL = "update gstactnum set actnum=" & DRV("CGP_ACTNO") & ",name='" & m_name.Replace("'", "''") & "' where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value
        ExecuteSQL(SQL, 0, 999999999, "org")
        ' BCAncel runs first, so the form returns to browse mode before the data reloads.
        BCAncel()
        Brefresh()
    End Sub

    ''' <summary>
    ''' Browse mode leaves the combo box disabled and turns the grid and the New, Edit, Refresh and
    ''' delete buttons back on.
    ''' </summary>
    Sub BCAncel()
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True
        Button1.Enabled = True
        DGV1.Enabled = True
        PbCombobox1.Enabled = False
        DGV1.Focus()
    End Sub

    Sub Brefresh()
        ' The financial year comes from GetFY, using the company held on Frm_GSTSERVicevb and the
        ' current date.
        m_Fy = GetFY(My.Forms.Frm_GSTSERVicevb.M_Company, Now, "")
        SQL = "select * from glprimld where cgp_desc like '%GST%' AND FY = " & m_Fy
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        With PbCombobox1
            .DataSource = DS.Tables("1")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
        SetIndex(PbCombobox1, 0)
        SQL = "select Name,Actnum,ctrlno from gstactnum "
        ExecuteSQLDs(DS, SQL, "2", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("2")
        DGV1.Columns("Name").Width = 200
        DGV1.Columns("Actnum").Width = 60
        ' ctrlno is hidden but stays in the table, because update and delete find their row by it.
        DGV1.Columns("ctrlno").Visible = False
    End Sub

    Private Sub Frm_GSTActnum_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub Frm_GSTActnum_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_GSTActnum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Brefresh()
        BCAncel()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        bNew()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        bSave()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        BEdit()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        bUpdate()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        BCAncel()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        Brefresh()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub DGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.DoubleClick
        BEdit()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            BEdit()
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to bUpdate when Update is enabled (edit mode) and to bSave otherwise. Escape
    ''' returns the form to browse mode.
    ''' </summary>
    Private Sub PbCombobox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PbCombobox1.KeyDown
        If e.KeyCode = Keys.Escape Then
            BCAncel()
        End If
        If e.KeyCode = Keys.Enter Then
            If ButtonUpdate.Enabled = True Then
                bUpdate()
            Else
                bSave()
            End If
        End If
    End Sub

    Private Sub PbCombobox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PbCombobox1.SelectedIndexChanged

        ' SelectedItem can be Nothing, for example while the data source is being reset. The label
        ' then keeps its previous text.
        DRV = PbCombobox1.SelectedItem
        If DRV Is Nothing Then
            Exit Sub
        End If
        Label1.Text = DRV("CGP_ACTNO")
    End Sub

    Private Sub DGV1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    ''' <summary>
    ''' The row is deleted in the database by its ctrlno and removed from the grid. The data is then
    ''' reloaded and the form returns to browse mode.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If DGV1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        If MsgBox("Delete currentrow??", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel) = MsgBoxResult.Yes Then
            SQL = "delete from gstactnum where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value
            ExecuteSQL(SQL, 0, 999999999, "org")
            DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
            Brefresh()
            BCAncel()
        End If
    End Sub
End Class
