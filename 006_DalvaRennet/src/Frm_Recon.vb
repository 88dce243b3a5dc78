' Reconciles a bank account. It lists the account's vouchers for a company, year and date range,
' lets the user type the date each entry cleared the bank, and saves those dates. Load runs
' UpDtFY, which runs ChangeFY, then Generate, FillBanks and BRetrieve, each step filling what the
' next one reads. Started is the shared guard: each step clears it while it rebinds a combo or
' sets dates, so change events raised meanwhile return early; it then sets Started again and calls
' the next step itself. Option Compare Text makes the column-name comparisons here
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_Recon
    Dim Started As Boolean
    Friend m_Company, m_FY As Integer

    Private Sub Frm_Recon_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Recon_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Recon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Ledger.FillCompany(ComboBoxCompany)
        Started = True
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        ' Cleared so the SelectedIndexChanged raised while FillFY rebinds ComboBoxFY does not run
        ' ChangeFY midway.
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        ChangeFY()
    End Sub

    Sub ChangeFY()
        ' Also stops when the year combo has no selection, for example for a company with no
        ' years.
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        Started = False
        m_FY = ComboBoxFY.SelectedValue
        ' The range defaults to the whole financial year. Started is False here, so if a picker
        ' change event runs BRetrieve, it only clears the grid.
        ActiveDPNet1.DP1.Value = BOFYFY(m_FY)
        ActiveDPNet1.DP2.Value = EofyFY(m_FY)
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

    Private Sub Frm_Recon_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown runs FillBanks again once the form is on screen; with Started True it rebinds the
        ' bank list and reloads the grid.
        FillBanks()
    End Sub

    Sub Generate()
        FillBanks()
    End Sub

    Sub FillBanks()
        If Started = False Then Exit Sub
        Started = False
        With ComboBoxBank
            ' Rebinding raises no SelectionChangeCommitted, which fires only on a user's choice,
            ' so BRetrieve is called explicitly below.
            .DataSource = Frm_Ledger.GetTable("select cgp_actno,cgp_desc from glprimld where company=@company and fy=@fy and flag=29 order by cgp_desc", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
        Started = True
        BRetrieve()
    End Sub

    ''' <summary>
    ''' The bank account's entries of the period with their reconciliation (vouchers.recon = 'Y' and
    ''' recondate, the day the bank cleared it), and the balance as per books and as per bank at the
    ''' end of the period.
    ''' </summary>
    Sub BRetrieve()
        ' With no bank selected, or while a cascade step holds Started False, the grid is emptied.
        If Started = False Or ComboBoxBank.SelectedIndex < 0 Then DGV1.DataSource = Nothing : Exit Sub
        ' amttyp splits each amount into Deposit ('D') or Withdrawal ('C'). The two datediff tests
        ' keep vouchers dated from DP1 to DP2 inclusive, by whole days. With Pending ticked,
        ' @pending is 1 and only entries not marked recon 'Y' are listed; unticked, all are
        ' listed.
        Dim T As DataTable = Frm_Ledger.GetTable("select ctrlno,txndt [Date],grno [Jnl.No.],partic Particulars,payee Payee,case when amttyp='D' then amt else 0 end Deposit,case when amttyp='C' then amt else 0 end Withdrawal,recondate [Cleared On] from vouchers" & _
            " where company=@company and fy=@fy and actnum=@actnum and datediff(d,txndt,@d1) <= 0 and datediff(d,txndt,@d2) >= 0 and (@pending=0 or isnull(recon,'') <> 'Y') order by txndt,grno", _
            New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@actnum", ComboBoxBank.SelectedValue), New SqlParameter("@d1", ActiveDPNet1.DP1.Value.Date), New SqlParameter("@d2", ActiveDPNet1.DP2.Value.Date), New SqlParameter("@pending", IIf(CheckBoxPending.Checked, 1, 0)))
        DGV1.DataSource = T
        ' ctrlno is hidden but stays in the table because Save uses it to address each voucher.
        DGV1.Columns("ctrlno").Visible = False
        For Each C As DataGridViewColumn In DGV1.Columns
            ' Only the Cleared On column is editable.
            C.ReadOnly = (C.Name <> "Cleared On")
        Next
        DGV1.Columns("Date").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("Cleared On").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("Particulars").Width = 300
        ' book is the opening balance plus every voucher up to DP2, with amttyp 'C' added and
        ' others subtracted. unrec is the same sum over entries not marked reconciled or cleared
        ' after DP2. Bank balance is book minus unrec. Example: opening 1000, an uncleared deposit
        ' of 200 and a cleared withdrawal of 50 give book = 1000 + 50 - 200 = 850, unrec = -200
        ' and bank = 850 + 200 = 1050.
        Dim DR As DataRow = GetDRParams("select isnull(opgbal,0)+isnull((select sum(case when amttyp='C' then amt else -amt end) from vouchers v where v.company=g.company and v.fy=g.fy and v.actnum=g.cgp_actno and datediff(d,v.txndt,@d2) >= 0),0) book," & _
            "isnull((select sum(case when amttyp='C' then amt else -amt end) from vouchers v where v.company=g.company and v.fy=g.fy and v.actnum=g.cgp_actno and datediff(d,v.txndt,@d2) >= 0 and (isnull(v.recon,'') <> 'Y' or datediff(d,v.recondate,@d2) < 0)),0) unrec" & _
            " from glprimld g where company=@company and fy=@fy and cgp_actno=@actnum", _
            New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@actnum", ComboBoxBank.SelectedValue), New SqlParameter("@d2", ActiveDPNet1.DP2.Value.Date))
        ' When the account row is not found, the label keeps its previous text.
        If Not IsNothing(DR) Then LabelBal.Text = "Balance as per books " & Frm_Ledger.CrDr(DR("book")) & "     Balance as per bank " & Frm_Ledger.CrDr(DR("book") - DR("unrec"))
    End Sub

    Private Sub ComboBoxBank_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxBank.SelectionChangeCommitted
        BRetrieve()
    End Sub

    ''' <summary>
    ''' Changing either date reloads the list and balances for the new range.
    ''' </summary>
    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        BRetrieve()
    End Sub

    Private Sub CheckBoxPending_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxPending.CheckedChanged
        BRetrieve()
    End Sub

    Private Sub DGV1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGV1.DataError
        ' A value that cannot be stored in the Cleared On date column raises DataError; this
        ' message replaces the grid's default error dialog.
        MsgBox("Please enter a date")
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter And Not IsNothing(DGV1.CurrentCell) Then
            ' Enter is consumed so the grid does not move the cell itself. Instead the cursor goes
            ' to the next row's Cleared On cell, so dates can be typed row after row; on the last
            ' row the cell stays put.
            e.Handled = True
            If DGV1.CurrentCell.RowIndex < DGV1.Rows.Count - 1 Then DGV1.CurrentCell = DGV1.Item("Cleared On", DGV1.CurrentCell.RowIndex + 1)
        End If
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' A double-click on Cleared On is left for editing the date. Any other cell opens
        ' Frm_VCH_Edit with the journal number, date, company and year set in these globals.
        If IsNothing(DGV1.CurrentRow) Or DGV1.CurrentCell.OwningColumn.Name = "Cleared On" Then Exit Sub
        G_GRNumber = DGV1.CurrentRow.Cells("Jnl.No.").Value
        G_GrDate = FormatDate(DGV1.CurrentRow.Cells("Date").Value, "dd MMM yyyy")
        G_GRCompany = m_Company
        G_GRfy = m_FY
        Frm_VCH_Edit.Owner = Me
        Frm_VCH_Edit.ShowDialog()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If IsNothing(DGV1.DataSource) Then Exit Sub
        DGV1.EndEdit()
        ' EndCurrentEdit pushes the pending row edit from the binding into the DataTable, so
        ' GetChanges sees it.
        Me.BindingContext(DGV1.DataSource).EndCurrentEdit()
        ' GetChanges holds only the edited rows, or is Nothing when nothing was edited.
        Dim T As DataTable = CType(DGV1.DataSource, DataTable).GetChanges
        If IsNothing(T) Then Exit Sub
        Try
            For Each R As DataRow In T.Rows
                ' A filled Cleared On date marks the voucher 'Y'; an emptied one resets recon to
                ' '' and stores the null date. Each row is its own statement, so a failure stops
                ' the loop and rows already written stay saved.
                ExecuteSQLWithParams("update vouchers set recon=@recon,recondate=@recondate where ctrlno=@ctrlno", _
                    New SqlParameter("@recon", IIf(IsDBNull(R("Cleared On")), "", "Y")), New SqlParameter("@recondate", R("Cleared On")), New SqlParameter("@ctrlno", R("ctrlno")))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reloading re-reads dates and balances from the database and drops any edits that were
        ' not written.
        BRetrieve()
    End Sub
End Class
