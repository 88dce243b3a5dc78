' Lets the user mark which companies are linked, using a checkbox per company. Load turns each
' company's Y/N link value into a Boolean column, which the grid shows as checkboxes. Save writes
' Y or N back for every row, not only for changed ones.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_LinkCo

    Private Sub Frm_LinkCo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The companies whose balances the collective dues (Frm_ShiftF12) show: company.link = 'Y'.
    ''' </summary>
    Private Sub Frm_LinkCo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The query gives 1 or 0 so that the Boolean Linked column can be derived from it row by
        ' row.
        Dim T As DataTable = Frm_Ledger.GetTable("select company,name [Company Name],case when link='Y' then 1 else 0 end lnk from company order by company")
        T.Columns.Add("Linked", GetType(Boolean))
        For Each R As DataRow In T.Rows
            R("Linked") = (R("lnk") = 1)
        Next
        DGV1.DataSource = T
        DGV1.Columns("company").Visible = False
        DGV1.Columns("lnk").Visible = False
        DGV1.Columns("Company Name").ReadOnly = True
        DGV1.Columns("Company Name").Width = 300
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' These calls commit a checkbox edit that is still in progress. Without them, the last
        ' click might not yet be in the DataTable when it is read.
        DGV1.EndEdit()
        Me.BindingContext(DGV1.DataSource).EndCurrentEdit()
        Try
            For Each R As DataRow In CType(DGV1.DataSource, DataTable).Rows
                ' Each company is updated separately. On the first failure the loop stops, updates
                ' already made stay in place, and the form remains open.
                ExecuteSQLWithParams("update company set link=@link where company=@company", New SqlParameter("@link", IIf(R("Linked"), "Y", "N")), New SqlParameter("@company", R("company")))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
