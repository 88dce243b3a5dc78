' Lists suppliers whose general-ledger balance is not zero, for the chosen company in its latest
' financial year, and can print that list. The grid is rebuilt on load, when the company changes
' and when Retrieve is pressed. The Populating flag holds off the rebuild while the company combo
' is being bound. Print passes the grid's table to the report viewer through G_Cry.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_ST_List
    Dim DS As New DataSet
    ''' <summary>
    ''' True only while the company combo is being bound, when its selection events fire before
    ''' DisplayMember and ValueMember are set.
    ''' </summary>
    Dim Populating As Boolean

    Private Sub Frm_ST_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Populating = True
        ExecuteSQLDs(DS, "select company,name from company order by company", "co")
        ComboBoxCompany.DataSource = DS.Tables("co")
        ComboBoxCompany.DisplayMember = "name"
        ComboBoxCompany.ValueMember = "company"
        Populating = False
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        ' The grid is not rebuilt while binding is under way or when no company is chosen, for
        ' example when the company table is empty.
        If Populating Or IsNothing(ComboBoxCompany.SelectedValue) Then Exit Sub
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' The year is the highest fy in finyear for the company, and a balance of zero or null
            ' leaves the supplier out; suppliers are linked to ledger accounts per year through
            ' suppglac.
            Dim DA As New SqlDataAdapter("select [Supplier]=suppliers.name,[GL A/c No]=glprimld.cgp_actno,[Balance]=glprimld.balance from suppliers join suppglac on suppglac.sid=suppliers.sid join glprimld on glprimld.cgp_actno=suppglac.glactno and glprimld.fy=suppglac.fy " & _
                "where glprimld.company=@company and glprimld.fy=(select max(fy) from finyear where company=@company) and isnull(glprimld.balance,0)<>0 order by suppliers.name", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@company", CInt(ComboBoxCompany.SelectedValue))
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ButtonRetrieve_Click(sender As Object, e As EventArgs) Handles ButtonRetrieve.Click
        MakeDGV()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        MakeDGV()
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ' Printing needs the grid to have been filled by MakeDGV first.
        If Not TypeOf DGV1.DataSource Is DataTable Then Exit Sub
        G_Cry.CryNo = 507
        G_Cry.CryPara1 = CType(DGV1.DataSource, DataTable)
        G_Cry.CryTitle = "Suppliers Due List" & " as on " & FormatDate(Now, "dd MMM yyyy")
        G_Cry.CryCompany = ComboBoxCompany.SelectedValue
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ST_List_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
