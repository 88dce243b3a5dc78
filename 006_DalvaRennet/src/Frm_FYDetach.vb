' Deletes one financial year of a company in a single SQL transaction: its vouchers, its glprimld
' accounts and its finyear row. Picking a company refills the year list through Frm_Ledger.FillFY,
' and picking a year stores it in m_FY. Started is cleared while a list is refilled, so the
' selection events that refill raises do not run the chain again.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_FYDetach
    ''' <summary>
    ''' Started is false during loading and refills, and while it is false the handlers return at
    ''' once.
    ''' </summary>
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_FYDetach_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_FYDetach_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        ' Set only after the company list is filled, so selection events raised during that fill
        ' are ignored.
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        Started = True
        Generate()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Sub Generate()
    End Sub

    ''' <summary>
    ''' Removes an earlier financial year of the company with its vouchers and accounts; the latest
    ''' year can not be detached.
    ''' </summary>
    Private Sub ButtonDetach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDetach.Click
        If ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        ' The first entry of the year list is refused; the message names it as the latest year.
        If ComboBoxFY.SelectedIndex = 0 Then MsgBox("The latest financial year can not be detached") : Exit Sub
        ' DefaultButton2 makes No the default button, so pressing Enter does not confirm the
        ' deletion.
        If MsgBox("All vouchers and accounts of " & ComboBoxFY.Text.Trim & " will be removed. Continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Detach") <> MsgBoxResult.Yes Then Exit Sub
        Try
            ExecuteSQLWithParams("begin transaction delete from vouchers where company=@company and fy=@fy delete from glprimld where company=@company and fy=@fy delete from finyear where company=@company and fy=@fy commit transaction", _
                New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
            MsgBox("Financial year detached")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after success or failure, rebuilding the year list and m_FY for the current
        ' company.
        UpDtFY()
    End Sub
End Class
