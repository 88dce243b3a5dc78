' Handles the voucher-posting form's selectors, buttons and grid routing: voucher type, company
' and financial year drive what Grid1 shows and where the cursor lands. Changing the company
' rebinds ComboBoxFY, sets m_FY and refreshes through FillLV. Changing the financial year clamps
' DateTimePicker1 to that year and reinitialises the grid. The shared Initializing and
' Initializing1 flags mute handlers while code changes selections itself, so any code that sets
' Initializing1 must clear it afterwards. Option Compare Text makes literal tests such as "Credit"
' or "D" case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_VPost_New
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Company number taken from the selected ComboBoxCompany row; used to query finyear and to
    ''' look up the current year through GetFY.
    ''' </summary>
    Friend m_Company%
    ''' <summary>
    ''' Grid column the cursor is moved to: 0 when the CRDR column is shown (type index 2),
    ''' otherwise 1.
    ''' </summary>
    Private SCOL%

    ''' <summary>
    ''' Only acts when the cursor is in column 3, and the first matching branch wins. Errors are
    ''' suppressed, so a missing or null cell value does not raise. When no dialog applies and opt
    ''' is 1, the cursor moves to column 4 of the same row.
    ''' </summary>
    Sub GetPayee(opt%)
        On Error Resume Next
        If Not Grid1.CurrentCell Is Nothing Then
            If Grid1.CurrentCell.ColumnIndex = 3 Then
                ' Opens bill-to-bill matching for an asset "D" row on the credit side or an asset
                ' "C" row on the debit side, but only while the "already" cell is empty.
                If ((GiveNull(Grid1.CurrentRow.Cells("asset").Value, "", 0) = "D" And GiveNull(Grid1.CurrentRow.Cells("crdr").Value, "", 0) = "Credit") _
                Or (GiveNull(Grid1.CurrentRow.Cells("asset").Value, "", 0) = "C" And GiveNull(Grid1.CurrentRow.Cells("crdr").Value, "", 0) = "Debit")) And GiveNull(Grid1.CurrentRow.Cells("already").Value, "", 0) = "" Then
                    Frm_Bill2BillNew.ShowDialog()
                ElseIf Grid1.CurrentRow.Cells("flag").Value = 29 And (ComboBoxType.SelectedIndex = 1 Or ComboBoxType.SelectedIndex = 2 And Grid1.CurrentRow.Cells("crdr").Value = "Credit") Then
                    ' The value 4 is set before the dialog opens.
                    G_VPDateForm = 4
                    Frm_VPayee.ShowDialog()
                ElseIf Grid1.CurrentRow.Cells("cgp_actno").Value >= 105 And Grid1.CurrentRow.Cells("cgp_actno").Value <= 110 _
                And (ComboBoxType.SelectedIndex = 0 Or Grid1.CurrentRow.Cells("crdr").Value = "Debit") Then
                    ' Accounts 105 to 110 pass their number as G_CallerID; e.g. account 107 in
                    ' type 0 opens Frm_VCHGST, and it also opens on any Debit row whatever the
                    ' type.
                    G_CallerID = CInt(Grid1.CurrentRow.Cells("cgp_actno").Value)
                    G_VCHGST = 0
                    Frm_VCHGST.ShowDialog()
                ElseIf Grid1.CurrentRow.Cells("cgp_actno").Value = 104 And (ComboBoxType.SelectedIndex = 1 Or Grid1.CurrentRow.Cells("crdr").Value = "Credit") Then
                    ' Account 104 on a type-1 voucher or a Credit row opens the TDS dialog with
                    ' G_VCHGST reset.
                    G_VCHGST = 0
                    Frm_VCHTDS.ShowDialog()
                ElseIf Grid1.CurrentRow.Cells("cgp_actno").Value = 111 And (ComboBoxType.SelectedIndex = 1 Or Grid1.CurrentRow.Cells("crdr").Value = "Debit") Then
                    ' Account 111 uses the same TDS dialog, but on type 1 or a Debit row.
                    G_VCHGST = 0
                    Frm_VCHTDS.ShowDialog()
                Else
                    If opt = 1 Then Grid1.CurrentCell = Grid1(Grid1.CurrentCell.ColumnIndex + 1, Grid1.CurrentCell.RowIndex)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Colours the form and DGV1 by voucher type, shows CRDR only for type 2, and moves the cursor
    ''' to SCOL.
    ''' </summary>
    Private Sub ComboBoxType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxType.SelectedIndexChanged
        Select Case ComboBoxType.SelectedIndex
            Case 0
                Me.BackColor = Color.Khaki
            Case 1
                Me.BackColor = Color.YellowGreen
            Case 2
                Me.BackColor = Color.Moccasin
        End Select
        DGV1.BackgroundColor = Me.BackColor
        DGV1.RowsDefaultCellStyle.BackColor = Me.BackColor
        If ComboBoxType.SelectedIndex = 2 Then
            SCOL = 0
            Grid1.Columns.Item("CRDR").Visible = True
        Else
            SCOL = 1
            Grid1.Columns.Item("CRDR").Visible = False
        End If
        ' Keeps the current row when there is one; otherwise row 0 is used, which needs the grid
        ' to hold at least one row.
        If Not IsNothing(Grid1.CurrentCell) Then
            Grid1.CurrentCell = Grid1(SCOL, Grid1.CurrentCell.RowIndex)
        Else
            Grid1.CurrentCell = Grid1(SCOL, 0)
        End If
        Grid1.Focus()
        ' The flags are checked only after the visual changes, so colours and columns still update
        ' during loads; only the SetCatelog call is skipped.
        If Initializing = True Then Exit Sub
        If Initializing1 = True Then Exit Sub
        SetCatelog(Me, 3, ComboBoxType.SelectedIndex, "NIL")
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim TDS As New DataSet
        Dim J%
        ' Formatting and converting back drops the time part of the picked date.
        Dim DT As Date = Format(DateTimePicker2.Value, "dd MMM yyyy")
        ' Set before forcing type 2, so that change skips SetCatelog; it is cleared once the rows
        ' are loaded.
        Initializing1 = True
        Grid1.Rows.Clear()
        ComboBoxType.SelectedIndex = 2
        LabelWait.Visible = True
        Application.DoEvents()
        ' When checked, the stored balance column is used; otherwise the balance is computed as at
        ' DT by getbalancefast, wrapped in a subquery so the nonzero filter applies to the
        ' computed value.
        If CheckBoxPLTRFR.Checked = True Then
            ExecuteSQLDs(TDS, "select ctrlno,COMPANY,FY,CGP_ACTNO,CGP_DESC,ADD1,ADD2,CITY,PHONE,FLAG,GRP,BALANCE,OPGBAL,LTXNDT,TXNNO,TDNO,ASSET,ONAC,NEXTYEARAC,NEXTYEARFY,DEBIT1,CREDIT1,DEBIT2,CREDIT2,DEBIT3,CREDIT3,DEBIT4,CREDIT4,DEBIT5,CREDIT5,DEBIT6,CREDIT6,DEBIT7,CREDIT7,DEBIT8,CREDIT8,DEBIT9,CREDIT9,DEBIT10,CREDIT10,DEBIT11,CREDIT11,DEBIT12,CREDIT12,Deletable,subgrp,PERMIT,AllowCredit,email,status,gstin from glprimld where grp=7 and balance <> 0 and fy=" & m_FY & " order by balance", "gl", 10000000, 0, "org")
        Else
            ExecuteSQLDs(TDS, "select * from (select ctrlno,COMPANY,FY,CGP_ACTNO,CGP_DESC,ADD1,ADD2,CITY,PHONE,FLAG,GRP,dbo.getbalancefast(cgp_actno,'" & Format(DT, "dd MMM yyyy") & "'," & m_FY & ") BALANCE,OPGBAL,LTXNDT,TXNNO,TDNO,ASSET,ONAC,NEXTYEARAC,NEXTYEARFY,DEBIT1,CREDIT1,DEBIT2,CREDIT2,DEBIT3,CREDIT3,DEBIT4,CREDIT4,DEBIT5,CREDIT5,DEBIT6,CREDIT6,DEBIT7,CREDIT7,DEBIT8,CREDIT8,DEBIT9,CREDIT9,DEBIT10,CREDIT10,DEBIT11,CREDIT11,DEBIT12,CREDIT12,Deletable,subgrp,PERMIT,AllowCredit,email,status,gstin from glprimld where grp=7 and fy=" & m_FY & ") a where balance <> 0 order by balance", "gl", 10000000, 0, "org")
        End If
        ' A row is added before the loop and after each filled one, so the grid always ends with
        ' one blank row.
        J = Grid1.Rows.Add
        For T As Integer = 0 To TDS.Tables("gl").Rows.Count() - 1
            ' A positive balance becomes Debit and a negative one Credit; e.g. a balance of -2500
            ' gives Credit with amount 2500. Zero balances were already excluded by the query.
            If TDS.Tables("gl").Rows(T)("balance") > 0 Then Grid1.Item(0, J).Value = "Debit" Else Grid1.Item(0, J).Value = "Credit"
            Grid1.Rows.Item(J).Cells("actname").Value = TDS.Tables("gl").Rows(T)("cgp_desc")
            Grid1.Rows.Item(J).Cells("cgp_actno").Value = TDS.Tables("gl").Rows(T)("cgp_actno")
            Grid1.Rows.Item(J).Cells("tdno").Value = TDS.Tables("gl").Rows(T)("tdno")
            Grid1.Rows.Item(J).Cells("asset").Value = TDS.Tables("gl").Rows(T)("asset")
            Grid1.Rows.Item(J).Cells("onac").Value = TDS.Tables("gl").Rows(T)("onac")
            Grid1.Rows.Item(J).Cells("balance").Value = TDS.Tables("gl").Rows(T)("balance")
            Grid1.Rows.Item(J).Cells("flag").Value = TDS.Tables("gl").Rows(T)("flag")
            Grid1.Rows.Item(J).Cells("narration").Value = "Balance Transferred on Year Closing"
            Grid1.Rows.Item(J).Cells("amount").Value = Math.Abs(TDS.Tables("gl").Rows(T)("balance"))
            J = Grid1.Rows.Add
        Next T
        LabelWait.Visible = False
        ' The cursor lands on the trailing blank row.
        Grid1.CurrentCell = Grid1(0, J)
        Initializing1 = False
        Grid1.Focus()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        FillLV()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Frm_GLOpen.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        LoadForm(Frm_GLOpen)
    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Pre_Vou is saved and restored around the save, so the save cannot change it.
        Pre_Vou1 = Pre_Vou
        SaveCurrentPosting()
        Pre_Vou = Pre_Vou1
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Same preservation of Pre_Vou around loading and repeating an old voucher.
        Pre_Vou1 = Pre_Vou
        GetOldVouchers(0)
        RepeatEntry()
        Pre_Vou = Pre_Vou1
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Toggles the search panel and focuses the search box when it is shown.
        GroupBox1.Visible = Not GroupBox1.Visible
        If GroupBox1.Visible = True Then TBSearch.Focus()
    End Sub

    Private Sub TBSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBSearch.KeyDown
        ' Enter runs the same lookup as Button6.
        If e.KeyCode = Keys.Enter Then GetWebData()
    End Sub

    Private Sub TBSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBSearch.TextChanged
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If Initializing = True Then Exit Sub
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")
        DRV = CType(ComboBoxCompany.SelectedItem, DataRowView)
        m_Company = CInt(DRV("company"))
        ' Keeps ComboBoxFY events raised by the rebinding below from running their own refresh;
        ' this handler sets m_FY and calls FillLV itself.
        Initializing1 = True
        Using CN As New SqlClient.SqlConnection(CnString)
            CN.Open()
            Dim DA34 As New SqlClient.SqlDataAdapter("select *,description as fyname from finyear where company = " & m_Company & " order by fy desc", CN)
            ' Empties the existing fy table so the new company's years are not added to the
            ' previous company's rows.
            If DS.Tables.Contains("fy") = True Then DS.Tables("fy").Clear()
            DA34.Fill(DS, "FY")
            ComboBoxFY.DataSource = DS.Tables("fy")
            ComboBoxFY.DisplayMember = "fyname"
            ComboBoxFY.ValueMember = "fy"
            ComboBoxFY.SelectedValue = GetFY(m_Company, Now, "")
            DRV = CType(ComboBoxFY.SelectedItem, DataRowView)
            m_FY = CInt(DRV("fy"))
            FillLV()
            ' DateTimePicker1 is reset to today only when the chosen year is the current one.
            If m_FY = GetFY(m_Company, Now, "") Then
                DateTimePicker1.Value = Today
            End If
            CN.Close()
        End Using
        Initializing1 = False
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        If Initializing = True Then Exit Sub
        If Initializing1 = True Then Exit Sub
        SetCatelog(Me, 2, ComboBoxFY.SelectedIndex, "NIL")

        DRV = CType(ComboBoxFY.SelectedItem, DataRowView)
        m_FY = CInt(DRV("fy"))
        FillLV()
        If m_FY = GetFY(m_Company, Now, "") Then
            ' The range is widened first, so setting Value outside the old bounds does not throw
            ' before the new bounds are applied.
            DateTimePicker1.MinDate = #1/1/1980#
            DateTimePicker1.MaxDate = #1/1/2100#
            ' Uses today if it falls inside the company's year, otherwise the year's first day.
            If ChkDate(Today(), m_Company, m_FY) Then DateTimePicker1.Value = Today() Else DateTimePicker1.Value = BOFYFY(m_FY)
            DateTimePicker1.MinDate = BOFYFY(m_FY)
            DateTimePicker1.MaxDate = EofyFY(m_FY)
        End If
        ' Unlike the company handler, a year change also reinitialises the grid.
        InitGrid()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        InitGrid()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GetWebData()
    End Sub

    Private Sub DGV2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV2.DoubleClick
        ' A double-click on DGV2 calls PostChq.
        PostChq()
    End Sub
    Private Sub TB_MVCHNO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TB_MVCHNO.KeyDown
        ' Enter on the voucher-number box moves focus to the save button.
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub
    Private Sub TB_MVCHNO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_MVCHNO.TextChanged
    End Sub

End Class
