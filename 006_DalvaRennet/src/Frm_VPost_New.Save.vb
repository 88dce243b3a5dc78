' Posts the voucher lines keyed into Grid1 for the current company and financial year, and handles
' the smaller grid, list and date events of the same form. Saving checks permission and the date,
' and for transfers checks that credits equal debits. It copies each usable row into a scratch
' table cloned from DUMMYVCH and passes that table's name to pbpv1u, whose returned journal number
' drives cheque and voucher printing before the grid is reset. Option Compare Text makes string
' tests here, such as the "Credit" check, case-insensitive.
Option Compare Text
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Frm_VPost_New
    Inherits System.Windows.Forms.Form

#Region "class level declarations"

#End Region

    ''' <summary>
    ''' Runs the whole posting in one pass. Any exception stops it where it occurs and is shown as a
    ''' message, and the Finally block then restores the cursor and drops the scratch table by name.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        Dim xfile As String
        Try
            ' A False result from PWCheck1 for m_Company ends the save before the grid is read or
            ' anything is written.
            If PWCheck1(26, m_Company, 5, 0) = False Then MsgBox("You are not permitted for voucher posting in this Company Account") : Exit Sub
            ' A date the year's block (Frm_BlockFY) covers is refused, as the other voucher screens refuse it.
            If ChkDate(DateTimePicker1.Value, m_Company, m_FY) = False Then MsgBox("Transaction Date beyond the Financial Year") : Exit Sub
            ' xtype becomes AMTTYP (the side of a line) and ytype becomes TXNTYP (the voucher
            ' kind); the Select Case below sets both for each posted row.
            Dim xtype, ytype As String : xtype = "" : ytype = ""

            ' Index 2 is the transfer type, the only type whose lines carry their own Credit/Debit
            ' side, so only it is balanced here. Payment and receipt lines are balanced by the
            ' cash line added at insert time.
            If ComboBoxType.SelectedIndex = 2 Then
                Dim TotCr, TotDr As Decimal
                TotCr = 0 : TotDr = 0
                For r As Integer = 0 To Grid1.Rows.Count - 1
                    ' A row counts only with a non-zero column 4 and an account. A row that has
                    ' both but lacks a narration ends the save with a prompt.
                    If IIf(IsNothing(Grid1(4, r).Value) = True, False, Val(Grid1(4, r).Value) <> 0) = True Then
                        If IsNothing(Grid1.Rows(r).Cells("cgp_actno").Value) = False Then
                            If IsNothing(Grid1.Rows(r).Cells("narration").Value) = False Then
                                ' Any side value other than "Credit" is added to the debit total.
                                If Grid1(0, r).Value = "Credit" Then
                                    If r = 56 Then r = r
                                    TotCr += Grid1(4, r).Value
                                Else
                                    TotDr += Grid1(4, r).Value
                                End If
                            Else : MsgBox("Please enter narration") : Exit Sub
                            End If
                        End If
                    End If
                Next
                ' Example: debits 1000.00 and credits 900.00 report Difference 100.00. Credits
                ' larger than debits show a negative difference, and in both cases nothing is
                ' posted.
                If TotDr <> TotCr Then
                    MsgBox("Contra Entries! Credit(s) and Debit(s) are NOT Equal : Debits " & padR(Format(TotDr, "#0.00"), 12, " ") & " Credits " & padR(Format(TotCr, "#0.00"), 10, " ") & " Difference " & padR(Format(TotDr - TotCr, "#0.00"), 10, " "), , "Untallied Entries")
                    Grid1.Focus() : Exit Sub
                End If
            End If
            ' The confirmation comes after validation, so answering No leaves the grid as entered
            ' and moves focus to DGV1.
            If MsgBox("Can these Vouchers be posted", vbYesNo, "Vocuer Posting") = MsgBoxResult.No Then DGV1.Focus() : Exit Sub
            Cursor = Cursors.WaitCursor

            ' DROPfile runs before the SELECT INTO below, because SELECT INTO fails if a table of
            ' that name already exists.
            xfile = RandFile()
            DROPfile(xfile)
            ' GRNO stays 0 unless pbpv1u returns a row, and the success message shows it either
            ' way.
            Dim GRNO As Integer
            ' Mono's SqlClient never returns from Open when the timeout passes Int32.MaxValue milliseconds.
            Using cn As New SqlConnection(CnString & "connection timeout=2147483;")
                cn.Open()

                ' SELECT INTO copies DUMMYVCH's columns, and any rows it holds, into the scratch
                ' table. This one command object is then reused for every insert and for the
                ' procedure call.
                Dim cm As New SqlCommand("SELECT * INTO " & xfile & " FROM DUMMYVCH", cn)
                cm.ExecuteNonQuery()

                Dim cr As SqlDataReader

                ' Every grid row, posted or not, gets a Pre_Vou slot of column count plus one
                ' elements. Cell values are copied only for posted rows, so skipped rows keep
                ' empty slots.
                For r As Integer = 0 To Grid1.Rows.Count - 1
                    ReDim Preserve Pre_Vou(r)
                    ReDim Pre_Vou(r)(Grid1.Columns.Count)
                    If IsNothing(Grid1(4, r).Value) = False Then
                        If IsNothing(Grid1.Rows(r).Cells("cgp_actno").Value) = False Then
                            ' Payment and receipt types had no narration check earlier, so for
                            ' them a row without narration is skipped here silently.
                            If IsNothing(Grid1.Rows(r).Cells("narration").Value) = False Then
                                If Grid1(4, r).Value <> 0 Then


                                    ' Index 1 marks the line C and index 0 marks it D, both with
                                    ' TXNTYP C. A transfer takes the first letter of its side
                                    ' column ("Credit" gives C) and TXNTYP T.
                                    Select Case ComboBoxType.SelectedIndex
                                        Case 1
                                            xtype = "C"
                                            ytype = "C"
                                        Case 0
                                            xtype = "D"
                                            ytype = "C"
                                        Case 2 '... posting voucher Transfer
                                            xtype = Grid1(0, r).Value.ToString.Substring(0, 1)
                                            ytype = "T"
                                    End Select
                                    ' The BILLDATE, TOTAMT and rtxnno parameters fill
                                    ' BILLDATE_closedate, TOTAMT_balance and chlno_rtxnno, and
                                    ' TAXTYPE is always 0. AMT arrives as text and the server
                                    ' converts it to MONEY.
                                    SQL = "INSERT INTO " & xfile & " (" & "COMPANY,ACTNUM,AMT,PARTIC,AMTTYP,TXNDT,TXNTYP,FDRSNO,payee,SELLER,BILLNO,BILLDATE_closedate,TAXTYPE,TOTAMT_balance,PERCENTAGE,ACTNO,gstin,chlno_rtxnno) VALUES" & " (" & "@COMPANY,@ACTNUM,CONVERT(MONEY,@AMT),@PARTIC,@AMTTYP,@TXNDT,@TXNTYP,@FDRSNO,@payee,@SELLER,@BILLNO,@BILLDATE,0,@TOTAMT,@PERCENTAGE,@ACTNO,@gstin,@rtxnno)"
                                    ' Each row adds the same parameter names again, and the cash
                                    ' line below changes values in place, so the collection must
                                    ' start empty for every row.
                                    cm.Parameters.Clear()
                                    ' Str gives a positive number a leading space, so company 3 is
                                    ' sent as " 3".
                                    cm.Parameters.AddWithValue("@COMPANY", Str(m_Company))
                                    ' Prefixing "" turns each cell value, including Nothing, into
                                    ' a string, so every parameter here is sent as text.
                                    cm.Parameters.AddWithValue("@ACTNUM", "" & Grid1.Rows(r).Cells("cgp_actno").Value)
                                    cm.Parameters.AddWithValue("@AMT", "" & Grid1.Rows(r).Cells("amount").Value)
                                    cm.Parameters.AddWithValue("@PARTIC", Grid1.Rows(r).Cells("narration").Value.ToString)
                                    cm.Parameters.AddWithValue("@AMTTYP", xtype)
                                    cm.Parameters.AddWithValue("@TXNDT", FormatDate(DateTimePicker1.Value, "dd MMM yyyy"))
                                    cm.Parameters.AddWithValue("@TXNTYP", ytype)
                                    cm.Parameters.AddWithValue("@FDRSNO", "" & Grid1.Rows(r).Cells("fdrsno").Value)
                                    cm.Parameters.AddWithValue("@payee", "" & Grid1.Rows(r).Cells("payee").Value)
                                    cm.Parameters.AddWithValue("@SELLER", "" & GiveNull(Grid1.Rows(r).Cells("SELLER").Value, 0, 0))
                                    cm.Parameters.AddWithValue("@BILLNO", "" & GiveNull(Grid1.Rows(r).Cells("BILLNO").Value, "", 0))
                                    cm.Parameters.AddWithValue("@BILLDATE", "" & GiveNull(Grid1.Rows(r).Cells("BILLDATE").Value, "", 0))
                                    ' A debtor's or creditor's line (asset D or C) stays open for its amount, unless the GST/TDS
                                    ' dialogs gave its bill total or it settles a bill (rtxnno, which pbpv1u reduces).
                                    If Val(GiveNull(Grid1.Rows(r).Cells("TOTAMT").Value, 0, 0)) = 0 And Val(GiveNull(Grid1.Rows(r).Cells("rtxnno").Value, 0, 0)) = 0 And InStr("DC", Strings.Left(GiveNull(Grid1.Rows(r).Cells("asset").Value, "", 0).ToString.Trim & "N", 1)) > 0 Then
                                        ' Appending N makes an empty asset yield N, which is not
                                        ' in "DC". InStr returns 1 for an empty search string, so
                                        ' without the N an account with no asset letter would
                                        ' match.
                                        cm.Parameters.AddWithValue("@TOTAMT", "" & Grid1.Rows(r).Cells("amount").Value)
                                    Else
                                        ' Example: a debtor row (asset D) of 500 with no TOTAMT
                                        ' and no rtxnno sends TOTAMT 500. The same row carrying an
                                        ' rtxnno sends its TOTAMT cell, or 0.
                                        cm.Parameters.AddWithValue("@TOTAMT", "" & GiveNull(Grid1.Rows(r).Cells("TOTAMT").Value, 0, 0))
                                    End If
                                    cm.Parameters.AddWithValue("@PERCENTAGE", "" & GiveNull(Grid1.Rows(r).Cells("PERCENTAGE").Value, 0, 0))
                                    cm.Parameters.AddWithValue("@ACTNO", "" & GiveNull(Grid1.Rows(r).Cells("ACTNO").Value, "", 0))
                                    cm.Parameters.AddWithValue("@gstin", "" & GiveNull(Grid1.Rows(r).Cells("GSTIN").Value, "", 0))
                                    cm.Parameters.AddWithValue("@rtxnno", "" & GiveNull(Grid1.Rows(r).Cells("rtxnno").Value, 0, 0))
                                    cm.CommandText = SQL
                                    cm.ExecuteNonQuery()
                                    ' A payment or receipt line takes its other side from cash (account 1, which the cash book reads).
                                    If ComboBoxType.SelectedIndex < 2 Then
                                        ' Only ACTNUM, AMTTYP, payee and TOTAMT change, so the
                                        ' cash line repeats the row's amount, narration, date,
                                        ' bill fields and rtxnno. A payment line posted D gets a C
                                        ' cash line of the same amount. Its blank payee keeps it
                                        ' out of the cheque query below.
                                        cm.Parameters("@ACTNUM").Value = "1"
                                        cm.Parameters("@AMTTYP").Value = IIf(xtype = "D", "C", "D")
                                        cm.Parameters("@payee").Value = ""
                                        cm.Parameters("@TOTAMT").Value = "0"
                                        cm.ExecuteNonQuery()
                                    End If

                                    For c As Integer = 0 To Grid1.Columns.Count - 1
                                        Pre_Vou(r)(c) = Grid1.Rows(r).Cells(c).Value
                                    Next

                                End If
                            End If
                        End If
                    End If
                Next
                Bwrite(0)

                ' The command timeout is counted in seconds and is raised before the procedure
                ' runs, because that call may take long.
                cm.CommandTimeout = 100000000
                ' pbpv1u receives the scratch table name, the number read from TB_MVCHNO (Val
                ' takes its leading digits, 0 if none) and the user. Its output @OGRNO comes back
                ' as a one-row result column named GRNO.
                SQL = "DECLARE @OGRNO NUMERIC " & " eXEC pbpv1u '" & xfile & "','',0,@OGRNO OUT," & Val(TB_MVCHNO.Text) & ",'',@user SELECT 'GRNO'= @OGRNO "
                cm.Parameters.Clear()
                cm.Parameters.AddWithValue("@user", User.Name)
                cm.CommandText = SQL
                ' The reader stays open while cheques and the voucher print, and PrintVou reads
                ' GrNo from it again.
                cr = cm.ExecuteReader

                CheckTB2()
                If cr.Read Then


                    GRNO = cr("grno")
                    ' Cheque rows are matched by company, year, the same calendar day (a datediff
                    ' of 0 days), the returned journal number and a non-blank payee.
                    SQL = "select * from vouchers where fy=" & m_FY & " and company=" & m_Company & " and datediff(d,txndt,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "')=0 and grno = " & GRNO & " and isnull(payee,'') <> '' "
                    ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")

                    For j As Integer = 0 To DS.Tables("1").Rows.Count - 1
                        ' G_AcPayee is set before each PrintCHQ call, which receives that
                        ' voucher's TXNNO.
                        G_AcPayee = True
                        PrintCHQ(DS.Tables("1").Rows(j).Item("TXNNO"))
                    Next
                    If CheckBoxPrintVoucher.Checked = True Then
                        PrintVou(cr.Item("GrNo"), m_FY, DateTimePicker1.Value, 0)
                    End If
                End If
            End Using
            DROPfile(xfile)
            ' InitGrid runs only on this success path. An exception anywhere above skips it.
            InitGrid()
            MsgBox("Vouchers Posted Successfully - Journal Number " & GRNO, , "Done")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' This line runs on both the success and the error path, so the wait cursor never
            ' remains after posting.
            Cursor = Cursors.Default : DROPfile(xfile)
        End Try
    End Sub
    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
    End Sub
    ''' <summary>
    ''' Sends the current row's third cell as keystrokes to the focused control. SendKeys reads
    ''' characters such as + ^ % ~ and braces as key codes, not as text.
    ''' </summary>
    Private Sub DGV1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        SendKeys.Send(DGV1.CurrentRow.Cells(2).Value)
    End Sub
    ''' <summary>
    ''' Any error from Remove, such as removing the grid's uncommitted new row, is swallowed, and
    ''' the grid stays as it was.
    ''' </summary>
    Private Sub DeleteThisRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisRowToolStripMenuItem.Click
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        Try
            Grid1.Rows.Remove(Grid1.CurrentRow)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub RepeatTheEarlierEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepeatTheEarlierEntryToolStripMenuItem.Click
        RepeatEntry()
    End Sub
    ''' <summary>
    ''' Stores the chosen posting date in user settings for later sessions. This is skipped while
    ''' Initializing is True, so setting the date during load does not overwrite the saved value.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        If Initializing = True Then Exit Sub
        My.Settings.vpostdate = DateTimePicker1.Value
        My.Settings.Save()
    End Sub
    Private Sub DGV2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV2.KeyDown
        If e.KeyCode = Keys.Enter Then PostChq()
    End Sub
    Private Sub ListBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter
    End Sub

    ''' <summary>
    ''' Sets status D on the selected account's glprimld row for this year. A nonzero balance or any
    ''' voucher on the account this year blocks the change. If no glprimld row is found, the update
    ''' still runs. An account number of 0 does nothing.
    ''' </summary>
    Private Sub ButtonDeactivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeactivate.Click
        Dim Lindex As Integer
        Lindex = PbList1.LSTWords.SelectedIndex
        G_GRActno = PbList1.DRV("cgp_actno")
        G_GRCompany = m_Company : G_GRfy = m_FY
        Dim DR As DataRow
        If Givenothing(G_GRActno, 0) <> 0 Then
            DR = GetDR("select * from glprimld where fy=" & m_FY & " and cgp_actno=" & G_GRActno, 0, 1000000)
            If IsNothing(DR) = False Then
                If DR("balance") <> 0 Then MsgBox("You can not deactivate this account as the balance is not zero") : Exit Sub
                ' The if exists query yields one row with cnt 1 or 0, whether or not vouchers
                ' exist.
                DR = GetDR("if exists (select * from vouchers where actnum=" & G_GRActno & " and fy = " & m_FY & ") select cnt=1 else select cnt=0 ", 0, 1000000)
                If DR("cnt") = 1 Then MsgBox("You can not de-activate this account as it has transactions during this financial year") : Exit Sub
            End If
            ExecuteSQL("update glprimld set status='D' where fy=" & m_FY & " and cgp_actno=" & G_GRActno, 0, 999999999, "org")
            FillLV()
            ' The list index saved before FillLV is reapplied, so the selection stays at the same
            ' position after the refill.
            PbList1.LSTWords.SelectedIndex = Lindex
            PbList1.TXTSelection.Focus()

        End If
    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub PbList1_Load(sender As Object, e As EventArgs) Handles PbList1.Load

    End Sub
    Private Sub CheckBoxPLTRFR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxPLTRFR.CheckedChanged
        DateTimePicker2.Visible = Not CheckBoxPLTRFR.Checked
    End Sub
    ''' <summary>
    ''' Text typed into TextBox1 is copied into the current grid cell only when that cell is in
    ''' column 3. In any other column the text is ignored.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If Not IsNothing(Grid1.CurrentCell) Then
            If Grid1.CurrentCell.ColumnIndex = 3 Then
                Grid1.CurrentCell.Value = TextBox1.Text
            End If
        End If
    End Sub

    Private Sub Grid1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellValueChanged
    End Sub
    Private Sub ButtonSave_Click_1()

    End Sub

    Private Sub Grid1_ColumnToolTipTextChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Grid1.ColumnToolTipTextChanged
    End Sub

    Private Sub Grid1_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles Grid1.RowPrePaint
    End Sub

End Class
