' Posts an on-account receipt for the selected company and financial year. Load fills the company
' list, UpDtFY refills the year list for that company, and ChangeFY fixes the date range and loads
' the party and cash/bank lists for that year. The Started flag makes these steps run in order
' without the combo-box change events re-entering them. Save writes a two-line voucher into a
' temporary table and passes it to pbpv1u, which posts it and returns the journal number.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_OnAcRc
    ''' <summary>
    ''' While False, UpDtFY and ChangeFY return at once, so the change events that fire while a list
    ''' is being refilled are ignored.
    ''' </summary>
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_OnAcRc_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_OnAcRc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        ' Started is set only after the company list is filled, so events raised during that fill
        ' do nothing; UpDtFY then runs once.
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        ' ChangeFY is kept from running on each event FillFY raises, and is called once explicitly
        ' after the list is complete.
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        m_FY = ComboBoxFY.SelectedValue
        ' The range is widened first because a DateTimePicker throws when MinDate would exceed
        ' MaxDate, which could happen when moving from one year's bounds to another's.
        DateTimePicker1.MinDate = #1/1/1900#
        DateTimePicker1.MaxDate = #1/1/3999#
        DateTimePicker1.MinDate = BOFYFY(m_FY)
        DateTimePicker1.MaxDate = EofyFY(m_FY)
        ' Today is chosen only when it falls inside the year; otherwise the picker keeps the value
        ' the new range leaves it.
        If Today >= DateTimePicker1.MinDate And Today <= DateTimePicker1.MaxDate Then DateTimePicker1.Value = Today
        With ComboBoxParty
            .DataSource = Frm_Ledger.GetTable("select cgp_actno,cgp_desc from glprimld where company=@company and fy=@fy and onac in ('O','S') order by cgp_desc", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
        With ComboBoxCash
            .DataSource = Frm_Ledger.GetTable("select cgp_actno,cgp_desc from glprimld where company=@company and fy=@fy and (cgp_actno=1 or flag=29) order by cgp_actno,cgp_desc", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
    End Sub

    ''' <summary>
    ''' Posts the receipt as one journal: cash or bank debited, the party credited with the whole
    ''' amount left open (totamt_balance) for adjusting against its bills later.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If ComboBoxParty.SelectedIndex < 0 Or ComboBoxCash.SelectedIndex < 0 Then MsgBox("Select the party and the cash / bank account") : Exit Sub
        If Val(TBAmount.Text) <= 0 Then MsgBox("Enter the amount") : TBAmount.Focus() : Exit Sub
        If ChkDate(DateTimePicker1.Value, m_Company, m_FY) = False Then MsgBox("Transaction Date beyond the Financial Year") : Exit Sub
        ' DROPfile runs before the table is created so that a leftover table with the same name
        ' does not make SELECT INTO fail.
        Dim xfile As String = "xxxOAR" & RandFile()
        Dim Partic As String = IIf(TBNarration.Text.Trim = "", "On Account Receipt", TBNarration.Text.Trim)
        Try
            DROPfile(xfile)
            TempTables(xfile)
            ' SELECT INTO gives the temporary table DUMMYVCH's columns, and any rows it holds,
            ' before the two voucher lines are added.
            ExecuteSQLWithParams("SELECT * INTO " & xfile & " FROM DUMMYVCH")
            Dim SQL As String = "insert into " & xfile & " (company,actnum,amt,partic,amttyp,txndt,txntyp,totamt_balance) values (@company,@actnum,@amt,@partic,@amttyp,@txndt,'C',@open)"
            ' For example, an amount of 500 gives a cash/bank debit of 500 with an open balance of
            ' 0 and a party credit of 500 with an open balance of 500.
            ExecuteSQLWithParams(SQL, New SqlParameter("@company", m_Company), New SqlParameter("@actnum", ComboBoxCash.SelectedValue), New SqlParameter("@amt", Val(TBAmount.Text)), _
                New SqlParameter("@partic", "By " & ComboBoxParty.Text.Trim & " " & Partic), New SqlParameter("@amttyp", "D"), New SqlParameter("@txndt", DateTimePicker1.Value.Date), New SqlParameter("@open", 0))
            ExecuteSQLWithParams(SQL, New SqlParameter("@company", m_Company), New SqlParameter("@actnum", ComboBoxParty.SelectedValue), New SqlParameter("@amt", Val(TBAmount.Text)), _
                New SqlParameter("@partic", "To " & ComboBoxCash.Text.Trim & " " & Partic), New SqlParameter("@amttyp", "C"), New SqlParameter("@txndt", DateTimePicker1.Value.Date), New SqlParameter("@open", Val(TBAmount.Text)))
            ' pbpv1u returns the journal number through @OGRNO, which is then selected as GRNO so
            ' that GetDRParams gets it as a row.
            Dim DR As DataRow = GetDRParams("DECLARE @OGRNO NUMERIC exec pbpv1u @table,'',0,@OGRNO OUT,0,'',@user SELECT GRNO=@OGRNO", New SqlParameter("@table", xfile), New SqlParameter("@user", User.Name))
            DROPfile(xfile)
            ' When no row comes back, no message is shown, but the fields are still cleared.
            If Not IsNothing(DR) Then MsgBox("Receipt Posted - Journal Number " & DR("grno").ToString, , "Done")
            TBAmount.Text = ""
            TBNarration.Text = ""
            ComboBoxParty.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        ChangeFY()
    End Sub

    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown, ComboBoxParty.KeyDown, ComboBoxCash.KeyDown, TBAmount.KeyDown, TBNarration.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves to the next control in tab order, and from the narration box it moves to
            ' Save.
            If sender Is TBNarration Then ButtonSave.Focus() Else Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
