' Edits one voucher group, meaning all voucher lines that share a GR number, financial year and
' transaction day. The user can change accounts, sides, narrations and amounts, and the group is
' then written back. Load copies the GR globals into fields and calls BRefresh, which fills Grid1
' and records m_Txndt, m_OldTxndt, m_ChannelCode, mVchNo and mTxnType; delete and update depend on
' these values later. Update first checks the date and the debit/credit balance. It then stages
' the non-zero rows in a temporary table and, in one SQL transaction, removes the old group
' through DELGRNO and re-posts it through pbpv1u. Option Compare Text makes the plain string
' comparisons in this file case-insensitive, such as the "Credit" and "SYSADMIN" checks.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_VCH_Edit
    ''' <summary>
    ''' Taken from the first loaded row's "user" column, falling back to the current User.Name when
    ''' that column is null.
    ''' </summary>
    Dim UserName As String
    ''' <summary>
    ''' Read from the first "vch1" row (0 when null) and passed to pbpv1u when the group is
    ''' re-posted.
    ''' </summary>
    Dim mVchNo As Integer
    ''' <summary>
    ''' Transaction type of the first "vch1" row, defaulting to "TRFR" when null; passed to pbpv1u
    ''' on update.
    ''' </summary>
    Dim mTxnType As String
    ''' <summary>
    ''' Copied from G_GRCompany and G_GRfy on load; they scope every voucher query and are passed to
    ''' DELGRNO and pbpv1u.
    ''' </summary>
    Friend m_Company, m_FY As Integer
    ''' <summary>
    ''' GR number being edited; delete and update re-read it from G_GRNumber, and ButtonBRNO
    ''' replaces it with a newly issued number.
    ''' </summary>
    Private m_GRNO As Integer
    ''' <summary>
    ''' Holds "vch" (joined display rows), "vch1" (raw voucher rows) and "ol" (outlets for
    ''' ComboBox1).
    ''' </summary>
    Private DS As New DataSet
    ''' <summary>
    ''' Account row last chosen in PBList1, used to fill the hidden account columns of the current
    ''' grid row.
    ''' </summary>
    Private DRV As DataRowView
    Private SQL As String
    ''' <summary>
    ''' Transaction date of the first loaded row; the renumbering call passes it to getgrp.
    ''' </summary>
    Private m_Txndt As Date
    Private bSetNavigation As Boolean
    ''' <summary>
    ''' A non-blank value marks the group as system generated, which restricts editing to SYSADMIN
    ''' and adds extra confirmations.
    ''' </summary>
    Private m_ChannelCode As String
    ''' <summary>
    ''' Date the group had when loaded. Delete and update use it to find the old rows, because
    ''' DateTimePicker1 may already hold a new date.
    ''' </summary>
    Private m_OldTxndt As Date
    ''' <summary>
    ''' Set by PostThisVoucher only after its UPDATE succeeds, so the menu handlers know whether to
    ''' report "Done".
    ''' </summary>
    Private m_Posted As Boolean
    ''' <summary>
    ''' While Initializing1 is True the grid event handlers return at once, because BRefresh adding
    ''' rows raises CellEnter and CellPainting before the form is ready.
    ''' </summary>
    Dim Started, Initializing1 As Boolean
    Private Sub Frm_VCH_Edit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close means nothing from this editing session remains in use once the form
        ' is gone.
        Me.Dispose()
    End Sub
    Private Sub Frm_VCH_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Started = False
        Initializing1 = True
        m_Company = G_GRCompany
        m_FY = G_GRfy
        m_GRNO = G_GRNumber
        Label2.Text = "GR No." & m_GRNO
        ' Must run before the permission checks below, because BRefresh is what sets
        ' m_ChannelCode.
        ButtonRefresh_Click(sender, e)
        ' Ordinary vouchers take their edit and delete rights from PWCheck1 with these fixed
        ' arguments; system-generated ones can be changed only by SYSADMIN.
        If Trim(m_ChannelCode) = "" Then
            ButtonDelete.Enabled = PWCheck1(144, m_Company, 5, 0)
            ButtonUpDate.Enabled = PWCheck1(144, m_Company, 5, 0)
            Label1.Text = ""
        Else
            ButtonDelete.Enabled = (User.Name = "SYSADMIN")
            ButtonUpDate.Enabled = (User.Name = "SYSADMIN")
            Label1.Text = "System Generated Voucher(s)...No modifications allowed"
        End If
        ' Per-row repost and per-row delete bypass the balanced re-post, so only SYSADMIN sees
        ' them.
        ButtonRepost.Visible = (User.Name = "SYSADMIN")
        ButtonDeleteCurrent.Visible = (User.Name = "SYSADMIN")
        ' The outlet list supplies ComboBox1.SelectedValue, which the GL/CC/BR renumber buttons
        ' use as their outlet filter.
        ExecuteSQLDs(DS, "select * from outlet order by name", "ol", 10000000, 0, "org")
        With ComboBox1
            .DataSource = DS.Tables("ol")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        Started = True
        Initializing1 = False
        Me.ActiveControl = Grid1
        Grid1.Focus()

    End Sub
    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click

        BRefresh()

    End Sub
    ''' <summary>
    ''' Reloads the grid from the database. It reads the group twice: once joined to glprimld for
    ''' display columns ("vch"), and once as plain voucher rows ("vch1") for mvchno and txntype. Any
    ''' failure, including an empty result, is shown in a message box and leaves the grid cleared.
    ''' </summary>
    Sub BRefresh()
        Try
            Grid1.Rows.Clear()
            ' Aliases map billdate_closedate to BILLDATE and TOTAMT_balance to totamt so the names
            ' match the grid columns; PostThisVoucher writes back to the underlying column names.
            ' An amttyp of 'C' shows as Credit and anything else as Debit. The inner join drops
            ' any voucher whose account has no glprimld row for that year.
            SQL = "select v.*, case when amttyp='C' then 'Credit' else 'Debit' end amttyp1, glprimld.cgp_desc,glprimld.tdno,glprimld.asset,glprimld.onac,glprimld.flag flag,SELLER,BILLNO,billdate_closedate as BILLDATE,TOTAMT_balance as totamt,PERCENTAGE,ACTNO,cashpurchase,sellername,v.gstin,chlno_rtxnno from vouchers v join glprimld on (v.actnum=cgp_actno and v.fy=glprimld.fy) "
            Dim Cn1 As String = " WHERE GRNO = " & m_GRNO
            Cn1 += " AND v.FY = " & m_FY
            ' datediff in days equal to 0 matches any time on the same calendar day as G_GrDate.
            Cn1 += " AND datediff(d,TXNDT,'" & G_GrDate & "')=0 order by v.txnno"
            ExecuteSQLDs(DS, SQL + Cn1, "vch", 10000000, 0, "org")
            SQL = "select * from vouchers v " + Cn1
            ExecuteSQLDs(DS, SQL, "vch1", 10000000, 0, "org")
            ' Rows(0) throws when no voucher matched, so an empty group ends in the Catch with an
            ' empty grid.
            m_Txndt = DS.Tables("vch").Rows(0).Item("txndt")
            m_OldTxndt = m_Txndt
            ' The picker is first widened to broad bounds. Setting MaxDate below the current
            ' MinDate (or MinDate above MaxDate) throws, and the new year's range may not overlap
            ' the old one. A stored date outside the year then throws on Value and is reported by
            ' the Catch.
            DateTimePicker1.MaxDate = DateSerial(9998, 1, 1)
            DateTimePicker1.MinDate = DateSerial(1800, 1, 1)
            DateTimePicker1.MaxDate = EofyFY(m_FY)
            DateTimePicker1.MinDate = BOFYFY(m_FY)
            DateTimePicker1.Value = m_Txndt
            Dim xrow As Integer = 1
            m_ChannelCode = DS.Tables("vch").Rows(0).Item("channelcode")
            UserName = GiveNull(DS.Tables("vch").Rows(0).Item("user"), User.Name, 0)
            mVchNo = GiveNull(DS.Tables("vch1").Rows(0).Item("mvchno"), 0, 0)
            mTxnType = GiveNull(DS.Tables("vch1").Rows(0).Item("txntype"), "TRFR", 0)
            Dim T As String
            For J = 0 To DS.Tables("vch").Rows.Count - 1
                ' Rows.Add(1) returns the index of the added row, so xrow always points at the row
                ' just created.
                xrow = Grid1.Rows.Add(1)

                Grid1.Rows(xrow).Cells(0).Value = DS.Tables("vch").Rows(J).Item("amttyp1")
                ' Dots around the trimmed description match PBList1's cgp_desc1 format ('.' +
                ' rtrim(cgp_desc) + '.'), so shown and picked descriptions look alike.
                Grid1.Rows(xrow).Cells(1).Value = "." & DS.Tables("vch").Rows(J).Item("cgp_desc").ToString.Trim & "."
                Grid1.Rows(xrow).Cells(2).Value = DS.Tables("vch").Rows(J).Item("actnum")
                T = DS.Tables("vch").Rows(J).Item("partic")
                ' Removes a leading "To " or "By " in any case: Substring(2) drops the two letters
                ' and Trim removes the space. For example "By Cash" becomes "Cash".
                If Strings.Left(T, 3).ToUpper = "TO " Then
                    T = T.Substring(2, T.Length - 2).Trim
                ElseIf Strings.Left(T, 3).ToUpper = "BY " Then
                    T = T.Substring(2, T.Length - 2).Trim
                End If
                Grid1.Rows(xrow).Cells(3).Value = T
                ' Cell 4 is the editable amount; cell 6 receives the same loaded amount.
                Grid1.Rows(xrow).Cells(4).Value = DS.Tables("vch").Rows(J).Item("amt")
                Grid1.Rows(xrow).Cells(5).Value = DS.Tables("vch").Rows(J).Item("fdrsno")
                Grid1.Rows(xrow).Cells(6).Value = DS.Tables("vch").Rows(J).Item("amt")

                Grid1.Rows(xrow).Cells(7).Value = DS.Tables("vch").Rows(J).Item("tdno")

                Grid1.Rows(xrow).Cells(8).Value = DS.Tables("vch").Rows(J).Item("asset")
                Grid1.Rows(xrow).Cells(9).Value = DS.Tables("vch").Rows(J).Item("onac")
                Grid1.Rows(xrow).Cells(10).Value = DS.Tables("vch").Rows(J).Item("balance")
                Grid1.Rows(xrow).Cells(11).Value = DS.Tables("vch").Rows(J).Item("flag")

                Grid1.Rows(xrow).Cells(12).Value = DS.Tables("vch").Rows(J).Item("user")
                Grid1.Rows(xrow).Cells(13).Value = DS.Tables("vch").Rows(J).Item("txnno")
                Grid1.Rows(xrow).Cells(14).Value = DS.Tables("vch").Rows(J).Item("payee")
                Grid1.Rows(xrow).Cells(15).Value = DS.Tables("vch").Rows(J).Item("txnno2")
                Grid1.Rows(xrow).Cells("SELLER").Value = DS.Tables("vch").Rows(J).Item("SELLER")
                Grid1.Rows(xrow).Cells("GSTIN").Value = DS.Tables("vch").Rows(J).Item("GSTIN")
                Grid1.Rows(xrow).Cells("BILLNO").Value = DS.Tables("vch").Rows(J).Item("BILLNO")
                ' A null bill date is shown as "01 Jan 2000", and both save paths turn that exact
                ' text back into a null.
                Grid1.Rows(xrow).Cells("BILLDATE").Value = Format$(GiveNull(DS.Tables("vch").Rows(J).Item("BILLDATE"), #1/1/2000#, 0), "dd MMM yyyy")
                Grid1.Rows(xrow).Cells("taxtype").Value = GiveNull(DS.Tables("vch").Rows(J).Item("taxtype"), 0, 0)
                Grid1.Rows(xrow).Cells("TOTAMT").Value = DS.Tables("vch").Rows(J).Item("TOTAMT")
                Grid1.Rows(xrow).Cells("PERCENTAGE").Value = DS.Tables("vch").Rows(J).Item("PERCENTAGE")
                Grid1.Rows(xrow).Cells("ACTNO").Value = DS.Tables("vch").Rows(J).Item("ACTNO")
                ' When cashpurchase is 0 or null the seller name column repeats the dotted account
                ' description; otherwise it shows the stored sellername.
                If GiveNull(DS.Tables("vch").Rows(J).Item("cashpurchase"), 0, 0) = 0 Then
                    Grid1.Rows(xrow).Cells("SELLERNAME").Value = "." & DS.Tables("vch").Rows(J).Item("cgp_desc").ToString.Trim & "."
                Else
                    Grid1.Rows(xrow).Cells("SELLERNAME").Value = DS.Tables("vch").Rows(J).Item("sellername").ToString.Trim
                End If

                Grid1.Rows(xrow).Cells("ltxndt").Value = DS.Tables("vch").Rows(J).Item("ltxndt")


                Grid1.Rows(xrow).Cells("cashpurchase").Value = DS.Tables("vch").Rows(J).Item("cashpurchase")
                Grid1.Rows(xrow).Cells("gstin").Value = DS.Tables("vch").Rows(J).Item("gstin")
                Grid1.Rows(xrow).Cells("chlno_rtxnno").Value = DS.Tables("vch").Rows(J).Item("chlno_rtxnno")

            Next
            ' The picker list holds only accounts with a blank status for this year, shown by
            ' dotted description with cgp_actno as the value; GOTDATA is cleared after loading.
            With PBList1
                .CNSTR = CnString
                .SQL = "select '.' + rtrim(cgp_desc) + '.' as cgp_desc1, * from glprimld where status=''  and fy=" & m_FY & " order by cgp_Desc"
                .DPMember = "cgp_desc1"
                .VALMember = "cgp_actno"
                .GetData()
                .GOTDATA = False
            End With
            ' The posting-date column is shown only when the G_PostingDate setting equals 1.
            Grid1.Columns("ltxndt").Visible = (RSSETTING("G_PostingDate") = 1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Shares the chosen date through the global VP_Date whenever the picker changes.
        VP_Date = DateTimePicker1.Value
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the whole group. System vouchers need an extra confirmation that defaults to No
    ''' (DefaultButton2) before the normal "Are you sure".
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If Trim(m_ChannelCode) <> "" Then
            If MsgBox("This is a system posted VOUCHER" & Chr(13) & "Deletion is not at all advisable" & Chr(13) & "Still you like to Delete", _
                        MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "Deleting a System Voucher") <> MsgBoxResult.Yes Then Exit Sub
        End If

        If MsgBox("Are you sure", MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.No Then Exit Sub
        Try
            ' Re-reads the global GR number in case ButtonBRNO renumbered the group after load.
            m_GRNO = G_GRNumber
            SQL = "DECLARE @M_OUT INT  EXEC DELGRNO "
            ' DELGRNO receives company, year, GR number and the original load date m_OldTxndt, not
            ' the picker value, so it targets the rows as they are stored.
            SQL += m_Company & "," & m_FY & "," & m_GRNO & ",'" & FormatDate(m_OldTxndt, "dd MMMM yyyy") & "'"
            SQL += ", @M_OUT OUT SELECT 'RTV' = @M_OUT"
            ExecuteSQL(SQL, 0, 99999999, "org")
            ' CheckTB runs after the deletion, with the year and GR number.
            CheckTB(m_FY, m_GRNO)
            Try
                ' The owner form is refreshed by matching its Name; any error there is swallowed
                ' so the success message still appears. The mixed-case "FRM_SUBGL_Integrity" still
                ' matches the upper-cased name because Select Case follows Option Compare Text.
                If Not IsNothing(Owner) Then
                    Select Case Owner.Name.ToUpper
                        Case "FRM_LEDGER" : Frm_Ledger.MakeLedger()
                        Case "FRM_GLTXN" : Frm_GLTxn.MakeLedger()
                        Case "FRM_GLTXNDRILL" : Frm_GLTxnDrill.MakeLedger()
                        Case "FRM_SUBGL_Integrity" : Frm_SUBGL_Integrity.UPD_DGV2DGv2()
                    End Select
                End If
            Catch ex As Exception
            End Try

            MsgBox("Journal Entry Deleted Successfully")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Reached after the success message or the error message alike, so the form always closes.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Removes only the vouchers row whose txnno is in cell 13 of the current row, with no balance
    ''' check, then reloads the grid.
    ''' </summary>
    Private Sub ButtonDeleteCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteCurrent.Click
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        Try
            SQL = "delete from vouchers where txnno=" & Val(Grid1.CurrentRow.Cells(13).Value)
            Using cn As New SqlConnection(CnString)
                cn.Open()
                Dim Cmd As New SqlCommand(SQL, cn)
                Cmd.ExecuteNonQuery()
                ButtonRefresh_Click(sender, e)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonRepost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRepost.Click

        PostThisVoucher()

    End Sub
    ''' <summary>
    ''' Writes the current grid row's amount, account and bill/GST fields straight into its vouchers
    ''' row by txnno. It skips the balance and date checks and the DELGRNO/pbpv1u re-post. m_Posted
    ''' becomes True only after the UPDATE runs, and the grid is then reloaded.
    ''' </summary>
    Sub PostThisVoucher()
        m_Posted = False
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        If MsgBox("amount " & Grid1.CurrentRow.Cells(4).Value & " be changed ", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            SQL = "update vouchers set amt=@amt" _
                & ",actnum=@actnum" _
                & ",SELLER=@SELLER" _
                & ",SELLERNAME=@SELLERNAME" _
                & ",GSTIN=@GSTIN" _
                & ",BILLNO=@BILLNO" _
                & ",BILLDATE_closedate=@BILLDATE" _
                & ",TOTAMT_balance=@TOTAMT" _
                & ",PERCENTAGE=@PERCENTAGE" _
                & ",ACTNO=@ACTNO" _
                & ",taxtype=@taxtype" _
                & ",CASHPURCHASE=@CASHPURCHASE" _
                & " where txnno=@txnno"
            Using cn As New SqlConnection(CnString)
                cn.Open()
                Dim Cmd As New SqlCommand(SQL, cn)
                Cmd.Parameters.AddWithValue("@amt", Grid1.CurrentRow.Cells(4).Value)
                Cmd.Parameters.AddWithValue("@actnum", Grid1.CurrentRow.Cells(2).Value)
                Cmd.Parameters.AddWithValue("@SELLER", GiveNull(Grid1.CurrentRow.Cells("SELLER").Value, 0, 0).ToString)
                Cmd.Parameters.AddWithValue("@SELLERNAME", GiveNull(Grid1.CurrentRow.Cells("SELLERNAME").Value, 0, 0).ToString)
                Cmd.Parameters.AddWithValue("@GSTIN", GiveNull(Grid1.CurrentRow.Cells("GSTIN").Value, 0, 0).ToString)
                Cmd.Parameters.AddWithValue("@BILLNO", GiveNull(Grid1.CurrentRow.Cells("BILLNO").Value, 0, 0).ToString)
                ' The "01 Jan 2000" display placeholder is written back as a database null; any
                ' other text is passed through as the bill date string.
                Cmd.Parameters.AddWithValue("@BILLDATE", IIf(Grid1.CurrentRow.Cells("BILLDATE").Value = "01 Jan 2000", DBNull.Value, GiveNull(Grid1.CurrentRow.Cells("BILLDATE").Value, "1/1/2000", 0).ToString))
                Cmd.Parameters.AddWithValue("@TOTAMT", GiveNull(Grid1.CurrentRow.Cells("TOTAMT").Value, 0, 0))
                Cmd.Parameters.AddWithValue("@PERCENTAGE", GiveNull(Grid1.CurrentRow.Cells("PERCENTAGE").Value, 0, 0))
                Cmd.Parameters.AddWithValue("@ACTNO", GiveNull(Grid1.CurrentRow.Cells("ACTNO").Value, "", 0).ToString)
                Cmd.Parameters.AddWithValue("@taxtype", GiveNull(Grid1.CurrentRow.Cells("taxtype").Value, 0, 0))
                Cmd.Parameters.AddWithValue("@CASHPURCHASE", GiveNull(Grid1.CurrentRow.Cells("CASHPURCHASE").Value, 0, 0))
                ' txnno in cell 13 identifies the single row to change.
                Cmd.Parameters.AddWithValue("@txnno", Grid1.CurrentRow.Cells(13).Value)
                Cmd.ExecuteNonQuery()
                m_Posted = True
                BRefresh()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message & Chr(13) & "Contact JALLELIN")
        End Try

    End Sub

    ''' <summary>
    ''' Saves the whole edited group. Non-empty channel codes block anyone who is neither SYSADMIN
    ''' nor user number 1. The checks then run in order: date within the year, then debit equals
    ''' credit, then confirmations, before anything is written.
    ''' </summary>
    Private Sub ButtonUpDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpDate.Click
        If m_ChannelCode.Trim <> "" Then
            If User.Name <> "SYSADMIN" And User.Number <> 1 Then
                MsgBox("These are system generated Vouchers....You can not edit/delete....Please try to modifiy from its originating Programs")
                Exit Sub
            End If
        End If
        'If Txndt changed....update it to al entries
        ' this will accept if any changes made to the grid and save it to vouchers
        Try
            ' ChkDate validates the picker date against company and year; if it fails, the message
            ' at the Else branch is shown and nothing is saved.
            If ChkDate(DateTimePicker1.Value, m_Company, m_FY) Then
                Dim TotCr, TotDr As Decimal
                Dim VchTable As String
                Dim _BE As Boolean
                TotCr = 0 : TotDr = 0
                ' Sums amounts by side, where any row whose cell 0 is not "Credit" counts as a
                ' debit. _BE becomes True when a non-zero row uses account number 1.
                For J = 0 To Grid1.Rows.Count - 1
                    If Grid1.Rows(J).Cells(0).Value = "Credit" Then TotCr += Val(Grid1.Rows(J).Cells(4).Value) Else TotDr += Val(Grid1.Rows(J).Cells(4).Value)
                    If Val(Grid1.Rows(J).Cells(4).Value) <> 0 Then
                        If Val(Grid1.Rows(J).Cells(2).Value) = 1 Then _BE = True
                    End If
                Next
                ' Example: Debit 500 and Credit 450 give a difference of 50.00, so the user is
                ' returned to the grid without saving.
                If TotDr <> TotCr Then
                    MsgBox("Contra Entries! Credit(s) and Debit(s) are NOT Equal;" &
                            padR(Format(TotDr, "#0.00"), 10, " ") & " " &
                            padR(Format(TotCr, "#0.00"), 10, " ") &
                            " Difference " & padR(Format(TotDr - TotCr, "0.00"), 10, " "))
                    Grid1.Focus() : Exit Sub
                End If
                If Trim(m_ChannelCode) <> "" Then
                    If MsgBox("This is a system posted VOUCHER" & Chr(13) & "Modification is not at all advisable" & Chr(13) & "Still you like to Modify", _
                                MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "Modifying a System Voucher") <> MsgBoxResult.Yes Then Exit Sub
                End If
                If MsgBox("Can these changes be effected", _
                            MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "Update?!") <> MsgBoxResult.Yes Then Exit Sub
                ' Creates a uniquely named staging table with DUMMYVCH's columns. Any leftover
                ' table of that name is dropped first, and the name is registered through
                ' TempTables.
                VchTable = "xxxVED" & RandFile()
                DROPfile(VchTable)
                TempTables(VchTable)
                SQL = "SELECT * INTO " & VchTable & " FROM DUMMYVCH"
                ExecuteSQL(SQL, 0, 999999999, "org")
                Using cnIns As New SqlConnection(CnString)
                cnIns.Open()
                For J = 0 To Grid1.Rows.Count - 1
                    ' Rows with a zero amount are not staged, so clearing a line's amount removes
                    ' that line from the re-posted group.
                    If Val(Grid1.Rows(J).Cells(4).Value) <> 0 Then
                        SQL = "INSERT INTO " & VchTable & " (COMPANY,ACTNUM,AMT,PARTIC,AMTTYP,TXNDT,TXNTYP,FDRSNO,payee,txnno2,SELLER,BILLNO,BILLDATE_Closedate,TAXTYPE,TOTAMT_balance,PERCENTAGE,ACTNO,SELLERNAME,GSTIN,CASHPURCHASE,chlno_rtxnno) VALUES ('" & Str(m_Company) & "','" &
                        Val(Grid1.Rows(J).Cells(2).Value) &
                        "',CONVERT(MONEY,'" & Val(Grid1.Rows(J).Cells(4).Value) & "'),'" & MkSQLStr(Grid1.Rows(J).Cells(3).Value) & "','"

                        ' The first letter of "Credit" or "Debit" becomes AMTTYP C or D.
                        SQL += Mid$(Grid1.Rows(J).Cells(0).Value, 1, 1) & "','"
                        ' Every staged row takes the picker date, so a changed date applies to all
                        ' lines of the group.
                        SQL += FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "','"
                        ' TXNTYP is "C" on every row when any non-zero row used account 1,
                        ' otherwise "D". For example, a Debit 500 to account 20 with a Credit 500
                        ' to account 1 stages both rows with TXNTYP "C". Payee single quotes are
                        ' doubled for the SQL literal.
                        SQL = SQL & IIf(_BE, "C", "D") & "','" & Val(GiveNull(Grid1.Rows(J).Cells(5).Value, 0, 0)) & "','" & GiveNull(Grid1.Rows(J).Cells(14).Value, "", 0).ToString.Replace("'", "''") & "'," & Val(Grid1.Rows(J).Cells(15).Value)
                        SQL = SQL & ",@SELLER"
                        SQL = SQL & ",'" & GiveNull(Grid1.Rows(J).Cells("BILLNO").Value, "", 0).ToString.Replace("'", "''") & "'"
                        ' Same placeholder rule as the load: the exact text "01 Jan 2000" is
                        ' stored as null.
                        If Grid1.Rows(J).Cells("BILLDATE").Value = "01 Jan 2000" Then
                            SQL = SQL & ",null"
                        Else
                            SQL = SQL & ",'" & GiveNull(Grid1.Rows(J).Cells("BILLDATE").Value, "", 0).ToString.Replace("'", "''") & "'"
                        End If
                        SQL = SQL & "," & Val(GiveNull(Grid1.Rows(J).Cells("taxtype").Value, 0, 0))
                        SQL = SQL & ",@TOTAMT"
                        SQL = SQL & ",@PERCENTAGE"
                        SQL = SQL & ",'" & GiveNull(Grid1.Rows(J).Cells("ACTNO").Value, "", 0).ToString.Replace("'", "''") & "'"
                        SQL = SQL & ",'" & GiveNull(Grid1.Rows(J).Cells("SELLERNAME").Value, "", 0).ToString.Replace("'", "''") & "'"
                        SQL = SQL & ",'" & GiveNull(Grid1.Rows(J).Cells("GSTIN").Value, "", 0).ToString.Replace("'", "''") & "'"
                        SQL = SQL & ",@CASHPURCHASE"
                        SQL = SQL & ",@chlno_rtxnno"

                        SQL = SQL & ")"
                        ' Seller, totals, percentage, cash-purchase flag and chlno_rtxnno go in as
                        ' command parameters; the other values are embedded in the SQL text.
                        Dim InsCmd As New SqlCommand(SQL, cnIns)
                        InsCmd.Parameters.AddWithValue("@SELLER", GiveNull(Grid1.Rows(J).Cells("SELLER").Value, 0, 0))
                        InsCmd.Parameters.AddWithValue("@TOTAMT", GiveNull(Grid1.Rows(J).Cells("TOTAMT").Value, 0, 0))
                        InsCmd.Parameters.AddWithValue("@PERCENTAGE", GiveNull(Grid1.Rows(J).Cells("PERCENTAGE").Value, 0, 0))
                        InsCmd.Parameters.AddWithValue("@CASHPURCHASE", GiveNull(Grid1.Rows(J).Cells("CASHPURCHASE").Value, 0, 0))
                        InsCmd.Parameters.AddWithValue("@chlno_rtxnno", GiveNull(Grid1.Rows(J).Cells("chlno_rtxnno").Value, 0, 0))
                        InsCmd.ExecuteNonQuery()
                    End If
                Next
                End Using
                ' Re-read for the same reason as in delete: ButtonBRNO may have issued a new GR
                ' number.
                m_GRNO = G_GRNumber
                ' One transaction runs three steps. DELGRNO first removes the group at its old
                ' date. If any matching voucher still exists, the batch aborts with 'Error Level
                ' 11'. Otherwise pbpv1u posts the staging table, using the @M_OUT value DELGRNO
                ' returned. Any error rolls back everything and raises @err at severity 16.
                SQL = "begin transaction declare @err varchar(5000) set @err = 'Error Level1' DECLARE @M_OUT INT  EXEC DELGRNO "
                SQL += Str(m_Company) & "," & Str(m_FY) & "," & Str(m_GRNO) & ", '" & FormatDate(m_OldTxndt, "dd MMM yyyy") & "'"
                SQL += ", @M_OUT OUT if @@error <> 0 goto e_error "
                SQL += " if exists(select * from vouchers where fy=" & m_FY & " and datediff(dd,txndt,'" & FormatDate(m_OldTxndt, "dd MMM yyyy") & "')=0 and grno=" & m_GRNO & ") begin set @err='Error Level 11' goto e_error end "
                SQL += " set @err='Error LEVEL2' EXEC pbpv1u '" & VchTable & "','" & m_ChannelCode & "'," & Str(m_GRNO) & ", @m_out out," & mVchNo & ",'" & mTxnType & "','" & User.Name & "' if @@error<>0 goto e_Error commit transaction return e_error: rollback transaction raiserror(@err,16,-1) "
                ExecuteSQL(SQL, 0, 999999999, "org")
                ' CheckTB runs after the re-post, with the year and GR number.
                CheckTB(m_FY, m_GRNO)
                ' Refreshes the calling form chosen by its lower-cased Name; without an owner, the
                ' user is asked to refresh manually.
                If IsNothing(Owner) Then
                    MsgBox("Please refresh the display in the called Form")
                ElseIf Owner.Name.ToLower = "frm_ledger" Then
                    Frm_Ledger.ButtonProcess_Click(sender, e)
                ElseIf Owner.Name.ToLower = "frm_cashbook" Then
                    Frm_CashBook.Generate()
                ElseIf Owner.Name.ToLower = "frm_gltxn" Then
                    Frm_GLTxn.MakeLedger() : Frm_GLTxn.Regenerate()
                ElseIf Owner.Name.ToLower = "frm_gltxndrill" Then
                    Frm_GLTxnDrill.MakeLedger() : Frm_GLTxnDrill.Regenerate()
                ElseIf Owner.Name.ToLower = "frm_vou_view" Then
                    Frm_Vou_View.UpDtGrid()
                ElseIf Owner.Name.ToLower = "frm_recon" Then
                    Frm_Recon.BRetrieve()
                End If
                ' The staging table is dropped only on this success path, before the form closes.
                DROPfile(VchTable)
                MsgBox("Vouchers MODIFIED Successfully", , "Done")
                Me.Close()
            Else
                MsgBox("Transaction Date beyond the Finanacial Year")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' PBList1 is visible only while column 1 is current. Entering that column preloads its search
    ''' text with the row's current description.
    ''' </summary>
    Private Sub Grid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEnter
        If Initializing1 Then Exit Sub
        PBList1.Visible = (e.ColumnIndex = 1)
        If e.ColumnIndex = 1 Then

            Dim X1 As String
            If Not IsNothing(Grid1.CurrentRow.Cells.Item("cgp_desc").Value) Then
                X1 = Grid1.CurrentRow.Cells.Item("cgp_desc").Value.ToString.Trim
                PBList1.TXTSelection.Text = X1
                PBList1.Focus()
            End If
        End If
        ' A type cell that is still empty on entry defaults to "Debit".
        If e.ColumnIndex = 0 Then
            If IsNothing(Grid1.Item(0, e.RowIndex).Value) Then Grid1.Item(0, e.RowIndex).Value = "Debit"
        End If

    End Sub

    ''' <summary>
    ''' Each repaint of the current account cell moves and sizes PBList1 over that cell's bounds,
    ''' offset by the grid location, so the picker follows scrolling and resizing.
    ''' </summary>
    Private Sub Grid1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        If Initializing1 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = 1 Then
                If Not IsNothing(Grid1.CurrentCell) Then
                    If Grid1.CurrentCell.RowIndex = e.RowIndex And Grid1.CurrentCell.ColumnIndex = 1 Then
                        PBList1.Visible = True
                        PBList1.Location = New Point(Grid1.Location.X + e.CellBounds.X, e.CellBounds.Y + Grid1.Location.Y)
                        PBList1.Size = New System.Drawing.Size(e.CellBounds.Width, e.CellBounds.Height)
                        PBList1.Focus()
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub Grid1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Grid1.DragDrop
    End Sub

    ''' <summary>
    ''' Sets up the reused editing control per column: numeric with 2 decimals for the amount (4),
    ''' free text with TBKeyDown for the narration (3), and CBKeyDown for the type combo (0).
    ''' Handlers are removed before being added so repeated edits do not attach them twice.
    ''' </summary>
    Private Sub Grid1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        If Initializing1 Then Exit Sub
        If Grid1.CurrentCell.ColumnIndex = 4 Then
            Dim T1 As JalroDex.TBNUmber = CType(e.Control, JalroDex.TBNUmber)
            T1.NumOnly = JalroDex.TBNUmber.Numonly1.NumOnly_y
            T1.DecLen = 2
        End If
        If Grid1.CurrentCell.ColumnIndex = 3 Then
            Dim t As JalroDex.TBNUmber = CType(e.Control, JalroDex.TBNUmber)
            t.NumOnly = JalroDex.TBNUmber.Numonly1.NumOnly_N
            RemoveHandler t.KeyDown, AddressOf TBKeyDown
            AddHandler t.KeyDown, AddressOf TBKeyDown
        End If
        If Grid1.CurrentCell.ColumnIndex = 0 Then
            Dim t As ComboBox = CType(e.Control, ComboBox)
            RemoveHandler t.KeyDown, AddressOf CBKeyDown
            AddHandler t.KeyDown, AddressOf CBKeyDown
        End If
    End Sub
    Private Sub CBKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter in the type combo moves straight to the account column of the same row.
        If e.KeyCode = Keys.Enter Then Grid1.CurrentCell = Grid1.Item(1, Grid1.CurrentRow.Index)
    End Sub
    ''' <summary>
    ''' Runs on every key in the narration editor. Frm_Bill2BillE opens when the row's side is
    ''' opposite its account's asset code and onac is "S". Frm_VPayee opens for Credit rows whose
    ''' flag is 29, after setting G_VPDateForm to 1. Both dialogs can open for one key.
    ''' </summary>
    Private Sub TBKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim TB1 As JalroDex.TBNUmber = Grid1.EditingControl
        If Grid1.CurrentCell.ColumnIndex = 3 Then
            If ((Grid1.CurrentRow.Cells("asset").Value = "D" And Grid1.CurrentRow.Cells(0).Value = "Credit") _
                Or (Grid1.CurrentRow.Cells("asset").Value = "C" And Grid1.CurrentRow.Cells(0).Value = "Debit")) _
                And Grid1.CurrentRow.Cells("onac").Value = "S" Then
                Frm_Bill2BillE.ShowDialog()
            End If
            If (Grid1.CurrentRow.Cells(0).Value = "Credit") And Grid1.CurrentRow.Cells("flag").Value = 29 Then
                G_VPDateForm = 1 : Frm_VPayee.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter or Right accepts the picker: the text goes into column 1, and the hidden account
    ''' columns are copied from the chosen row before focus moves to the narration. Left returns to
    ''' the type column.
    ''' </summary>
    Private Sub PBList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBList1.KeyDown1
        Dim RowX As Integer
        RowX = Grid1.CurrentCell.RowIndex
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            Grid1.Item(1, RowX).Value = PBList1.LSTWords.Text
            DRV = PBList1.DRV

            If Not IsNothing(DRV) Then
                Grid1.Rows(RowX).Cells.Item("actnum").Value = DRV("cgp_actno")
                Grid1.Rows(RowX).Cells.Item("tdno").Value = DRV("tdno")
                Grid1.Rows(RowX).Cells.Item("asset").Value = DRV("asset")
                Grid1.Rows(RowX).Cells.Item("onac").Value = DRV("onac")
                Grid1.Rows(RowX).Cells.Item("balance").Value = DRV("balance")
                Grid1.Rows(RowX).Cells.Item("flag").Value = DRV("flag")
            End If
            Grid1.CurrentCell = Grid1.Item(3, RowX)
            Grid1.Focus()
        End If
        If e.KeyCode = Keys.Left Then
            Grid1.CurrentCell = Grid1.Item(0, Grid1.CurrentCell.RowIndex)
            Grid1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same bill-to-bill and payee checks as TBKeyDown; Grid1_KeyDown calls it for keys other than
    ''' Enter, Left, Insert and F4.
    ''' </summary>
    Sub GetPayee()
        If Grid1.CurrentCell.ColumnIndex = 3 Then
            If ((Grid1.CurrentRow.Cells("asset").Value = "D" And Grid1.CurrentRow.Cells(0).Value = "Credit") _
                Or (Grid1.CurrentRow.Cells("asset").Value = "C" And Grid1.CurrentRow.Cells(0).Value = "Debit")) _
                And Grid1.CurrentRow.Cells("onac").Value = "S" Then
                Frm_Bill2BillE.ShowDialog()

            End If
            If Grid1.CurrentRow.Cells("flag").Value = 29 And Grid1.CurrentRow.Cells(0).Value = "Credit" Then
                G_VPDateForm = 1 : Frm_VPayee.ShowDialog()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Enter moves 0 to 1 to 3 to 4. Any column past 3 goes to column 0 of the next row, or of
    ''' NewRowIndex when on the last row. e.Handled stops the grid's own downward move.
    ''' </summary>
    Private Sub Grid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid1.KeyDown
        If Initializing1 Then Exit Sub

        If e.KeyCode = Keys.Enter Then
            If Grid1.CurrentCell.ColumnIndex > 3 Then
                If Grid1.CurrentCell.RowIndex = Grid1.Rows.Count - 1 Then
                    Grid1.CurrentCell = Grid1.Item(0, Grid1.NewRowIndex)
                Else

                    Grid1.CurrentCell = Grid1.Item(0, Grid1.CurrentCell.RowIndex + 1)
                End If
            ElseIf Grid1.CurrentCell.ColumnIndex = 3 Then
                ' On the narration, Enter opens the bill-to-bill or payee dialog when its
                ' conditions hold; only when neither holds does it advance to the amount.
                If ((Grid1.CurrentRow.Cells("asset").Value = "D" And Grid1.CurrentRow.Cells(0).Value = "Credit") _
                    Or (Grid1.CurrentRow.Cells("asset").Value = "C" And Grid1.CurrentRow.Cells(0).Value = "Debit")) _
                    And Grid1.CurrentRow.Cells("onac").Value = "S" Then
                    Frm_Bill2BillE.ShowDialog()
                ElseIf (Grid1.CurrentRow.Cells(0).Value = "Credit") And Grid1.CurrentRow.Cells("flag").Value = 29 Then
                    G_VPDateForm = 1 : Frm_VPayee.ShowDialog()
                Else
                    Grid1.CurrentCell = Grid1.Item(4, Grid1.CurrentCell.RowIndex)
                End If
            ElseIf Grid1.CurrentCell.ColumnIndex = 1 Then
                Grid1.CurrentCell = Grid1.Item(3, Grid1.CurrentCell.RowIndex)
            ElseIf Grid1.CurrentCell.ColumnIndex = 0 Then
                Grid1.CurrentCell = Grid1.Item(1, Grid1.CurrentCell.RowIndex)

            End If
            e.Handled = True
        Else
            ' Left in the type column jumps to the narration of the row above; row 0 stays put.
            If e.KeyCode = Keys.Left Then
                If Grid1.CurrentCell.ColumnIndex = 0 Then

                    If Grid1.CurrentCell.RowIndex > 0 Then
                        Grid1.CurrentCell = Grid1.Item(3, Grid1.CurrentCell.RowIndex - 1)
                    End If
                End If
            Else
                ' Insert saves the whole group, exactly like ButtonUpDate.
                If e.KeyCode = Keys.Insert Then
                    ButtonUpDate_Click(sender, e)
                Else
                    ' F4 in the narration copies the narration from the row above and moves on to
                    ' the amount; the first row is ignored.
                    If e.KeyCode = Keys.F4 Then
                        If Grid1.CurrentRow.Index > 0 Then
                            If Grid1.CurrentCell.ColumnIndex = 3 Then
                                Grid1.CurrentCell.Value = Grid1.Item(3, Grid1.CurrentCell.RowIndex - 1).Value
                                Grid1.CurrentCell = Grid1.Item(4, Grid1.CurrentRow.Index)
                            End If
                        End If
                    Else
                        GetPayee()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets serviceagrno.grnogl to the current GR number for the selected outlet on the original
    ''' load date; runs only when the prompt returns Yes.
    ''' </summary>
    Private Sub ButtonGL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGL.Click
        If MsgBox("Are you sure? This will update this as  new Voucher Number and the reference to the old Voucher number will become Error Prone", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.DefaultButton3, "Caution: Changing GRNO will make the entry inconsistant") = MsgBoxResult.Yes Then
            ExecuteSQL("update serviceagrno set grnogl=" & G_GRNumber & " where outlet=" & ComboBox1.SelectedValue & " and datediff(d,txndt,'" & Format(m_OldTxndt, "dd MMM yyyy") & "')=0", 0, 999999999, "org")
        End If
    End Sub

    ''' <summary>
    ''' Same as ButtonGL_Click but updates grnocc.
    ''' </summary>
    Private Sub ButtonCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCC.Click
        If MsgBox("Are you sure? This will update this as  new Voucher Number and the reference to the old Voucher number will become Error Prone", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.DefaultButton3, "Caution: Changing GRNO will make the entry inconsistant") = MsgBoxResult.Yes Then
            ExecuteSQL("update serviceagrno set grnocc=" & G_GRNumber & " where outlet=" & ComboBox1.SelectedValue & " and datediff(d,txndt,'" & Format(m_OldTxndt, "dd MMM yyyy") & "')=0", 0, 999999999, "org")
        End If
    End Sub

    ''' <summary>
    ''' Same as ButtonGL_Click but updates grnobr.
    ''' </summary>
    Private Sub ButtonBR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBR.Click
        If MsgBox("Are you sure? This will update this as  new Voucher Number and the reference to the old Voucher number will become Error Prone", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.DefaultButton3, "Caution: Changing GRNO will make the entry inconsistant") = MsgBoxResult.Yes Then
            ExecuteSQL("update serviceagrno set grnobr=" & G_GRNumber & " where outlet=" & ComboBox1.SelectedValue & " and datediff(d,txndt,'" & Format(m_OldTxndt, "dd MMM yyyy") & "')=0", 0, 999999999, "org")
        End If
    End Sub

    ''' <summary>
    ''' Issues a new GR number through getgrp for the load date and company, and moves every voucher
    ''' of the group to it in one batch; vbTab only separates the statements. The returned number
    ''' replaces m_GRNO and G_GRNumber, so later delete and update target the new number.
    ''' </summary>
    Private Sub ButtonBRNO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBRNO.Click
        If MsgBox("Are you sure? This will create a new Voucher Number and the reference to the old Voucher number will become Error Prone", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.DefaultButton3, "Caution: Changing GRNO will make the entry inconsistant") = MsgBoxResult.Yes Then
            Dim SQL As String
            Dim DR1 As DataRow
            SQL = " set nocount on declare @grno int" & vbTab &
                    "exec getgrp '" & Format(m_Txndt, "dd MMM yyyy") & "'," & m_Company & ",@grno out"
            SQL += " update vouchers set grno=@grno "
            SQL += " WHERE GRNO = " & m_GRNO
            SQL += " AND FY = " & m_FY
            SQL += " AND datediff(d,TXNDT,'" & G_GrDate & "')=0 " _
                    & " set nocount off select grno=@grno "
            DR1 = GetDR(SQL, 0, 1000000)
            If Not IsNothing(DR1) Then
                m_GRNO = DR1.Item("grno")
                G_GRNumber = m_GRNO
            End If
            ' The label is rewritten whether or not a number came back.
            Label2.Text = "GR No." & m_GRNO
        End If

    End Sub


    Private Sub EditGSTDetailsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditGSTDetailsToolStripMenuItem.Click
        ' G_VCHGST is set to 1 before the GST details dialog opens.
        G_VCHGST = 1
        Frm_VCHGST.ShowDialog()
    End Sub


    ''' <summary>
    ''' Enables the GST items only for account numbers 105 to 110, and the TDS items only for 104 or
    ''' 111, based on the current row's actnum.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        EditGSTDetailsToolStripMenuItem.Enabled = (Grid1.CurrentRow.Cells("actnum").Value >= 105 And Grid1.CurrentRow.Cells("actnum").Value <= 110)
        EditTDSDetailsToolStripMenuItem.Enabled = (Grid1.CurrentRow.Cells("actnum").Value = 104 Or Grid1.CurrentRow.Cells("actnum").Value = 111)
        UpdateTDSDetailsToolStripMenuItem.Enabled = (Grid1.CurrentRow.Cells("actnum").Value = 104 Or Grid1.CurrentRow.Cells("actnum").Value = 111)
        UpdateGSTDetailsToolStripMenuItem.Enabled = (Grid1.CurrentRow.Cells("actnum").Value >= 105 And Grid1.CurrentRow.Cells("actnum").Value <= 110)
    End Sub

    Private Sub EditTDSDetailsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditTDSDetailsToolStripMenuItem.Click
        ' The TDS dialog receives the current row's account number through G_CallerID.
        G_CallerID = Grid1.CurrentRow.Cells("actnum").Value
        G_VCHGST = 1
        Frm_VCHTDS.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reuses the single-row write; "Done" appears only when PostThisVoucher reached its UPDATE
    ''' without error.
    ''' </summary>
    Private Sub UpdateTDSDetailsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UpdateTDSDetailsToolStripMenuItem.Click

        PostThisVoucher()
        If m_Posted Then MsgBox("Done")
    End Sub

    ''' <summary>
    ''' Same single-row write as the TDS update item, offered for GST accounts.
    ''' </summary>
    Private Sub UpdateGSTDetailsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UpdateGSTDetailsToolStripMenuItem.Click

        PostThisVoucher()
        If m_Posted Then MsgBox("Done")
    End Sub
End Class
