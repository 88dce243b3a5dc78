' Sets or clears the block date of a company's financial year. Choosing a company refills the year
' list, and choosing a year loads its stored block date into the picker. ButtonBlock writes the
' picker value back to finyear.blockdate and reloads. Started also acts as a guard, so change
' events raised while a combo is being refilled do not run the chain twice.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_BlockFY
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_BlockFY_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_BlockFY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        ' Started is cleared while FillFY rebinds the year combo, so the SelectedIndexChanged
        ' event this raises reaches ChangeFY and stops there. ChangeFY is then called once,
        ' directly.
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
        If Started = False Then Exit Sub
        ' The limits are widened first because setting MinDate above the current MaxDate, or
        ' MaxDate below MinDate, throws. After that, the year's own limits can be set in either
        ' order.
        DateTimePicker1.MinDate = #1/1/1900#
        DateTimePicker1.MaxDate = #1/1/3999#
        ' The minimum is one day before the year begins. That day stands for no block, since
        ' ButtonBlock saves NULL for any date before the year start. A missing finyear row or a
        ' null blockdate both show Not blocked.
        DateTimePicker1.MinDate = BOFYFY(m_FY).AddDays(-1)
        DateTimePicker1.MaxDate = EofyFY(m_FY)
        Dim DR As DataRow = GetDRParams("select blockdate from finyear where company=@company and fy=@fy", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
        If IsNothing(DR) OrElse IsDBNull(DR("blockdate")) Then
            LabelBlocked.Text = "Not blocked"
            DateTimePicker1.Value = DateTimePicker1.MinDate
        Else
            LabelBlocked.Text = "Blocked upto " & FormatDate(DR("blockdate"), "dd MMM yyyy")
            DateTimePicker1.Value = DR("blockdate")
        End If
    End Sub

    ''' <summary>
    ''' Blocks the year's transactions up to the date chosen (finyear.blockdate); a date before the
    ''' year begins lifts the block.
    ''' </summary>
    Private Sub ButtonBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBlock.Click
        If ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Dim BlockDate As Object = DBNull.Value
        If DateTimePicker1.Value.Date >= BOFYFY(m_FY) Then BlockDate = DateTimePicker1.Value.Date
        ExecuteSQLWithParams("update finyear set blockdate=@blockdate where company=@company and fy=@fy", New SqlParameter("@blockdate", BlockDate), New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
        Generate()
    End Sub
End Class
