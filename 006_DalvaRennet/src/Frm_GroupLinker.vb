Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_GroupLinker

    Private Sub Frm_GroupLinker_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GroupLinker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ComboBoxFlag
            .DataSource = Frm_Ledger.GetTable("select code,name from glflag order by name")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
    End Sub

    ''' <summary>
    ''' Links every account of the category in company 1 with the account of the same title in each
    ''' linked company (company.link = 'Y').
    ''' </summary>
    Private Sub ButtonLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLink.Click
        If ComboBoxFlag.SelectedIndex < 0 Then Exit Sub
        Dim T As DataTable = Frm_Ledger.GetTable("select a.cgp_actno ac1,b.company co2,b.cgp_actno ac2 from glprimld a join glprimld b on b.cgp_desc=a.cgp_desc and b.company<>a.company and b.fy=(select max(fy) from finyear where company=b.company)" & _
            " join company on company.company=b.company and company.link='Y' where a.company=1 and a.flag=@flag and a.fy=(select max(fy) from finyear where company=1)", New SqlParameter("@flag", ComboBoxFlag.SelectedValue))
        Try
            For Each R As DataRow In T.Rows
                Frm_Linker.LinkAccounts(1, R("ac1"), R("co2"), R("ac2"))
            Next
            LabelStatus.Text = T.Rows.Count & " account(s) linked"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
