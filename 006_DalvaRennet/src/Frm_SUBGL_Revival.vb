' Lets a user pick a company and a GL account, then undo settlements against it: one grid lists
' opposite-type vouchers already partly or fully settled, and the other lists same-type vouchers
' into which the settled amount can be put back. Ticking rows in DGV2 builds m_osamt, and
' allocating amounts in DGV1's reverseamt column builds ADJAMT, either one row at a time or by
' auto-fill. Update sends both sets of changes as a single T-SQL transaction and then reloads both
' grids through Bretrieve. The shared DataSet holds the company, cr and vou tables.
Option Compare Text
Public Class Frm_SUBGL_Revival
    Dim DS As New DataSet
    Dim SQL As String
    Dim DR As DataRow
    Dim DRV As DataRowView
    Dim started As Boolean
    ''' <summary>
    ''' Total settled amount (original minus balance) of the ticked DGV2 rows, which is the ceiling
    ''' for DGV1 allocation.
    ''' </summary>
    Dim m_osamt As Decimal
    ''' <summary>
    ''' Account's asset code, used as the voucher amttyp for DGV1; DGV2 uses the opposite type.
    ''' </summary>
    Dim mAmttyp As Char
    ''' <summary>
    ''' ADJAMT is the running total of reverseamt in DGV1, and OSDEBITBAL is the sum of DGV1
    ''' balances.
    ''' </summary>
    Dim ADJAMT, OSDEBITBAL As Decimal
    ''' <summary>
    ''' Handles a DGV1 cell click. Only column index 4 acts. A row with zero reverseamt gets min(amt
    ''' - balance, m_osamt - ADJAMT), so with m_osamt 500, a row of amt 1000 and balance 700 gets
    ''' 300, and then a row of amt 400 and balance 0 gets the remaining 200.
    ''' </summary>
    Sub BSetAdj(e)
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If e.ColumnIndex = 4 Then
            If Val(DGV1.CurrentRow.Cells("reverseamt").Value) = 0 Then
                ' Beeps once the ticked amount is fully allocated.
                If m_osamt - ADJAMT > 0 Then
                    If (Val(DGV1.CurrentRow.Cells("amt").Value) - Val(DGV1.CurrentRow.Cells("balance").Value)) > (m_osamt - ADJAMT) Then
                        DGV1.CurrentRow.Cells("reverseamt").Value = m_osamt - ADJAMT
                        ADJAMT = m_osamt
                    Else
                        DGV1.CurrentRow.Cells("reverseamt").Value = (Val(DGV1.CurrentRow.Cells("amt").Value) - Val(DGV1.CurrentRow.Cells("balance").Value))
                        ADJAMT = ADJAMT + Val(DGV1.CurrentRow.Cells("amt").Value) - Val(DGV1.CurrentRow.Cells("balance").Value)
                    End If
                Else
                    Beep()
                End If
            Else
                ' Clicking a row that already has an amount clears it, and the total is then
                ' recounted from every row instead of subtracted.
                DGV1.CurrentRow.Cells("reverseamt").Value = 0
                ADJAMT = 0
                For x As Integer = 0 To DGV1.Rows.Count - 1
                    ADJAMT = ADJAMT + Val(DGV1.Rows(x).Cells("reverseamt").Value)
                Next
            End If
        Else
            Beep()
        End If
        TBADJAMT.Text = Format(ADJAMT, "#0.00")
    End Sub
    ''' <summary>
    ''' Reloads both grids for the selected company and account and resets the allocation total and
    ''' the displayed DGV1 balance sum.
    ''' </summary>
    Sub Bretrieve()
        PbtbList1.RefreshDRV()
        mAmttyp = PbtbList1.DRV("asset")
        ' Shows the balance unsigned, with a positive value marked Cr and anything else Dr.
        TBGLBAL.Text = Format(Math.Abs(PbtbList1.DRV("balance")), "#0.00" + IIf(PbtbList1.DRV("balance") > 0, " Cr", "Dr"))
        ' Opposite-type vouchers where amt exceeds the remaining balance, meaning some of it has
        ' been settled; the settled part is what Update can restore.
        SQL = "select txndt,amt oamt,totamt_balance amt,txnno from vouchers where company=" & PBCBCompany.SelectedValue & " AND actnum=" & PbtbList1.DRV("cgp_actno") & " and amttyp='" & IIf(mAmttyp = "D", "C", "D") & "' and amt > totamt_balance order by txndt desc"
        executesqlds(DS, SQL, "cr", 10000000, 0, "org")
        ' Starts the ticked total at zero to go with the freshly loaded DGV2 list.
        m_osamt = 0
        With DGV2
            .AutoGenerateColumns = False
            .DataSource = DS.Tables("cr")
            .Columns("oamt").DataPropertyName = "oamt"
            .Columns("balancec").DataPropertyName = "amt"
            .Columns("ctxndt").DataPropertyName = "txndt"
            .Columns("ctxnno").DataPropertyName = "txnno"
        End With
        ' Same-type vouchers with settled amounts and no chlno_rtxnno value; these receive the
        ' reversed amounts.
        SQL = "SELECT * FROM VOUCHERS WHERE company=" & PBCBCompany.SelectedValue & " And actnum=" & PbtbList1.DRV("cgp_actno") & " and amttyp='" & mAmttyp & "' and amt > totamt_balance and isnull(chlno_rtxnno,0)=0order by billdate_closedate desc"
        executesqlds(DS, SQL, "vou", 10000000, 0, "org")
        With DGV1
            .AutoGenerateColumns = False
            .DataSource = DS.Tables("vou")
            .Columns("txnno").DataPropertyName = "txnno"
            .Columns("txndt").DataPropertyName = "billdate_closedate"
            .Columns("narration").DataPropertyName = "partic"
            .Columns("amt").DataPropertyName = "amt"
            .Columns("balance").DataPropertyName = "totamt_balance"
        End With
        ADJAMT = 0
        TBADJAMT.Text = Format(ADJAMT, "#0.00")
        OSDEBITBAL = 0
        For x As Integer = 0 To DGV1.Rows.Count - 1
            OSDEBITBAL = OSDEBITBAL + Val(DGV1.Rows(x).Cells("balance").Value)
        Next
        TBBalance.Text = Format(OSDEBITBAL, "#0.00")
    End Sub
    ''' <summary>
    ''' Fills the account picker for the selected company, listing only accounts with a nonblank
    ''' asset code in the financial year GetFY returns for now.
    ''' </summary>
    Sub BPBTBLIST1()
        DRV = PBCBCompany.SelectedItem
        Dim Company As Integer = DRV("company")
        With PbtbList1
            .CNSTR = CnString
            .SQL = "select  '.'+RTRIM(LTRIM(CGP_DESC)) + '.' DESC1,* from glprimld where cgp_actno in (select DISTINCT actnum from vouchers where datediff(d,billdate_closedate,getdate()-60)>=0  and totamt_balance=0) AND  asset<>'' and fy=" & GetFY(PBCBCompany.SelectedValue, Now, "") & "  order by cgp_Desc"
            ' This assignment replaces the query set just above, so this is the one GetData runs.
            .SQL = "select  '.'+RTRIM(LTRIM(CGP_DESC)) + '.' DESC1,* from glprimld where asset<>'' and fy=" & GetFY(PBCBCompany.SelectedValue, Now, "") & "  order by cgp_Desc"
            .DPMember = "Desc1"
            .VALMember = "cgp_actno"
            .GetData()
        End With
    End Sub
    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the form returns to maximized whenever it regains focus.
    ''' </summary>
    Private Sub Frm_SUBGL_Revival_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_SUBGL_Revival_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Both totals are recounted from the grids before anything is written, so the check and the
    ''' SQL rely on the grid contents, not on the running fields.
    ''' </summary>
    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Cursor = Cursors.WaitCursor
        Try
            ADJAMT = 0
            For x As Integer = 0 To DGV1.Rows.Count - 1
                ADJAMT = ADJAMT + Val(DGV1.Rows(x).Cells("reverseamt").Value)
            Next
            TBADJAMT.Text = Format(ADJAMT, "#0.00")
            m_osamt = 0
            For x As Integer = 0 To DGV2.Rows.Count - 1
                If DGV2.Rows(x).Cells("chk").Value Then m_osamt = m_osamt + (Val(DGV2.Rows(x).Cells("oamt").Value) - Val(DGV2.Rows(x).Cells("balancec").Value))
            Next
            PbtbList1.RefreshDRV()
            ' Only accounts whose onac is S require the ticked amount and the allocated amount to
            ' match exactly.
            If PbtbList1.DRV("onac") = "S" Then
                If m_osamt <> ADJAMT Then MsgBox("You have not selected equal amount of outstanding entries for the selected ON Account Balance") : Cursor = Cursors.Default : Exit Sub
            End If
            SQL = "begin transaction "
            For x As Integer = 0 To DGV2.Rows.Count - 1
                If DGV2.Rows(x).Cells("chk").Value = True Then
                    ' A ticked DGV2 voucher is restored to fully outstanding, which is why it
                    ' drops out of the list when Bretrieve reloads.
                    SQL += " update vouchers set totamt_balance=amt,billdate_closedate=null where txnno=" & DGV2.Rows(x).Cells("ctxnno").Value & " if @@error<>0 goto e_error "
                End If
            Next
            For x As Integer = 0 To DGV1.Rows.Count - 1
                If Val(DGV1.Rows(x).Cells("reverseamt").Value) <> 0 Then
                    ' Adds the allocated amount back to the voucher's balance. InvariantCulture
                    ' keeps a dot decimal separator in the SQL literal whatever the user's locale.
                    SQL += " update vouchers set totamt_balance=totamt_balance+" & Val(DGV1.Rows(x).Cells("reverseamt").Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",billdate_closedate=null where txnno=" & DGV1.Rows(x).Cells("txnno").Value & " if @@error<>0 goto e_error "
                End If
            Next
            ' The opening text is 18 characters long, so the commit and rollback tail is added
            ' only after at least one update has been appended. Any failed statement jumps to
            ' E_ERROR and rolls back the whole batch.
            If SQL.Length > 20 Then
                SQL += " commit transaction return E_ERROR: rollback transaction raiserror('''error in reversing''',16,1) return"
            End If
            ExecuteSQL(SQL, 0, 999999999, "org")
            Bretrieve()
            MsgBox("<<==-- Process Completed --==>>")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub ButtonRetrieve_Click(sender As Object, e As EventArgs) Handles ButtonRetrieve.Click
        Bretrieve()
    End Sub

    Private Sub PBCBCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PBCBCompany.SelectedIndexChanged
        ' Binding the DataSource during Load raises this event before started is set; Load then
        ' picks the first company and fills the account list itself.
        If Not started Then Exit Sub
        BPBTBLIST1()
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        BSetAdj(e)

    End Sub

    Private Sub DGV2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV2.CellContentClick
        If e.ColumnIndex = 0 Then
            m_osamt = 0
            ' Flips the tick on the clicked row and then recomputes m_osamt over every row.
            DGV2.CurrentRow.Cells("chk").Value = IIf(GiveNull(DGV2.CurrentRow.Cells("chk").Value, False, 0) = False, True, False)
            For x As Integer = 0 To DGV2.Rows.Count - 1
                If DGV2.Rows(x).Cells("chk").Value Then m_osamt = m_osamt + (Val(DGV2.Rows(x).Cells("oamt").Value) - Val(DGV2.Rows(x).Cells("balancec").Value))
            Next
            TBBal.Text = Format(m_osamt, "#0.00")
        End If
    End Sub

    Private Sub Frm_SUBGL_Revival_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PbtbList1.LSTWords = ListBox1
        executesqlds(DS, "select * from company order by company", "co", 10000000, 0, "org")
        With PBCBCompany
            .DataSource = DS.Tables("co")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        started = True
        ' The started flag is set before selecting index 0, and BPBTBLIST1 is also called directly
        ' after it.
        setindex(PBCBCompany, 0)
        BPBTBLIST1()
    End Sub

    ''' <summary>
    ''' Applies CheckBox1's state in bulk. When exactly one row is selected, every row in DGV2 takes
    ''' the box's state. Otherwise only the selected rows do.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        m_osamt = 0
        If DGV2.SelectedRows.Count = 1 Then
            DGV2.CurrentRow.Cells("chk").Value = IIf(GiveNull(DGV2.CurrentRow.Cells("chk").Value, False, 0) = False, True, False)

            For x As Integer = 0 To DGV2.Rows.Count - 1
                DGV2.Rows(x).Cells("chk").Value = CheckBox1.Checked
                If DGV2.Rows(x).Cells("chk").Value Then
                    m_osamt = m_osamt + (Val(DGV2.Rows(x).Cells("oamt").Value) - Val(DGV2.Rows(x).Cells("balancec").Value))
                End If
            Next
        Else
            For Each ROW As DataGridViewRow In DGV2.SelectedRows
                ROW.Cells("chk").Value = CheckBox1.Checked
                If ROW.Cells("chk").Value Then
                    m_osamt = m_osamt + (Val(ROW.Cells("oamt").Value) - Val(ROW.Cells("balancec").Value))
                End If
            Next
            ' The total is recounted over all rows, because rows outside the selection may still
            ' be ticked from earlier clicks.
            m_osamt = 0
            For x As Integer = 0 To DGV2.Rows.Count - 1
                If DGV2.Rows(x).Cells("chk").Value Then m_osamt = m_osamt + (Val(DGV2.Rows(x).Cells("oamt").Value) - Val(DGV2.Rows(x).Cells("balancec").Value))
            Next
        End If
        TBBal.Text = Format(m_osamt, "#0.00")
    End Sub

    ''' <summary>
    ''' Greedy allocation in grid order. Each row takes its settled amount until the remaining
    ''' m_osamt is smaller, and that row takes only the remainder. The loop stops once nothing is
    ''' left, so with 500 ticked, rows settled 300 and 400 get 300 and 200.
    ''' </summary>
    Private Sub ButtonAutoFill_Click(sender As Object, e As EventArgs) Handles ButtonAutoFill.Click
        ADJAMT = 0
        For x As Integer = 0 To DGV1.Rows.Count - 1
            DGV1.Rows(x).Cells("reverseamt").Value = 0
        Next
        For x As Integer = 0 To DGV1.Rows.Count - 1

            DGV1.Rows(x).Cells("reverseamt").Value = 0

            If m_osamt - ADJAMT > 0 Then
                If (Val(DGV1.Rows(x).Cells("amt").Value) - Val(DGV1.Rows(x).Cells("balance").Value)) > (m_osamt - ADJAMT) Then
                    DGV1.Rows(x).Cells("reverseamt").Value = m_osamt - ADJAMT
                    ADJAMT = m_osamt
                Else
                    DGV1.Rows(x).Cells("reverseamt").Value = (Val(DGV1.Rows(x).Cells("amt").Value) - Val(DGV1.Rows(x).Cells("balance").Value))
                    ADJAMT = ADJAMT + Val(DGV1.Rows(x).Cells("amt").Value) - Val(DGV1.Rows(x).Cells("balance").Value)
                End If
            End If
            If (m_osamt - ADJAMT) = 0 Then Exit For
        Next
        TBADJAMT.Text = Format(ADJAMT, "#0.00")

    End Sub

    Private Sub PbtbList1_Load(sender As Object, e As EventArgs) Handles PbtbList1.Load

    End Sub
End Class
