' Lets the user pick a company and a ledger account, then lists that account's open vouchers on
' its own side in DGV1 and open vouchers on the opposite side in DGV2. Ticking DGV2 rows sets
' m_osamt, the amount available. Reverse amounts entered in DGV1 by click, edit or auto-fill build
' up ADJAMT, capped by m_osamt. Update sends one transactional SQL batch that lowers
' totamt_balance on both sides, stamps the close date, then reloads. Option Compare Text makes
' string tests such as mAmttyp = "D" ignore case.
Option Compare Text

Public Class Frm_SUBGL_Reversal
    Dim DS As New DataSet
    Dim SQL As String
    Dim DR As DataRow
    ''' <summary>
    ''' Stays False until Load has bound the company list, so index changes raised during binding
    ''' don't load accounts early.
    ''' </summary>
    Dim started As Boolean
    ''' <summary>
    ''' Sum of balancec over ticked DGV2 rows. DGV2 clicks, CheckBox1 and Update recompute it, and
    ''' Bretrieve resets it; it caps every reverse amount in DGV1.
    ''' </summary>
    Dim m_osamt As Decimal
    ''' <summary>
    ''' The selected account's asset column; it decides which voucher side goes in DGV1 and which in
    ''' DGV2.
    ''' </summary>
    Dim mAmttyp As Char
    ''' <summary>
    ''' ADJAMT is the running sum of DGV1's reverseamt cells, and OSDEBITBAL is the total of DGV1's
    ''' balance column after a load.
    ''' </summary>
    Dim ADJAMT, OSDEBITBAL As Decimal
    ''' <summary>
    ''' Reloads both grids for the selected account and clears the totals. It does nothing if no
    ''' account is selected.
    ''' </summary>
    Public Sub Bretrieve()
        PbtbList1.RefreshDRV()
        If IsNothing(PbtbList1.DRV) Then
            Exit Sub
        End If

        mAmttyp = PbtbList1.DRV("asset")

        ' The sign picks the suffix and the amount is shown unsigned: 1200 gives "1200.00 Cr", and
        ' -75 or 0 gives "75.00Dr" or "0.00Dr".
        TBGLBAL.Text = Format(Math.Abs(PbtbList1.DRV("balance")), "#0.00" + _
                  IIf(PbtbList1.DRV("balance") > 0, " Cr", "Dr"))


        ' Opposite side: type D reads C vouchers and any other type reads D. Only nonzero balances
        ' are read, oldest first.
        SQL = "select txndt,totamt_balance amt,txnno from vouchers where company=" & _
            NumLiteral(PBCBCompany.SelectedValue) & " AND actnum=" & NumLiteral(PbtbList1.DRV("cgp_actno")) & _
            " and amttyp='" & IIf(mAmttyp = "D", "C", "D") & "' and totamt_balance<>0 " & _
            "order by txndt "

        ExecuteSQLDs(DS, SQL, "cr", 10000000, 0, "org")

        ' Cleared so earlier ticks don't carry over into the reloaded lists.
        m_osamt = 0

        With DGV2
            .AutoGenerateColumns = False
            .DataSource = DS.Tables("cr")
            .Columns("balancec").DataPropertyName = "amt"
            .Columns("ctxndt").DataPropertyName = "txndt"
            .Columns("ctxnno").DataPropertyName = "txnno"

        End With
        ' Same account and same side as the account type, open vouchers only, oldest first, so
        ' auto-fill consumes the oldest first.
        SQL = "SELECT * FROM VOUCHERS WHERE " & _
              "company=" & NumLiteral(PBCBCompany.SelectedValue) & " And actnum=" & NumLiteral(PbtbList1.DRV("cgp_actno")) & " and amttyp='" & mAmttyp.ToString().Replace("'", "''") & "' and totamt_balance<>0 order by txndt"


        ExecuteSQLDs(DS, SQL, "vou", 10000000, 0, "org")
        With DGV1
            .AutoGenerateColumns = False
            .DataSource = DS.Tables("vou")

            .Columns("txnno").DataPropertyName = "txnno"

            .Columns("txndt").DataPropertyName = "txndt"
            .Columns("narration").DataPropertyName = "partic"
            .Columns("amt").DataPropertyName = "amt"
            .Columns("balance").DataPropertyName = "totamt_balance"
            ' Left unbound so it only holds the amount the user enters for reversal.
            .Columns("reverseamt").DataPropertyName = ""
            .Columns("billdate_closedate").DataPropertyName = "billdate_closedate"

        End With
        DGV1.Columns("amt").DefaultCellStyle.Format = "#0.00"
        ADJAMT = 0
        TBADJAMT.Text = Format(ADJAMT, "#0.00")
        OSDEBITBAL = 0
        ' Val turns empty or non-numeric cells into 0, so such rows add nothing.
        For I = 0 To DGV1.Rows.Count - 1
            OSDEBITBAL += Val(DGV1.Rows(I).Cells("balance").Value)
        Next
        TBBalance.Text = Format(OSDEBITBAL, "#0.00")

    End Sub

    ''' <summary>
    ''' Converts with the invariant culture, so the SQL always gets a dot as decimal separator and
    ''' only numeric text. A value that can't be converted raises an exception instead of reaching
    ''' the statement.
    ''' </summary>
    Private Function NumLiteral(ByVal v As Object) As String
        Return Convert.ToDecimal(v, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_SUBGL_Reversal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_SUBGL_Reversal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' In age-wise mode only G_Company is offered. Otherwise all companies are listed by code.
    ''' </summary>
    Private Sub Frm_SUBGL_Reversal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PbtbList1.LSTWords = ListBox1
        If G_AgeWise = False Then
            ExecuteSQLDs(DS, "select * from company order by company", "co", 10000000, 0, "org")
        Else
            ExecuteSQLDs(DS, "select * from company WHERE COMPANY=" & G_Company, "co", 10000000, 0, "org")
        End If
        With PBCBCompany
            .DataSource = DS.Tables("co")

            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        started = True
        SetIndex(PBCBCompany, 0)

        BPBTBLIST1()
    End Sub
    ''' <summary>
    ''' Fills the account picker. DESC1 wraps the trimmed description in dots for display. Normal
    ''' mode lists accounts with a non-empty asset type for the selected company's current fiscal
    ''' year. Age-wise mode shows only G_CGP_ACTNO in G_FY.
    ''' </summary>
    Sub BPBTBLIST1()
        With PbtbList1
            .CNSTR = CnString
            If G_AgeWise = False Then
                .SQL = "select  '.'+RTRIM(LTRIM(CGP_DESC)) + '.' DESC1,* from glprimld where asset<>''" & _
                                                  " and fy=" & GetFY(PBCBCompany.SelectedValue, Now, "") & "  order by cgp_Desc"
            Else
                .SQL = "select  '.'+RTRIM(LTRIM(CGP_DESC)) + '.' DESC1,* from glprimld where cgp_actno=" & G_CGP_ACTNO & " and fy=" & G_FY & " order by cgp_Desc"
            End If
            .CNSTR = CnString
            .DPMember = "Desc1"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        If G_AgeWise = 1 Then Bretrieve()
    End Sub

    Private Sub PBCBCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBCBCompany.SelectedIndexChanged
        If started = False Then Exit Sub
        BPBTBLIST1()
    End Sub

    Private Sub ButtonRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRetrieve.Click

        Bretrieve()
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        BSetAdj(e)
    End Sub
    ''' <summary>
    ''' Clicking column 4 toggles a row's reverse amount. An empty row gets the smaller of its
    ''' balance and what remains of m_osamt, and it beeps when nothing remains. A filled row is
    ''' cleared and ADJAMT is re-summed. Example: m_osamt 300, ADJAMT 250, balance 80 gives
    ''' reverseamt 50 and ADJAMT 300.
    ''' </summary>
    Sub BSetAdj(ByVal e As Object)
        If IsNothing(DGV1.CurrentRow) Then Exit Sub

        If e.ColumnIndex = 4 Then
            If Val(DGV1.CurrentRow.Cells("reverseamt").Value) = 0 Then
                If IsNothing(DGV1.CurrentRow.Cells("balance").Value) = True Then Exit Sub

                If m_osamt - ADJAMT > 0 Then
                    If Val(DGV1.CurrentRow.Cells("balance").Value) > m_osamt - ADJAMT Then
                        DGV1.CurrentRow.Cells("reverseamt").Value = m_osamt - ADJAMT
                        ADJAMT = m_osamt

                    Else
                        DGV1.CurrentRow.Cells("reverseamt").Value = DGV1.CurrentRow.Cells("balance").Value
                        ADJAMT = ADJAMT + DGV1.CurrentRow.Cells("reverseamt").Value
                    End If
                Else
                    Beep()
                End If
            Else
                ' The total is rebuilt from every row instead of subtracting the old cell value.
                DGV1.CurrentRow.Cells("reverseamt").Value = 0
                ADJAMT = 0
                For I = 0 To DGV1.Rows.Count - 1
                    ADJAMT += Val(DGV1.Rows(I).Cells("reverseamt").Value)
                Next

            End If
        Else
            Beep()
        End If

        TBADJAMT.Text = Format(ADJAMT, "#0.00")
    End Sub


    ''' <summary>
    ''' After an edit in column 5, the typed amount is capped first by the row's balance and then by
    ''' what the other rows leave of m_osamt. Example: m_osamt 500, others 350, balance 200, typed
    ''' 300 gives 200, then 150.
    ''' </summary>
    Private Sub DGV1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        If e.ColumnIndex = 5 AndAlso Val(DGV1.CurrentRow.Cells(5).Value) <> 0 Then
            ADJAMT = 0
            For I = 0 To DGV1.Rows.Count - 1
                If I <> DGV1.CurrentRow.Index Then
                    ADJAMT += Val(DGV1.Rows(I).Cells("reverseamt").Value)
                End If
            Next
            If m_osamt - ADJAMT = 0 Then
                DGV1.CurrentRow.Cells("reverseamt").Value = 0
                ADJAMT += Val(DGV1.CurrentRow.Cells("reverseamt").Value)
                Beep()

            Else
                If Val(DGV1.CurrentRow.Cells("reverseamt").Value) > DGV1.CurrentRow.Cells("balance").Value Then
                    DGV1.CurrentRow.Cells("reverseamt").Value = DGV1.CurrentRow.Cells("balance").Value
                    Beep()

                End If
                If Val(DGV1.CurrentRow.Cells("reverseamt").Value) > m_osamt - ADJAMT Then
                    DGV1.CurrentRow.Cells("reverseamt").Value = m_osamt - ADJAMT
                    ADJAMT += Val(DGV1.CurrentRow.Cells("reverseamt").Value)

                End If

            End If
        End If
        ' The ADJAMT changes above are overwritten here. The shown total always comes from a full
        ' re-sum of all rows.
        ADJAMT = 0
        For I = 0 To DGV1.Rows.Count - 1
            ADJAMT += Val(DGV1.Rows(I).Cells("reverseamt").Value)
        Next
        TBADJAMT.Text = Format(ADJAMT, "#0.00")
    End Sub

    ''' <summary>
    ''' Fills reverse amounts top-down, so the oldest first, until m_osamt is used up, then zeroes
    ''' the remaining rows. Example: m_osamt 250 and balances 100, 200, 50 give 100, 150, 0.
    ''' </summary>
    Private Sub ButtonAutoFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoFill.Click
        ADJAMT = 0
        For I = 0 To DGV1.Rows.Count - 1
            If Val(DGV1.Rows(I).Cells("balance").Value) <= m_osamt - ADJAMT Then
                DGV1.Rows(I).Cells("reverseamt").Value = DGV1.Rows(I).Cells("balance").Value
                ADJAMT = ADJAMT + Val(DGV1.Rows(I).Cells("reverseamt").Value)
            Else
                DGV1.Rows(I).Cells("reverseamt").Value = m_osamt - ADJAMT
                ADJAMT = m_osamt

            End If

            If m_osamt - ADJAMT = 0 Then
                For J = I + 1 To DGV1.Rows.Count - 1
                    DGV1.Rows(J).Cells("reverseamt").Value = 0
                Next
                Exit For
            End If
        Next
        TBADJAMT.Text = Format(ADJAMT, "#0.00")
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Me.Cursor = Cursors.WaitCursor
        Try


            ' Nothing is written unless both a ticked total and a reverse total exist.
            If m_osamt = 0 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ADJAMT = 0
            For I = 0 To DGV1.Rows.Count - 1
                ADJAMT += Val(DGV1.Rows(I).Cells("reverseamt").Value)
            Next
            If ADJAMT = 0 Then
                Me.Cursor = Cursors.Default

                Exit Sub
            End If
            TBADJAMT.Text = Format(ADJAMT, "#0.00")
            ' Recomputed from the current ticks so the batch doesn't rely on a stale value.
            m_osamt = 0
            For I = 0 To DGV2.Rows.Count - 1
                If DGV2.Rows(I).Cells("chk").Value Then
                    m_osamt = m_osamt + Val(DGV2.Rows(I).Cells("balancec").Value)
                End If
            Next
            PbtbList1.RefreshDRV()
            ' Every statement appended below is followed by an @@error check that jumps to
            ' E_ERROR, so the batch applies completely or is rolled back.
            SQL = "begin transaction "
            Dim AmountToReverse, mosamt As Decimal
            AmountToReverse = 0
            mosamt = 0
            For I = 0 To DGV1.Rows.Count - 1
                If Val(DGV1.Rows(I).Cells("reverseamt").Value) <> 0 Then
                    AmountToReverse += Val(DGV1.Rows(I).Cells("reverseamt").Value)
                    ' Reads the stored balance instead of the grid value, so the cap reflects the
                    ' database at update time.
                    DR = GetDR("select totamt_balance from vouchers  where txnno=" & NumLiteral(DGV1.Rows(I).Cells("txnno").Value), 0, 1000000)
                    ' The balance is re-read per voucher, and the gap between it and the requested
                    ' amount carries into the next row. Example: balance 100, reverse 150 sets the
                    ' voucher to 0 and mosamt to 50, so a next row reversing 80 deducts 130.
                    If Val(DGV1.Rows(I).Cells("reverseamt").Value) + mosamt < DR("totamt_balance") Then
                        SQL = SQL & " update vouchers set totamt_balance=totamt_balance-(" & NumLiteral(Val(DGV1.Rows(I).Cells("reverseamt").Value) + mosamt) & "),billdate_closedate=getdate() where txnno=" & NumLiteral(DGV1.Rows(I).Cells("txnno").Value) & " if @@error<>0 goto e_error "
                        mosamt = 0
                    Else
                        SQL = SQL & " update vouchers set totamt_balance=0,billdate_closedate=getdate() where txnno=" & NumLiteral(DGV1.Rows(I).Cells("txnno").Value) & " if @@error<>0 goto e_error "
                        mosamt = mosamt + (Val(DGV1.Rows(I).Cells("reverseamt").Value) - DR("totamt_balance"))
                    End If


                End If
            Next


            For I = 0 To DGV2.Rows.Count - 1
                If DGV2.Rows(I).Cells("chk").Value = True Then
                    ' Each ticked voucher is reduced by the whole remaining reversed total,
                    ' floored at 0, and the total then drops by that row's grid balance, not below 0. Example:
                    ' total 250 with ticked balances 200 and 100 leaves 0 and 50.
                    SQL = SQL & " update vouchers set totamt_balance= CASE WHEN TOTAMT_BALANCE >=" & NumLiteral(AmountToReverse) & " THEN totamt_balance-(" & NumLiteral(AmountToReverse) & ") else 0 end, billdate_closedate=getdate() where txnno=" & NumLiteral(DGV2.Rows(I).Cells("ctxnno").Value) & " if @@error<>0 goto e_error "
                    AmountToReverse = AmountToReverse - Val(DGV2.Rows(I).Cells("BALANCEC").Value)
                    If AmountToReverse < 0 Then AmountToReverse = 0
                End If
            Next
            ' "begin transaction " alone is 18 characters, so the closing text is added only when
            ' there are updates. With no updates, the bare begin is sent as is.
            If SQL.Length > 20 Then
                ' On success the batch commits and returns before the label. On failure it rolls
                ' back and raises severity 16, which reaches the Catch below as an exception.
                SQL = SQL & " commit transaction return E_ERROR: rollback transaction raiserror('''error in reversing''',16,1) return"
            End If

            ExecuteSQL(SQL, 0, 999999999, "org")


            ' Reloading shows the reduced balances and resets the ticks and totals.
            Bretrieve()
            MsgBox("<<==-- Process Completed --==>>")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' A click on column 0 flips that row's tick, then m_osamt is rebuilt from every ticked row,
    ''' not adjusted by one row.
    ''' </summary>
    Private Sub DGV2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellClick
        If e.ColumnIndex = 0 Then
            m_osamt = 0
            DGV2.CurrentRow.Cells("chk").Value = IIf(GiveNull(DGV2.CurrentRow.Cells("chk").Value, False, 0) = False, True, False)

            For i = 0 To DGV2.Rows.Count - 1
                If DGV2.Rows(i).Cells("chk").Value Then
                    m_osamt = m_osamt + Val(DGV2.Rows(i).Cells("balancec").Value)
                End If
            Next

            TBBal.Text = Format(m_osamt, "#0.00")
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Sets ticks to the box's state for at most maxi rows, where maxi is TBCNT but never below 20.
    ''' TBCNT 5 gives 20, and TBCNT 35 gives 35. With exactly one selected row, the loop walks the
    ''' grid from the top. Otherwise it walks the selected rows.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim c As Integer = 0
        m_osamt = 0
        Dim maxi As Integer
        If Val(TBCNT.Text) < 20 Then
            maxi = 20
        Else
            maxi = Val(TBCNT.Text)
        End If

        If DGV2.SelectedRows.Count = 1 Then
            DGV2.CurrentRow.Cells("chk").Value = IIf(GiveNull(DGV2.CurrentRow.Cells("chk").Value, False, 0) = False, True, False)

            For i = 0 To DGV2.Rows.Count - 1
                DGV2.Rows(i).Cells("chk").Value = CheckBox1.Checked
                If DGV2.Rows(i).Cells("chk").Value Then
                    m_osamt = m_osamt + Val(DGV2.Rows(i).Cells("balancec").Value)
                End If
                c += 1
                If c = maxi Then Exit For
            Next
        Else
            For Each R As DataGridViewRow In DGV2.SelectedRows
                R.Cells("chk").Value = CheckBox1.Checked
                If R.Cells("chk").Value Then
                    m_osamt = m_osamt + Val(R.Cells("balancec").Value)
                End If
                c += 1
                If c = maxi Then Exit For
            Next
        End If

        ' The total is rebuilt over all rows, so ticks outside the range just changed still count.
        m_osamt = 0
        For i = 0 To DGV2.Rows.Count - 1
            If DGV2.Rows(i).Cells("chk").Value Then
                m_osamt = m_osamt + Val(DGV2.Rows(i).Cells("balancec").Value)
            End If
        Next

        TBBal.Text = Format(m_osamt, "#0.00")
    End Sub
End Class
