''' <summary>
''' Maintains suppliers and the GL account each one uses in the current financial year of a chosen
''' company. UpdateDGV works out that year into m_FY, loads the year's GL accounts into the combo,
''' lists every supplier with its account for the year, and clears the entry fields. Double-clicking
''' a row loads it for editing. Save inserts or updates the supplier and replaces its account for
''' m_FY in one transaction, then reloads.
''' </summary>
Public Class Frm_Suppliers
    Dim DS As New DataSet
    Dim Started As Boolean
    ''' <summary>
    ''' 0 means the next save adds a new supplier; any other value is the sid being edited.
    ''' </summary>
    Dim m_Sid As Integer
    ''' <summary>
    ''' Set by UpdateDGV and read by Save, so a save uses the year of the company shown last.
    ''' </summary>
    Dim m_FY As Integer

    Sub UpdateDGV()
        If Not Started Or ComboBoxCompany.SelectedIndex < 0 Then Exit Sub
        ' The year is worked out for today's date, not a chosen one.
        m_FY = GetFY(ComboBoxCompany.SelectedValue, Now)
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter("select cgp_actno,cgp_desc from glprimld where fy=@fy order by cgp_desc", CN)
            DA.SelectCommand.Parameters.AddWithValue("@fy", m_FY)
            DSClear(DS, "gl")
            DA.Fill(DS, "gl")
            ' The adapter's @fy parameter is still attached, so this second query uses the same
            ' year. Suppliers without an account for that year still appear, with an empty GL
            ' Account.
            DA.SelectCommand.CommandText = "select s.sid,s.name [Supplier Name],g.glactno,(select cgp_desc from glprimld where fy=@fy and cgp_actno=g.glactno) [GL Account] from suppliers s left join suppglac g on g.supplier=s.sid and g.fy=@fy order by s.name"
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        With ComboBoxGL
            .DataSource = DS.Tables("gl")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("sid").Visible = False
        DGV1.Columns("glactno").Visible = False
        DGV1.Columns("Supplier Name").Width = 250
        DGV1.Columns("GL Account").Width = 250
        BClear()
    End Sub

    Sub BClear()
        m_Sid = 0
        TBName.Text = ""
        TBName.Focus()
    End Sub

    Private Sub Frm_Suppliers_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_Suppliers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select company,name from company order by name", "co", 10000000, 0, "org")
        With ComboBoxCompany
            .DataSource = DS.Tables("co")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        Started = True
        UpdateDGV()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        m_Sid = DGV1.Rows(e.RowIndex).Cells("sid").Value
        TBName.Text = GiveNull(DGV1.Rows(e.RowIndex).Cells("Supplier Name").Value, "")
        ' A supplier with no account for the year leaves the combo on whatever it showed before.
        If Not IsDBNull(DGV1.Rows(e.RowIndex).Cells("glactno").Value) Then ComboBoxGL.SelectedValue = DGV1.Rows(e.RowIndex).Cells("glactno").Value
        TBName.Focus()
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxGL.Focus()
    End Sub

    Private Sub ComboBoxGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGL.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BClear()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Trim(TBName.Text) = "" Then MsgBox("Supplier Name cannot be blank") : TBName.Focus() : Exit Sub
        If ComboBoxGL.SelectedIndex < 0 Then MsgBox("Select the GL Account of the Supplier") : ComboBoxGL.Focus() : Exit Sub
        ' A new supplier is numbered by suppliers' identity (sid) and is a credit supplier (stmode 1); the GL account is
        ' kept per financial year in suppglac.
        Try
            ' With xact_abort on, an error anywhere rolls back the insert or update and the
            ' account change together. Deleting the year's row before inserting keeps one account
            ' per supplier per year, so saving a supplier again with another account simply
            ' replaces it.
            ExecuteSQLWithParams("set xact_abort on begin tran declare @sid int set @sid=@osid " & _
                "if @sid=0 begin insert into suppliers (name,stmode) values (@name,1) set @sid=scope_identity() end else update suppliers set name=@name where sid=@sid " & _
                "delete from suppglac where supplier=@sid and fy=@fy insert into suppglac (sid,supplier,fy,glactno) values (@sid,@sid,@fy,@glactno) commit", _
                New SqlClient.SqlParameter("@osid", m_Sid), New SqlClient.SqlParameter("@name", TBName.Text), New SqlClient.SqlParameter("@fy", m_FY), New SqlClient.SqlParameter("@glactno", ComboBoxGL.SelectedValue))
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
