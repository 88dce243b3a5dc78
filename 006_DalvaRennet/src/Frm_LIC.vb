' Lets the user pick a company, see the dated history of its three tax numbers and the numbers in
' effect today, and record a new set that takes effect from a chosen date. Load binds the company
' list while Populating is set, then calls MakeDGV itself once the binding is complete. Saving
' replaces any entry for the same company and day, writes a log line and reloads both the grid and
' the boxes. Pressing Enter moves from the first box through the other two to the Update button.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_LIC
    Dim DS As New DataSet
    Dim Populating As Boolean

    Private Sub Frm_LIC_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_LIC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting DataSource raises SelectedIndexChanged before ValueMember is set, and at that
        ' point SelectedValue is the row object rather than the company code, so CInt in MakeDGV
        ' would fail. Populating makes MakeDGV ignore those calls.
        Populating = True
        ExecuteSQLDs(DS, "select company,name from company order by company", "co")
        ComboBoxCompany.DataSource = DS.Tables("co")
        ComboBoxCompany.DisplayMember = "name"
        ComboBoxCompany.ValueMember = "company"
        Populating = False
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        ' When the company list is empty, SelectedValue is Nothing and neither the grid nor the
        ' boxes are touched.
        If Populating Or IsNothing(ComboBoxCompany.SelectedValue) Then Exit Sub
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' Style 106 turns the date into text, so the newest-first order comes from the query's
            ' order by fromdate desc and not from sorting that column.
            Dim DA As New SqlDataAdapter("select [From]=convert(varchar(20),fromdate,106),[Tax No. 1]=lic1,[Tax No. 2]=lic2,[Tax No. 3]=lic3 from companylic where company=@company order by fromdate desc", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@company", CInt(ComboBoxCompany.SelectedValue))
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
        ' The boxes are prefilled with the numbers that the database functions return for today,
        ' so the user edits the current set rather than typing it from scratch.
        Dim DR As DataRow = GetDRParams("select lic1=dbo.getlic1(@company,getdate()),lic2=dbo.getlic2(@company,getdate()),lic3=dbo.getlic3(@company,getdate())", New SqlParameter("@company", CInt(ComboBoxCompany.SelectedValue)))
        TBLic1.Text = Trim(GiveNull(DR("lic1"), ""))
        TBLic2.Text = Trim(GiveNull(DR("lic2"), ""))
        TBLic3.Text = Trim(GiveNull(DR("lic3"), ""))
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        MakeDGV()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        If IsNothing(ComboBoxCompany.SelectedValue) Then Exit Sub
        ' Both statements run in one batch, so each company keeps one entry per calendar day.
        ' datediff(d, ...) = 0 matches any time on that day, so saving twice for the same date
        ' replaces the first save instead of adding a second row.
        ExecuteSQLWithParams("delete from companylic where company=@company and datediff(d,fromdate,@fromdate)=0 " & _
            "insert into companylic (company,fromdate,lic1,lic2,lic3) values (@company,@fromdate,@lic1,@lic2,@lic3)", _
            New SqlParameter("@company", CInt(ComboBoxCompany.SelectedValue)), New SqlParameter("@fromdate", DTPFrom.Value.Date), _
            New SqlParameter("@lic1", TBLic1.Text.Trim), New SqlParameter("@lic2", TBLic2.Text.Trim), New SqlParameter("@lic3", TBLic3.Text.Trim))
        ACCLOG("Tax numbers updated for " & ComboBoxCompany.Text, 24)
        MakeDGV()
    End Sub

    Private Sub TBLic1_KeyDown(sender As Object, e As KeyEventArgs) Handles TBLic1.KeyDown
        If e.KeyCode = Keys.Enter Then TBLic2.Focus()
    End Sub

    Private Sub TBLic2_KeyDown(sender As Object, e As KeyEventArgs) Handles TBLic2.KeyDown
        If e.KeyCode = Keys.Enter Then TBLic3.Focus()
    End Sub

    Private Sub TBLic3_KeyDown(sender As Object, e As KeyEventArgs) Handles TBLic3.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
