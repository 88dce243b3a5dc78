' Sets up the store purchase form and drives its header fields. Load fills the outlet and store
' lists from the database, then calls FillItems, which reloads the item picker and suppliers for
' the chosen store and date. Enter and Escape handlers move focus forward and back through store,
' date, payment type, tax option, invoice, grid, other charges, discount and outlet. The grid's
' contents can be saved to a per-store text file and loaded back, after which footer totals are
' recomputed.
Option Compare Text
Imports System.IO

Partial Public Class Frm_StorePurchase

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_StorePurchase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PBList1.Bounds = New Rectangle(16, 230, 254, 21)
        PBList1.LSTWords = ListBox1
        PBList1.SHLSTBOX = False
        PBList1.ListItemsCount = COLIGSTAMT
        ListBox1.Visible = False
        ExecuteSQLDs(DS, "select code,name from outlet order by name", "outlet", 10000000, 0, "org")
        ComboBoxOutlet.DataSource = DS.Tables("outlet")
        ComboBoxOutlet.DisplayMember = "name"
        ComboBoxOutlet.ValueMember = "code"
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        ComboBoxStores.DataSource = DS.Tables("store")
        ComboBoxStores.DisplayMember = "storename"
        ComboBoxStores.ValueMember = "storeno"
        FillItems()
        Me.ActiveControl = ComboBoxStores
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' FillItems reads the store's company and uses it with the picker date, so changing the store
    ''' also changes which suppliers are listed.
    ''' </summary>
    Private Sub ComboBoxStores_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStores.SelectedIndexChanged
        FillItems()
    End Sub

    Private Sub ComboBoxStores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxStores.KeyDown
        If e.KeyCode = Keys.Enter Then DateTimePicker1.Focus()
    End Sub

    ''' <summary>
    ''' Enter goes to whichever payment button is checked, so focus lands on the current choice
    ''' rather than a fixed control.
    ''' </summary>
    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If RBCash.Checked Then RBCash.Focus() Else RBCredit.Focus()
        End If
        If e.KeyCode = Keys.Escape Then ComboBoxStores.Focus()
    End Sub

    ''' <summary>
    ''' One handler serves both buttons: cash enables GroupBox2 and GroupBox5, and credit enables
    ''' the supplier list.
    ''' </summary>
    Private Sub RBCash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBCash.CheckedChanged, RBCredit.CheckedChanged
        GroupBox2.Enabled = RBCash.Checked
        GroupBox5.Enabled = RBCash.Checked
        ComboBoxSuppliers.Enabled = RBCredit.Checked
    End Sub

    Private Sub RBCash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RBCash.KeyDown, RBCredit.KeyDown
        If e.KeyCode = Keys.Enter Then
            If RBCash.Checked Then
                If RBCashInHand.Checked Then RBCashInHand.Focus() Else RBPEttyCash.Focus()
            Else
                ComboBoxSuppliers.Focus()
            End If
        End If
        If e.KeyCode = Keys.Escape Then DateTimePicker1.Focus()
    End Sub

    Private Sub RBCashInHand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RBCashInHand.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBoxCalculateTax.Focus()
        If e.KeyCode = Keys.Escape Then RBCash.Focus()
    End Sub

    Private Sub ComboBoxSuppliers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxSuppliers.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBoxCalculateTax.Focus()
        If e.KeyCode = Keys.Escape Then RBCredit.Focus()
    End Sub

    Private Sub CheckBoxCalculateTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxCalculateTax.KeyDown
        If e.KeyCode = Keys.Enter Then TBInvoice.Focus()
        If e.KeyCode = Keys.Escape Then
            If RBCash.Checked Then RBCash.Focus() Else ComboBoxSuppliers.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter starts item entry on column 0 of the grid's new row; Escape in the grid's key handler
    ''' brings focus back here.
    ''' </summary>
    Private Sub TBInvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBInvoice.KeyDown
        If e.KeyCode = Keys.Enter Then
            Grid1.CurrentCell = Grid1(0, Grid1.NewRowIndex)
            Grid1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then CheckBoxCalculateTax.Focus()
    End Sub

    ''' <summary>
    ''' Focus arrives here from the grid's Insert key, so Escape returns to the grid.
    ''' </summary>
    Private Sub TBOTherCharges_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBOTherCharges.KeyDown
        If e.KeyCode = Keys.Enter Then TBDiscount.Focus()
        If e.KeyCode = Keys.Escape Then Grid1.Focus()
    End Sub

    ''' <summary>
    ''' PuTTotal adds this field into the total amount, so every keystroke refreshes the footer.
    ''' </summary>
    Private Sub TBOTherCharges_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBOTherCharges.TextChanged
        PuTTotal()
    End Sub

    Private Sub TBOTherCharges_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBOTherCharges.GotFocus
        TBOTherCharges.SelectAll()
    End Sub

    ''' <summary>
    ''' The outlet list only matters for an immediate issue, and IssueImmediate reads its selected
    ''' value.
    ''' </summary>
    Private Sub CheckBoxImmediateIssue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxImmediateIssue.CheckedChanged
        ComboBoxOutlet.Visible = CheckBoxImmediateIssue.Checked
    End Sub

    Private Sub ComboBoxOutlet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxOutlet.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
        If e.KeyCode = Keys.Escape Then TBDiscount.Focus()
    End Sub

    ''' <summary>
    ''' Cyan marks the focused control among these buttons and the checkbox; LostFocus resets it to
    ''' transparent.
    ''' </summary>
    Private Sub Field_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCalculateTax.GotFocus, RBCash.GotFocus, RBCredit.GotFocus, RBCashInHand.GotFocus, RBPEttyCash.GotFocus
        sender.BackColor = Color.Cyan
    End Sub

    Private Sub Field_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCalculateTax.LostFocus, RBCash.LostFocus, RBCredit.LostFocus, RBCashInHand.LostFocus, RBPEttyCash.LostFocus
        sender.BackColor = Color.Transparent
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Only Yes continues; No and Cancel leave any existing file untouched.
        If MsgBox("Are you sure to save the entries in this form?" & Chr(13) & "Please note : The previous entries stored, if any, will be deleted", MsgBoxStyle.Critical + MsgBoxStyle.YesNoCancel, "WARNING") <> MsgBoxResult.Yes Then Exit Sub
        ' The name joins "SP", the trimmed database name and the selected store value, so each
        ' store has its own file, and StreamWriter overwrites it.
        Using W As New StreamWriter(Path.Combine(Application.StartupPath, "SP" & DataBaseName.Trim & ComboBoxStores.SelectedValue & ".txt"))
            For X As Integer = 0 To Grid1.Rows.Count - 1
                ' The grid's empty new row is not saved.
                If Grid1.Rows(X).IsNewRow Then Continue For
                For Y As Integer = 0 To Grid1.Columns.Count - 1
                    ' Each cell is trimmed and followed by "^", so a row of 30 columns becomes one
                    ' line ending in a trailing "^".
                    W.Write(Givenothing(Grid1.Item(Y, X).Value, "").ToString.Trim & "^")
                Next
                W.WriteLine()
            Next
        End Using
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim F As String = Path.Combine(Application.StartupPath, "SP" & DataBaseName.Trim & ComboBoxStores.SelectedValue & ".txt")
        ' With no saved file for this store, the grid is left as it is.
        If Not File.Exists(F) Then Exit Sub
        Grid1.Rows.Clear()
        For Each sLine As String In File.ReadAllLines(F)
            Dim arr() As String = sLine.Split("^"c)
            Dim R As Integer = Grid1.Rows.Add()
            ' The upper bound drops the empty piece after the trailing "^": 30 columns split into
            ' 31 pieces, upper bound 30, so Y runs 0 to 29.
            For Y As Integer = 0 To Math.Min(arr.GetUpperBound(0) - 1, Grid1.Columns.Count - 1)
                ' Empty pieces leave the cell unset; other values are stored as text.
                If arr(Y) <> "" Then Grid1.Item(Y, R).Value = arr(Y)
            Next
        Next
        ' Values set here bypass TBTextChanged, so totals are rebuilt from the loaded rows.
        PuTTotal()
    End Sub
End Class
