' Maintains per-user service permissions. The user and outlet combos choose a scope, DGV1 lists
' each service number of that scope with a tick box, and Update saves every row to
' servicepermission. The outlet list mixes a general entry, outlets and companies, told apart by
' outlettype, so each permission row is keyed by user, service, outlet code and outlettype
' together. Populating keeps the grid from loading while the combos are bound. ButtonUpdate is
' enabled only when PWCheck1(106, 0, 0, 1) returns True.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_GrantPermission
    Dim DS As New DataSet
    Dim Populating As Boolean

    Private Sub Frm_GrantPermission_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GrantPermission_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Populating = True
        ExecuteSQLDs(DS, "select userno,code4 from basic order by userno", "users")
        Dim DT As New DataTable
        DT.Columns.Add("userno", GetType(Integer))
        DT.Columns.Add("name", GetType(String))
        For Each DR As DataRow In DS.Tables("users").Rows
            ' The shown name is whatever PWO.FINDPW returns for the trimmed code4 value after
            ' PWO.UNDUMP; userno stays the combo's value.
            DT.Rows.Add(DR("userno"), PWO.FINDPW("JALLELIN", PWO.UNDUMP(Trim(DR("code4")))))
        Next
        ComboBoxUser.DataSource = DT
        ComboBoxUser.DisplayMember = "name"
        ComboBoxUser.ValueMember = "userno"
        ' An outlet code and a company number can share a value, so outlettype (0 general, 1
        ' outlet, 5 company) travels with each row. The order puts the general entry first, then
        ' outlets, then companies.
        ExecuteSQLDs(DS, "select code=0,outlettype=0,name='0 - General (all outlets)' union all select code,1,name from outlet union all select company,5,'Company ' + name from company order by outlettype,code", "outlets")
        ComboBoxOutlet.DataSource = DS.Tables("outlets")
        ComboBoxOutlet.DisplayMember = "name"
        ComboBoxOutlet.ValueMember = "code"
        Populating = False
        ButtonUpdate.Enabled = PWCheck1(106, 0, 0, 1)
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        If Populating Then Exit Sub
        If IsNothing(ComboBoxUser.SelectedValue) Or IsNothing(ComboBoxOutlet.SelectedValue) Then Exit Sub
        Dim Outlet As Integer = ComboBoxOutlet.SelectedValue
        ' SelectedItem is a DataRowView of the outlets table; it is read here for the type, which
        ' the code alone does not give.
        Dim OutletType As Integer = ComboBoxOutlet.SelectedItem("outlettype")
        ' Reloading from the table drops any ticks not yet saved when the user or outlet changes.
        DGV1.Rows.Clear()
        Using Cn As New SqlConnection(CnString)
            Cn.Open()
            ' The general scope (type 0) lists every service; otherwise only services of the same
            ' outlettype are listed, with a null type counting as 0. A service with no stored row
            ' shows as 'N', unticked.
            Dim Cmd As New SqlCommand("select serviceno,servicename,permission=isnull((select top 1 permission from servicepermission where userno=@userno and serviceno=servicenumbers.serviceno and outlet=@outlet and outlettype=@outlettype),'N') " & _
                "from servicenumbers where (@outlettype=0 or isnull(outlettype,0)=@outlettype) order by serviceno", Cn)
            Cmd.Parameters.AddWithValue("@userno", CInt(ComboBoxUser.SelectedValue))
            Cmd.Parameters.AddWithValue("@outlet", Outlet)
            Cmd.Parameters.AddWithValue("@outlettype", OutletType)
            Dim RD As SqlDataReader = Cmd.ExecuteReader
            While RD.Read
                DGV1.Rows.Add(RD("serviceno"), Trim(GiveNull(RD("servicename"), "")), Trim(RD("permission")) = "Y")
            End While
            RD.Close()
        End Using
    End Sub

    Private Sub BUpdate()
        If IsNothing(ComboBoxUser.SelectedValue) Or IsNothing(ComboBoxOutlet.SelectedValue) Then Exit Sub
        Dim UserNo As Integer = ComboBoxUser.SelectedValue
        Dim Outlet As Integer = ComboBoxOutlet.SelectedValue
        Dim OutletType As Integer = ComboBoxOutlet.SelectedItem("outlettype")
        ' Commits a tick box still in edit mode, so the last click is saved.
        DGV1.EndEdit()
        For Each R As DataGridViewRow In DGV1.Rows
            ' Deleting and then inserting keeps a single row per user, service, outlet and type;
            ' unticked services are stored as 'N' rather than removed.
            ExecuteSQLWithParams("delete from servicepermission where userno=@userno and serviceno=@serviceno and outlet=@outlet and outlettype=@outlettype " & _
                "insert into servicepermission (userno,serviceno,outlet,outlettype,permission) values (@userno,@serviceno,@outlet,@outlettype,@permission)", _
                New SqlParameter("@userno", UserNo), New SqlParameter("@serviceno", CInt(R.Cells(0).Value)), _
                New SqlParameter("@outlet", Outlet), New SqlParameter("@outlettype", OutletType), _
                New SqlParameter("@permission", IIf(CBool(R.Cells(2).Value), "Y", "N")))
        Next
        ACCLOG("Permissions updated for user " & ComboBoxUser.Text, 106)
        MsgBox("Permissions Updated")
    End Sub

    Private Sub ComboBoxUser_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxUser.SelectedIndexChanged
        MakeDGV()
    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        MakeDGV()
    End Sub

    Private Sub ButtonAll_Click(sender As Object, e As EventArgs) Handles ButtonAll.Click
        For Each R As DataGridViewRow In DGV1.Rows
            R.Cells(2).Value = True
        Next
    End Sub

    Private Sub ButtonNone_Click(sender As Object, e As EventArgs) Handles ButtonNone.Click
        For Each R As DataGridViewRow In DGV1.Rows
            R.Cells(2).Value = False
        Next
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
