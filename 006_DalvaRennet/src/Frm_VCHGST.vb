' A dialog that edits purchase details on the current row of a voucher grid: G_VCHGST = 1 picks
' Frm_VCH_Edit's grid and year, and any other value picks Frm_VPost_New's. Load copies the row's
' SELLER, CASHPURCHASE, SELLERNAME, GSTIN, BILLNO, BILLDATE, TOTAMT and PERCENTAGE cells into the
' controls; OK writes them back and sets cell 4 to the percentage of the total. A cash purchase
' takes a typed seller name with SELLER 0; otherwise the seller is a glprimld account of that
' year.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_VCHGST
    Dim Grid As DataGridView

    Private Sub Frm_VCHGST_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_VCHGST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim m_FY As Integer
        If G_VCHGST = 1 Then
            Grid = Frm_VCH_Edit.Grid1 : m_FY = Frm_VCH_Edit.m_FY
        Else
            Grid = Frm_VPost_New.Grid1 : m_FY = Frm_VPost_New.m_FY
        End If
        With ComboBoxSeller
            .DataSource = Frm_Ledger.GetTable("select cgp_actno,cgp_desc from glprimld where fy=@fy order by cgp_desc", New SqlParameter("@fy", m_FY))
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
            ' Starting with no selection means a row without a seller must have one chosen before
            ' OK, unless it is marked cash.
            .SelectedIndex = -1
        End With
        With Grid.CurrentRow
            ' A SELLER of 0 or blank counts as none and leaves the combo empty.
            If Val(GiveNull(.Cells("SELLER").Value, 0, 0)) <> 0 Then ComboBoxSeller.SelectedValue = Val(.Cells("SELLER").Value)
            CheckBoxCash.Checked = (Val(GiveNull(.Cells("CASHPURCHASE").Value, 0, 0)) = 1)
            If CheckBoxCash.Checked Then TBSellerName.Text = GiveNull(.Cells("SELLERNAME").Value, "", 0).ToString.Trim
            TBGSTIN.Text = GiveNull(.Cells("GSTIN").Value, "", 0).ToString.Trim
            TBBillNo.Text = GiveNull(.Cells("BILLNO").Value, "", 0).ToString.Trim
            ' A BILLDATE that is not a date leaves the picker at its existing value.
            If IsDate(.Cells("BILLDATE").Value) Then DTPBillDate.Value = CDate(.Cells("BILLDATE").Value)
            TBTotAmt.Text = GiveNull(.Cells("TOTAMT").Value, "", 0).ToString
            TBPercent.Text = GiveNull(.Cells("PERCENTAGE").Value, "", 0).ToString
        End With
        Me.ActiveControl = ComboBoxSeller
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If CheckBoxCash.Checked = False And ComboBoxSeller.SelectedIndex < 0 Then
            MsgBox("Select the seller") : ComboBoxSeller.Focus() : Exit Sub
        End If
        With Grid.CurrentRow
            .Cells("CASHPURCHASE").Value = IIf(CheckBoxCash.Checked, 1, 0)
            ' For cash, SELLER is 0 and SELLERNAME is the typed name; otherwise SELLERNAME copies
            ' the combo's displayed account name.
            .Cells("SELLER").Value = IIf(CheckBoxCash.Checked, 0, ComboBoxSeller.SelectedValue)
            .Cells("SELLERNAME").Value = IIf(CheckBoxCash.Checked, TBSellerName.Text.Trim, ComboBoxSeller.Text.Trim)
            .Cells("GSTIN").Value = TBGSTIN.Text.Trim
            .Cells("BILLNO").Value = TBBillNo.Text.Trim
            .Cells("BILLDATE").Value = FormatDate(DTPBillDate.Value, "dd MMM yyyy")
            .Cells("TOTAMT").Value = Val(TBTotAmt.Text)
            .Cells("PERCENTAGE").Value = Val(TBPercent.Text)
            ' Cell 4 gets total × percent / 100 rounded to 2 places: 1180 at 18 gives "212.40".
            .Cells(4).Value = Format(Math.Round(Val(TBTotAmt.Text) * Val(TBPercent.Text) / 100, 2), "#0.00")
        End With
        ' Focus returns to the computed amount in column 4 of the same row.
        Grid.CurrentCell = Grid.Item(4, Grid.CurrentRow.Index)
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

    Private Sub CheckBoxCash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCash.CheckedChanged
        ' Only one of the two seller inputs is enabled at a time; this also runs when Load ticks
        ' the box for a cash row.
        ComboBoxSeller.Enabled = Not CheckBoxCash.Checked
        TBSellerName.Enabled = CheckBoxCash.Checked
    End Sub

    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxCash.KeyDown, ComboBoxSeller.KeyDown, TBSellerName.KeyDown, TBGSTIN.KeyDown, TBBillNo.KeyDown, DTPBillDate.KeyDown, TBTotAmt.KeyDown, TBPercent.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sender Is TBPercent Then ButtonOK.Focus() Else Me.SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
