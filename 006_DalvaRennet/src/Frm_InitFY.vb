' Opens a company's next financial year. ShowLastFY loads the company's latest finyear row into
' LastFY and shows it in the label. The Init button uses that row to add the next year and copy
' the ledger accounts into it. LastFY is read again on load, on each company change and after each
' Init.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_InitFY
    ''' <summary>
    ''' Set only after the company combo has been filled in Load, so ShowLastFY does nothing before
    ''' that.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' The selected company's latest finyear row, or Nothing when it has none. Init does nothing
    ''' while it is Nothing.
    ''' </summary>
    Dim LastFY As DataRow

    Private Sub Frm_InitFY_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_InitFY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        ShowLastFY()
    End Sub

    Sub ShowLastFY()
        If Started = False Or ComboBoxCompany.SelectedIndex < 0 Then Exit Sub
        LastFY = GetDRParams("select top 1 * from finyear where company=@company order by fy desc", New SqlParameter("@company", ComboBoxCompany.SelectedValue))
        If IsNothing(LastFY) Then LabelFY.Text = "No financial year" Else LabelFY.Text = "Last year: " & LastFY("description").ToString.Trim & " from " & LastFY("date").ToString.Trim
    End Sub

    ''' <summary>
    ''' Opens the year after the company's last one: a finyear row starting a year later, and the
    ''' accounts carried over with the closing balances as opening balances; revenue accounts
    ''' (al = 'Z') start from nil.
    ''' </summary>
    Private Sub ButtonInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInit.Click
        If IsNothing(LastFY) Then Exit Sub
        ' The new year starts one year after the last year's date. Desc joins the start year to
        ' the last two digits of the year after it.
        Dim Start As Date = CDate(LastFY("date")).AddYears(1)
        Dim Desc As String = Format(Start, "yyyy") & "-" & Format(Start.AddYears(1), "yy")
        If MsgBox("Open the financial year " & Desc & " for " & ComboBoxCompany.Text.Trim & "?", MsgBoxStyle.YesNo, "Initialize") <> MsgBoxResult.Yes Then Exit Sub
        Try
            ' @newfy is one more than the highest fy in finyear across all companies, not only
            ' this one. The finyear insert and the account copy run inside one transaction. A null
            ' balance is carried over as 0, and it fills both opgbal and balance.
            ExecuteSQLWithParams("begin transaction declare @newfy int select @newfy=isnull(max(fy),0)+1 from finyear" & _
                " insert into finyear (company,fy,[date],description) values (@company,@newfy,@date,@desc)" & _
                " insert into glprimld (company,fy,cgp_actno,cgp_desc,asset,onac,flag,grp,al,subgrp,tdno,add1,add2,city,phone,email,gstin,permit,status,opgbal,balance)" & _
                " select company,@newfy,cgp_actno,cgp_desc,asset,onac,flag,grp,al,subgrp,tdno,add1,add2,city,phone,email,gstin,permit,status,case when al='Z' then 0 else isnull(balance,0) end,case when al='Z' then 0 else isnull(balance,0) end" & _
                " from glprimld where company=@company and fy=@lastfy commit transaction", _
                New SqlParameter("@company", ComboBoxCompany.SelectedValue), New SqlParameter("@lastfy", LastFY("fy")), New SqlParameter("@date", FormatDate(Start, "dd MMM yyyy")), New SqlParameter("@desc", Desc))
            MsgBox("Financial year " & Desc & " initialized")
        Catch ex As Exception
            ' On failure the message is shown, and the label is still refreshed below.
            MsgBox(ex.Message)
        End Try
        ShowLastFY()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        ShowLastFY()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
