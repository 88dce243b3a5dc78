''' <summary>
''' Lets the user pick a company and then one of its financial years, and lists that year's glprimld
''' rows whose status is not empty, showing cgp_desc and keyed by cgp_actno. Load binds the company
''' combo, sets started, then selects the first company. That selection fills the year combo, and
''' each year change rebuilds the list. Button1 clears the selected row's status, which drops the
''' row from the refreshed list.
''' </summary>
Public Class Frm_ActivateGL
    ''' <summary>
    ''' Stays False until the company combo is bound, so SelectedIndexChanged events raised while
    ''' DataSource is assigned are ignored.
    ''' </summary>
    Private started As Boolean
    Private Sub Frm_ActivateGL_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_ActivateGL_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_ActivateGL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PbList1.LSTWords = ListBox1
        Dim ds As New DataSet
        ExecuteSQLDs(ds, "select * from company order by name", CStr(1), 10000000, 0, "org")
        With ComboBoxCO
            .DataSource = ds.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        ' Set before SetIndex so that selecting index 0 runs the cascade that loads the years.
        started = True
        SetIndex(ComboBoxCO, 0)
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ComboBoxCO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCO.SelectedIndexChanged
        If Not started Then Exit Sub
        Dim ds As New DataSet
        ' SelectedValue is Nothing when there are no companies, so the year query is skipped.
        If ComboBoxCO.SelectedValue Is Nothing Then Exit Sub
        ExecuteSQLDs(ds, "select * from finyear where company = " & ComboBoxCO.SelectedValue & " order by fy desc", CStr(1), 10000000, 0, "org")
        With ComboBoxFY
            .DataSource = ds.Tables("1")
            .DisplayMember = "description"
            .ValueMember = "fy"
        End With
        SetIndex(ComboBoxFY, 0)
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        RefreshPBLIST()
    End Sub
    Sub RefreshPBLIST()
        If Not started Then Exit Sub
        ' Nothing when no year is selected, and then the list keeps its previous contents.
        Dim drv As DataRowView = ComboBoxFY.SelectedItem
        If IsNothing(drv) = False Then
            With PbList1
                .CNSTR = CnString
                ' isnull maps NULL to '', so rows with a NULL or empty status are both left out.
                .SQL = "select * from glprimld where fy=" & drv("fy") & " and isnull(status,'') <> '' order by cgp_desc"
                .DPMember = "cgp_desc"
                .VALMember = "cgp_actno"
                .GetData()
            End With
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only Yes goes on; No and Cancel both leave the row unchanged.
        If MsgBox("Are you sure", MsgBoxStyle.YesNoCancel, PbList1.LSTWords.Text) <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQL("update glprimld set status='' where fy=" & ComboBoxFY.SelectedValue & " and cgp_actno=" & PbList1.DRV("cgp_actno"), 0, 999999999, "org")
        Call RefreshPBLIST()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        RefreshPBLIST()
    End Sub
End Class
