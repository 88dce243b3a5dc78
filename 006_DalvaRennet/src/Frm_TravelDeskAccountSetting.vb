' Lets the user pick an outlet and assign a general-ledger account to each of its 23 account
' roles: six sales, five purchase, four sales-return and four purchase-return slots, service tax,
' service tax return, and cancellation charges paid and received. Load binds the outlet list to
' ComboBox1, and each selection change runs UpdateLists. UpdateLists reads that outlet's toutlet
' row, finds the fiscal year for its company, loads every picker with that year's ledger accounts
' and preselects the stored account numbers. ButtonUpdate writes all 23 choices back in one UPDATE
' and then reloads. Enter and Escape move focus forward and back through the pickers in a fixed
' order.
Imports System.Windows.Forms
Public Class Frm_TravelDeskAccountSetting
    ''' <summary>
    ''' SQL is a scratch string reused by Load, UpdateLists and ButtonUpdate, so its value is only
    ''' meaningful right after it is set. DS holds table "1", the outlet list bound to ComboBox1.
    ''' m_FY is the fiscal year used to filter the account list.
    ''' </summary>
    Private SQL As String, DS As New DataSet, m_FY As Integer
    ''' <summary>
    ''' Row view of the outlet currently selected in ComboBox1, set in UpdateLists.
    ''' </summary>
    Private DRV As DataRowView
    ''' <summary>
    ''' Company of the selected outlet; it is the only input besides the current time that decides
    ''' which fiscal year's accounts are listed.
    ''' </summary>
    Private m_Company As Integer
    ''' <summary>
    ''' The selected outlet's toutlet row, whose account-number columns seed the picker selections.
    ''' </summary>
    Private DR As DataRow
    ''' <summary>
    ''' Reloads every picker for the selected outlet and shows its saved accounts. It runs on each
    ''' selection change, after a save and from Button24. Any picker choice not yet saved is
    ''' replaced by the stored value.
    ''' </summary>
    Public Sub UpdateLists()
        ' Guards against running while ComboBox1 has no selected item, such as when the list is
        ' empty. Without it, DRV.Item would be read from Nothing.
        If IsNothing(ComboBox1.SelectedItem) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        DRV = ComboBox1.SelectedItem
        ' The outlet id from the combo row is concatenated into the query as a bare value, so it
        ' must be usable as an unquoted literal for the outlet column.
        DR = GetDR("select * from toutlet where outlet=" & DRV.Item("outlet"), 0, 1000000)
        m_Company = DRV.Item("company")
        ' The fiscal year depends on the outlet's company and the moment of the call, so the same
        ' outlet can list a different year's accounts on a later day.
        m_FY = GetFY(m_Company, Now, "")
        ' Every picker shares this one query. Accounts appear sorted by description, while
        ' cgp_actno is the value that gets stored. Changing the filter here changes which account
        ' numbers can be preselected or saved.
        SQL = "select * from glprimld where fy=" & m_FY & " order by cgp_desc"
        ' Each picker gets the same setup: 16 visible rows, the shared connection string and
        ' query, cgp_desc shown and cgp_actno as the value. GetData must run before the
        ' SelectedValue assignments below, because a value can only be selected once its row is
        ' loaded.
        With PBSale1
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBSale2
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBSale3
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBSale4
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBSale5
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBSale6
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBPurchase1
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBPurchase2
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBPurchase3
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBPurchase5
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBPurchase6
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBSR2
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBSR3
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBSR5
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBSR6
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBPR2
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBPR3
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBPR5
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBPR6
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBST
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBSTR
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBCP
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        With PBCR
            .ListItemsCount = 16
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        ' Each stored account number selects the row whose cgp_actno matches it. A stored number
        ' that is absent from this fiscal year's list has no matching row to select. Column names
        ' pair with pickers by role; for example, PBSR2 takes salesRETURN2 and PBCP takes
        ' cancellationchgspaidac.
        Me.PBSale1.LSTWords.SelectedValue = DR("sales1")
        Me.PBSale2.LSTWords.SelectedValue = DR("sales2")
        Me.PBSale3.LSTWords.SelectedValue = DR("sales3")
        Me.PBSale4.LSTWords.SelectedValue = DR("sales4")
        Me.PBSale5.LSTWords.SelectedValue = DR("sales5")
        Me.PBSale6.LSTWords.SelectedValue = DR("sales6")
        Me.PBPurchase1.LSTWords.SelectedValue = DR("purchase1")
        Me.PBPurchase2.LSTWords.SelectedValue = DR("purchase2")
        Me.PBPurchase3.LSTWords.SelectedValue = DR("purchase3")
        Me.PBPurchase5.LSTWords.SelectedValue = DR("purchase5")
        Me.PBPurchase6.LSTWords.SelectedValue = DR("purchase6")
        Me.PBSR2.LSTWords.SelectedValue = DR("salesRETURN2")
        Me.PBSR3.LSTWords.SelectedValue = DR("salesRETURN3")
        Me.PBSR5.LSTWords.SelectedValue = DR("salesRETURN5")
        Me.PBSR6.LSTWords.SelectedValue = DR("salesRETURN6")
        Me.PBPR2.LSTWords.SelectedValue = DR("PURCHASERETURN2")
        Me.PBPR3.LSTWords.SelectedValue = DR("PURCHASERETURN3")
        Me.PBPR5.LSTWords.SelectedValue = DR("PURCHASERETURN5")
        Me.PBPR6.LSTWords.SelectedValue = DR("PURCHASERETURN6")
        Me.PBST.LSTWords.SelectedValue = DR("ServicetaxAC")
        Me.PBSTR.LSTWords.SelectedValue = DR("Servicetaxreturnac")
        Me.PBCP.LSTWords.SelectedValue = DR("cancellationchgspaidac")
        Me.PBCR.LSTWords.SelectedValue = DR("cancellationchgsrecdac")
        ' Copies the description of each selected row into the picker's text box so the picker
        ' shows the current account. This must come after the SelectedValue block, or the text
        ' would reflect the previous selection.
        Me.PBSale1.TXTSelection.Text = Me.PBSale1.LSTWords.Text
        Me.PBSale2.TXTSelection.Text = Me.PBSale2.LSTWords.Text
        Me.PBSale3.TXTSelection.Text = Me.PBSale3.LSTWords.Text
        Me.PBSale4.TXTSelection.Text = Me.PBSale4.LSTWords.Text
        Me.PBSale5.TXTSelection.Text = Me.PBSale5.LSTWords.Text
        Me.PBSale6.TXTSelection.Text = Me.PBSale6.LSTWords.Text
        Me.PBPurchase1.TXTSelection.Text = Me.PBPurchase1.LSTWords.Text
        Me.PBPurchase2.TXTSelection.Text = Me.PBPurchase2.LSTWords.Text
        Me.PBPurchase3.TXTSelection.Text = Me.PBPurchase3.LSTWords.Text
        Me.PBPurchase5.TXTSelection.Text = Me.PBPurchase5.LSTWords.Text
        Me.PBPurchase6.TXTSelection.Text = Me.PBPurchase6.LSTWords.Text
        Me.PBSR2.TXTSelection.Text = Me.PBSR2.LSTWords.Text
        Me.PBSR3.TXTSelection.Text = Me.PBSR3.LSTWords.Text
        Me.PBSR5.TXTSelection.Text = Me.PBSR5.LSTWords.Text
        Me.PBSR6.TXTSelection.Text = Me.PBSR6.LSTWords.Text
        Me.PBPR2.TXTSelection.Text = Me.PBPR2.LSTWords.Text
        Me.PBPR3.TXTSelection.Text = Me.PBPR3.LSTWords.Text
        Me.PBPR5.TXTSelection.Text = Me.PBPR5.LSTWords.Text
        Me.PBPR6.TXTSelection.Text = Me.PBPR6.LSTWords.Text
        Me.PBST.TXTSelection.Text = Me.PBST.LSTWords.Text
        Me.PBSTR.TXTSelection.Text = Me.PBSTR.LSTWords.Text
        Me.PBCP.TXTSelection.Text = Me.PBCP.LSTWords.Text
        Me.PBCR.TXTSelection.Text = Me.PBCR.LSTWords.Text
        ' Restores the normal cursor only when every step above completes.
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Frm_TravelDeskAccountSetting_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This runs on every activation, not only the first, so the form is maximised again
        ' whenever it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_TravelDeskAccountSetting_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form as soon as it closes, so this instance is not shown again after
        ' closing.
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Loads all outlets into DS table "1" through the "org" connection and binds them to
    ''' ComboBox1, showing name with outlet as the value. Setting DataSource can already raise
    ''' SelectedIndexChanged, which is why UpdateLists checks for a missing selection.
    ''' </summary>
    Private Sub Frm_TravelDeskAccountSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SQL = "select * from toutlet"
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        With Me.ComboBox1
            .DataSource = DS.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        ' Asks for index 0, the first outlet, to be selected so the pickers start out filled.
        SetIndex(Me.ComboBox1, 0)
        ' Starts keyboard entry on the outlet list; Enter then leads into the picker chain.
        Me.ActiveControl = ComboBox1
    End Sub
    Private Sub ComboBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' Enter hands focus to PBSale1, the first stop in the Enter/Escape chain.
        If e.KeyCode = Keys.Enter Then Me.PBSale1.Focus()
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Every change of outlet reloads all 23 pickers from the database.
        UpdateLists()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves the current picker choices for the selected outlet. Each picker's RefreshDRV runs
    ''' first because the UPDATE text below reads DRV from every picker, and all 23 pickers must
    ''' have a row there for the statement to be built.
    ''' </summary>
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Me.PBSale1.RefreshDRV()
        Me.PBSale2.RefreshDRV()
        Me.PBSale3.RefreshDRV()
        Me.PBSale4.RefreshDRV()
        Me.PBSale5.RefreshDRV()
        Me.PBSale6.RefreshDRV()
        Me.PBPurchase1.RefreshDRV()
        Me.PBPurchase2.RefreshDRV()
        Me.PBPurchase3.RefreshDRV()
        Me.PBPurchase5.RefreshDRV()
        Me.PBPurchase6.RefreshDRV()
        Me.PBSR2.RefreshDRV()
        Me.PBSR3.RefreshDRV()
        Me.PBSR5.RefreshDRV()
        Me.PBSR6.RefreshDRV()
        Me.PBPR2.RefreshDRV()
        Me.PBPR3.RefreshDRV()
        Me.PBPR5.RefreshDRV()
        Me.PBPR6.RefreshDRV()
        Me.PBST.RefreshDRV()
        Me.PBSTR.RefreshDRV()
        Me.PBCP.RefreshDRV()
        Me.PBCR.RefreshDRV()
        ' One statement sets all 23 columns at once, each from the cgp_actno of its picker's row.
        ' For example, if PBSale1's row has cgp_actno 4010, the text contains "sales1=4010".
        ' Values are concatenated unquoted, and the WHERE clause uses ComboBox1.SelectedValue, the
        ' outlet column chosen as ValueMember in Load.
        SQL = "update toutlet set sales1=" & PBSale1.DRV.Item("cgp_actno") & ",sales2=" & PBSale2.DRV.Item("cgp_actno") & ",sales3=" & PBSale3.DRV.Item("cgp_actno") & ",sales4=" & PBSale4.DRV.Item("cgp_actno") & ",sales5=" & PBSale5.DRV.Item("cgp_actno") & ",sales6=" & PBSale6.DRV.Item("cgp_actno") & ",purchase1=" & PBPurchase1.DRV.Item("cgp_actno") & ",purchase2=" & PBPurchase2.DRV.Item("cgp_actno") & ",purchase3=" & PBPurchase3.DRV.Item("cgp_actno") & ",purchase5=" & PBPurchase5.DRV.Item("cgp_actno") & ",purchase6=" & PBPurchase6.DRV.Item("cgp_actno") & ",salesreturn2=" & PBSR2.DRV.Item("cgp_actno") & ",salesreturn3=" & PBSR3.DRV.Item("cgp_actno") & ",salesreturn5=" & PBSR5.DRV.Item("cgp_actno") & ",salesreturn6=" & PBSR6.DRV.Item("cgp_actno") & ",purchasereturn2=" & PBPR2.DRV.Item("cgp_actno") & ",purchasereturn3=" & PBPR3.DRV.Item("cgp_actno") & ",purchasereturn5=" & PBPR5.DRV.Item("cgp_actno") & ",purchasereturn6=" & PBPR6.DRV.Item("cgp_actno") & ",servicetaxac=" & PBST.DRV.Item("cgp_actno") & ",servicetaxreturnac=" & PBSTR.DRV.Item("cgp_actno") & ",cancellationchgspaidac=" & PBCP.DRV.Item("cgp_actno") & ",cancellationchgsrecdac=" & PBCR.DRV.Item("cgp_actno") & " where outlet=" & ComboBox1.SelectedValue
        ' Runs on the same "org" connection that Load used to read toutlet.
        ExecuteSQL(SQL, 0, 999999999, "org")
        ' Reloading after the write makes the pickers show what the database now holds rather than
        ' what was on screen.
        UpdateLists()
        ' The message appears once ExecuteSQL has returned.
        MsgBox("Changes Effected Successfully")
    End Sub
    ''' <summary>
    ''' Enter moves forward and Escape moves back, in pairs: Sale1, Purchase1, Sale2, Purchase2,
    ''' Sale5, Purchase5, Sale6, Purchase6, Sale3, Purchase3, Sale4, then ST. The chain continues
    ''' SR2, PR2, SR5, PR5, SR6, PR6, SR3, PR3, STR and ends at ButtonUpdate. Each Escape target is
    ''' the previous stop, so changing one link means changing its neighbour's Escape too.
    ''' </summary>
    Private Sub PBSale1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSale1.KeyDown1
        If e.KeyCode = Keys.Enter Then PBPurchase1.Focus()
        If e.KeyCode = Keys.Escape Then ComboBox1.Focus()
    End Sub
    Private Sub PBPurchase1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBPurchase1.KeyDown1
        If e.KeyCode = Keys.Enter Then PBSale2.Focus()
        If e.KeyCode = Keys.Escape Then PBSale1.Focus()
    End Sub
    Private Sub PBSale2_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSale2.KeyDown1
        If e.KeyCode = Keys.Enter Then PBPurchase2.Focus()
        If e.KeyCode = Keys.Escape Then PBPurchase1.Focus()
    End Sub
    Private Sub PBPurchase2_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBPurchase2.KeyDown1
        ' Jumps from the second pair to the fifth; pairs 3 and 4 come later in the chain, after
        ' pair 6.
        If e.KeyCode = Keys.Enter Then PBSale5.Focus()
        If e.KeyCode = Keys.Escape Then PBSale2.Focus()
    End Sub
    Private Sub PBSale5_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSale5.KeyDown1
        If e.KeyCode = Keys.Enter Then PBPurchase5.Focus()
        If e.KeyCode = Keys.Escape Then PBPurchase2.Focus()
    End Sub
    Private Sub PBPurchase5_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBPurchase5.KeyDown1
        If e.KeyCode = Keys.Enter Then PBSale6.Focus()
        If e.KeyCode = Keys.Escape Then PBSale5.Focus()
    End Sub
    Private Sub PBSale6_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSale6.KeyDown1
        If e.KeyCode = Keys.Enter Then PBPurchase6.Focus()
        If e.KeyCode = Keys.Escape Then PBPurchase5.Focus()
    End Sub
    Private Sub PBPurchase6_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBPurchase6.KeyDown1
        ' After the sixth pair the chain returns to Sale3, the stop that PBPurchase2 skipped.
        If e.KeyCode = Keys.Enter Then PBSale3.Focus()
        If e.KeyCode = Keys.Escape Then PBSale6.Focus()
    End Sub
    Private Sub PBSale3_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSale3.KeyDown1
        If e.KeyCode = Keys.Enter Then PBPurchase3.Focus()
        If e.KeyCode = Keys.Escape Then PBPurchase6.Focus()
    End Sub
    Private Sub PBSale4_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSale4.KeyDown1
        ' Sale4 has no purchase partner in the chain, so Enter goes straight to the service-tax
        ' picker.
        If e.KeyCode = Keys.Enter Then PBST.Focus()
        If e.KeyCode = Keys.Escape Then PBPurchase3.Focus()
    End Sub
    Private Sub PBPurchase3_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBPurchase3.KeyDown1
        If e.KeyCode = Keys.Enter Then PBSale4.Focus()
        If e.KeyCode = Keys.Escape Then PBSale3.Focus()
    End Sub
    Private Sub PBST_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBST.KeyDown1
        If e.KeyCode = Keys.Enter Then PBSR2.Focus()
        If e.KeyCode = Keys.Escape Then PBSale4.Focus()
    End Sub
    Private Sub PBSR2_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSR2.KeyDown1
        If e.KeyCode = Keys.Enter Then PBPR2.Focus()
        If e.KeyCode = Keys.Escape Then PBST.Focus()
    End Sub
    Private Sub PBPR2_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBPR2.KeyDown1
        ' Return pickers follow the same 2, 5, 6, 3 order as the sales and purchase pairs.
        If e.KeyCode = Keys.Enter Then PBSR5.Focus()
        If e.KeyCode = Keys.Escape Then PBSR2.Focus()
    End Sub
    Private Sub PBSR3_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSR3.KeyDown1
        If e.KeyCode = Keys.Enter Then PBPR3.Focus()
        If e.KeyCode = Keys.Escape Then PBPR6.Focus()
    End Sub
    Private Sub PBPR3_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBPR3.KeyDown1
        If e.KeyCode = Keys.Enter Then PBSTR.Focus()
        If e.KeyCode = Keys.Escape Then PBSR3.Focus()
    End Sub
    Private Sub PBSR5_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSR5.KeyDown1
        If e.KeyCode = Keys.Enter Then PBPR5.Focus()
        If e.KeyCode = Keys.Escape Then PBPR2.Focus()
    End Sub
    Private Sub PBPR5_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBPR5.KeyDown1
        If e.KeyCode = Keys.Enter Then PBSR6.Focus()
        If e.KeyCode = Keys.Escape Then PBSR5.Focus()
    End Sub
    Private Sub PBSR6_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSR6.KeyDown1
        If e.KeyCode = Keys.Enter Then PBPR6.Focus()
        If e.KeyCode = Keys.Escape Then PBPR5.Focus()
    End Sub
    Private Sub PBPR6_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBPR6.KeyDown1
        ' After PR6 the chain goes back to SR3, the stop that PBPR2 skipped.
        If e.KeyCode = Keys.Enter Then PBSR3.Focus()
        If e.KeyCode = Keys.Escape Then PBSR6.Focus()
    End Sub
    Private Sub PBSTR_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBSTR.KeyDown1
        ' The service-tax-return picker is the last stop, and Enter lands on ButtonUpdate. PBCP
        ' and PBCR have no KeyDown1 handler here, so they are not part of the chain.
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
        If e.KeyCode = Keys.Escape Then PBPR3.Focus()
    End Sub
    ''' <summary>
    ''' Re-runs this picker's query, which is the SQL set by the last UpdateLists call, and then
    ''' writes the shown description back into the list. This is the reverse of the copy at the end
    ''' of UpdateLists, so after the reload the choice is matched by description rather than by
    ''' account number.
    ''' </summary>
    Private Sub BRSales1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRSales1.Click
        With PBSale1
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    ''' <summary>
    ''' Same reload pattern for PBPurchase1. Button numbers do not follow picker order, so check the
    ''' Handles clause and the With target together.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With PBPurchase1
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        With PBSale2
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        With PBPurchase2
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        With PBSale5
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        With PBPurchase5
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        With PBSale6
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        With PBPurchase6
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    ''' <summary>
    ''' Button14 belongs to PBSale3, not to a later picker.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        With PBSale3
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        With PBPurchase3
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        With PBSale4
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    ''' <summary>
    ''' Button10 reloads the service-tax picker.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        With PBST
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        With PBSR2
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        With PBPR2
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        With PBSR5
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        With PBPR5
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        With PBSR6
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        With PBPR6
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    ''' <summary>
    ''' Button20 serves PBSR3, and Button19 and Button18 below serve PBPR3 and PBSTR.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        With PBSR3
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        With PBPR3
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        With PBSTR
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Opens Frm_GLOpen through LoadForm. Accounts created there only appear in the pickers
        ' after a reload, such as Button24 or a picker's own button.
        LoadForm(Frm_GLOpen)
    End Sub
    ''' <summary>
    ''' Button22 and Button23 reload the two cancellation-charge pickers, which are reachable here
    ''' and by mouse but not through the Enter chain.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        With PBCP
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        With PBCR
            .GetData()
            .LSTWords.Text = .TXTSelection.Text
        End With
    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' Reloads every picker from the database for the selected outlet, discarding unsaved
        ' choices.
        UpdateLists()
    End Sub
End Class
