' Opens a debtor account for the chosen company from a short form: name, address line, city, phone
' and e-mail. Save refuses a name already used in that company and calls the numbering procedure
' with fixed codes for the remaining fields. The form closes once the call returns.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_GLOpen1

    Private Sub Frm_GLOpen1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GLOpen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Me.ActiveControl = TBName
    End Sub

    ''' <summary>
    ''' Opens a debtor account (asset D, on account O) under Sundry Debtors (category 3, group 2), as
    ''' the post-paid client accounts are opened.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If TBName.Text.Trim = "" Then MsgBox("Please enter the name") : TBName.Focus() : Exit Sub
        Dim m_Company As Integer = ComboBoxCompany.SelectedValue
        ' The name test has no year filter, so a name used in any year of the company blocks a new
        ' account.
        Dim DR As DataRow = GetDRParams("select cgp_actno from glprimld where company=@company and cgp_desc=@desc", New SqlParameter("@company", m_Company), New SqlParameter("@desc", TBName.Text.Trim))
        If Not IsNothing(DR) Then MsgBox("An account with this name already exists") : TBName.Focus() : Exit Sub
        Try
            ' The year is the one GetFY gives for the company at the current time, and the second
            ' address line is left empty.
            DR = GetDRParams("set nocount on declare @glactno numeric exec spglno @company,@fy,@desc,'D','O',3,2,@add1,'',@city,@phone,@email,@glactno out,'N' set nocount off select glac=@glactno", _
                New SqlParameter("@company", m_Company), New SqlParameter("@fy", GetFY(m_Company, Now, "")), New SqlParameter("@desc", TBName.Text.Trim), New SqlParameter("@add1", TBAdd1.Text.Trim), _
                New SqlParameter("@city", TBCity.Text.Trim), New SqlParameter("@phone", TBPhone.Text.Trim), New SqlParameter("@email", TBEmail.Text.Trim))
            If Not IsNothing(DR) Then MsgBox("New Account Opened - Account No. " & DR("glac").ToString)
            ' The form closes after the call even if no row came back. Only an exception keeps it
            ' open, with the fields intact.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCompany.KeyDown, TBName.KeyDown, TBAdd1.KeyDown, TBCity.KeyDown, TBPhone.KeyDown, TBEmail.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sender Is TBEmail Then ButtonSave.Focus() Else Me.SelectNextControl(sender, True, True, True, True)
        End If
        ' Escape closes the form from any of these fields without saving.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
