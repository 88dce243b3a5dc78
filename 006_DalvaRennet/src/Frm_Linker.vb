' Groups accounts of different companies under a shared link id in the linker table. Two company
' and account pairs are chosen, with accounts taken from each company's latest financial year. The
' grid lists every linked account by link id. Started stays False until both company combos are
' bound, so FillAccounts ignores the selection events raised by the binding.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_Linker
    Dim Started As Boolean

    Private Sub Frm_Linker_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Linker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Frm_Ledger.FillCompany(ComboBoxCompany2)
        ' Both account lists are filled explicitly once both company lists are ready.
        Started = True
        FillAccounts(ComboBoxCompany, ComboBoxAccount)
        FillAccounts(ComboBoxCompany2, ComboBoxAccount2)
        UpDtGrid()
    End Sub

    Sub FillAccounts(ByVal CBCo As ComboBox, ByVal CBAc As ComboBox)
        If Started = False Or CBCo.SelectedIndex < 0 Then Exit Sub
        With CBAc
            ' The latest year is the highest fy in finyear for that company.
            .DataSource = Frm_Ledger.GetTable("select cgp_actno,cgp_desc from glprimld where company=@company and fy=(select max(fy) from finyear where company=@company) order by cgp_desc", New SqlParameter("@company", CBCo.SelectedValue))
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
    End Sub

    Sub UpDtGrid()
        ' The left join keeps link rows whose account has no glprimld row in that company's latest
        ' year; they show with an empty Account.
        DGV1.DataSource = Frm_Ledger.GetTable("select l.linkid [Link],company.name [Company Name],l.company,l.actnum,g.cgp_desc Account from linker l join company on company.company=l.company" & _
            " left join glprimld g on g.company=l.company and g.cgp_actno=l.actnum and g.fy=(select max(fy) from finyear where company=l.company) order by l.linkid,company.name")
        DGV1.Columns("company").Visible = False
        DGV1.Columns("actnum").Visible = False
        DGV1.Columns("Account").Width = 350
    End Sub

    ''' <summary>
    ''' Puts the two accounts under one link id: the first account's, or a new one when it has none.
    ''' </summary>
    Friend Shared Sub LinkAccounts(ByVal Co1 As Integer, ByVal Ac1 As Integer, ByVal Co2 As Integer, ByVal Ac2 As Integer)
        ' The link id is taken from the first account's existing row, or is the highest id plus 1
        ' when it has none; with an empty table this gives 1. The second account is inserted under
        ' that id only if it is not already in any link, so an account that is already linked is
        ' not moved.
        ExecuteSQLWithParams("declare @lid int select @lid=linkid from linker where company=@co1 and actnum=@ac1" & _
            " if @lid is null begin select @lid=isnull(max(linkid),0)+1 from linker insert into linker (linkid,company,actnum,fy) values (@lid,@co1,@ac1,(select max(fy) from finyear where company=@co1)) end" & _
            " if not exists(select * from linker where company=@co2 and actnum=@ac2) insert into linker (linkid,company,actnum,fy) values (@lid,@co2,@ac2,(select max(fy) from finyear where company=@co2))", _
            New SqlParameter("@co1", Co1), New SqlParameter("@ac1", Ac1), New SqlParameter("@co2", Co2), New SqlParameter("@ac2", Ac2))
    End Sub

    Private Sub ButtonLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLink.Click
        If ComboBoxAccount.SelectedIndex < 0 Or ComboBoxAccount2.SelectedIndex < 0 Then MsgBox("Select both accounts") : Exit Sub
        ' The two accounts must belong to different companies.
        If ComboBoxCompany.SelectedValue = ComboBoxCompany2.SelectedValue Then MsgBox("Select an account of another company") : Exit Sub
        Try
            ' Errors are shown to the user, and the grid is reloaded either way.
            LinkAccounts(ComboBoxCompany.SelectedValue, ComboBoxAccount.SelectedValue, ComboBoxCompany2.SelectedValue, ComboBoxAccount2.SelectedValue)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        UpDtGrid()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If MsgBox("Remove " & DGV1.CurrentRow.Cells("Account").Value.ToString.Trim & " from the link?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' Link id, company and account together select the single row to remove; other members of
        ' the link stay.
        ExecuteSQLWithParams("delete from linker where linkid=@linkid and company=@company and actnum=@actnum", _
            New SqlParameter("@linkid", DGV1.CurrentRow.Cells("Link").Value), New SqlParameter("@company", DGV1.CurrentRow.Cells("company").Value), New SqlParameter("@actnum", DGV1.CurrentRow.Cells("actnum").Value))
        UpDtGrid()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        FillAccounts(ComboBoxCompany, ComboBoxAccount)
    End Sub

    Private Sub ComboBoxCompany2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany2.SelectedIndexChanged
        FillAccounts(ComboBoxCompany2, ComboBoxAccount2)
    End Sub

    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCompany.KeyDown, ComboBoxAccount.KeyDown, ComboBoxCompany2.KeyDown, ComboBoxAccount2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves through the four combos in tab order. From the last combo it goes to the
            ' Link button.
            If sender Is ComboBoxAccount2 Then ButtonLink.Focus() Else Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
