''' <summary>
''' Deletes access-log rows for a date range picked in the form, optionally narrowed to chosen
''' actions and computers, then logs the deletion itself. Load fills two check lists from the
''' database, each with an "All" entry at index 0. InitAccLOG reads those lists to build the delete
''' statement step by step (date range, then actions, then computers), runs it, and inserts a
''' type-251 entry recording the statement used.
''' </summary>
Public Class Frm_AccLogInit
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL, SQL1, SQL2, SQL3, STR1, STR2 As String
    Sub InitAccLOG()
        ' Dates are compared as whole day counts from a fixed base, so times are ignored and both
        ' ends are included: DP1 = 1 Mar and DP2 = 3 Mar removes rows dated 1, 2 and 3 Mar.
        SQL = "delete   from acclog where datediff(d,'1/1/80',txndt) between datediff(d,'1/1/80','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/80','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')"
        SQL1 = ""
        ' Index 0 is "All Actions" from Load, so the loop starts at 1; if it is checked, no action
        ' filter is added.
        If ListView1.Items(0).Checked = False Then
            STR1 = "("
            Dim mFound As Boolean = False
            For icount = 1 To ListView1.Items.Count - 1
                If ListView1.Items(icount).Checked = True Then
                    ' The code comes from subitem 1, filled in Load, and is added without quotes.
                    STR1 = STR1 & ListView1.Items(icount).SubItems(1).Text & ","
                    mFound = True
                End If
            Next
            If Not mFound Then
                MsgBox("Actions are not selected") : Exit Sub
            Else
                ' Drops the trailing comma, so "(3,7," becomes "(3,7" and the appended ")" gives
                ' "(3,7)".
                STR1 = Mid(STR1, 1, (Len(STR1) - 1))
                SQL1 = SQL & " and txntype in " & STR1 & ")"
            End If
        Else
            SQL1 = SQL
        End If
        SQL2 = ""
        If ListView2.Items(0).Checked = False Then
            STR2 = "("
            Dim mFound As Boolean = False
            For icount = 1 To ListView2.Items.Count - 1
                If ListView2.Items(icount).Checked = True Then
                    ' Apostrophes in names are doubled so they stay inside the quoted string.
                    STR2 = STR2 & "'" & Replace(Trim(ListView2.Items(icount).Text), "'", "''") & "',"
                    mFound = True
                End If
            Next
            If Not mFound Then
                ' Leaves before any statement runs, so nothing is deleted.
                MsgBox("Computers are not selected") : Exit Sub
            Else
                STR2 = Mid(STR2, 1, (Len(STR2) - 1))
                SQL2 = SQL1 & " and computer in " & STR2 & ")"
            End If
        Else
            SQL2 = SQL1
        End If
        SQL3 = SQL2
        ExecuteSQL(SQL3, 0, 999999999, "org")
        ' Runs after the delete, so this entry is not removed by it.
        ExecuteSQL("insert into acclog (narration,txntype) values('Access Log initialised-" & MkSQLStr(SQL3) & "',251)", 0, 999999999, "org")
        MsgBox("The access Log has been deleted for the given period as requested", MsgBoxStyle.OkOnly, "Access Log Deletion")
    End Sub
    Private Sub ButtonRefresh_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRefresh.Click
        InitAccLOG()
    End Sub

    Private Sub ButtonExit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_AccLogInit_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_AccLogInit_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_AccLogInit_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim lv As New ListViewItem
        ExecuteSQLDs(DS, "select distinct upper(computer) computer from acclog order by computer", "comp", 10000000, 0, "org")
        ListView2.Items.Add("All Computers")
        For icount = 0 To DS.Tables("comp").Rows.Count - 1
            lv = ListView2.Items.Add(GiveNull(DS.Tables("comp").Rows(icount).Item("computer"), "..", 0))
        Next

        ListView1.Items.Add("All Actions")
        ' Code 251 is left out, so the deletion entry type is never offered as a filter.
        ExecuteSQLDs(DS, "select * from acclogaction where code<>251 order by action", "act", 10000000, 0, "org")
        For icount = 0 To DS.Tables("act").Rows.Count - 1
            lv = ListView1.Items.Add(DS.Tables("act").Rows(icount).Item("action"))
            ' InitAccLOG reads this code back as subitem 1.
            lv.SubItems.Add(DS.Tables("act").Rows(icount).Item("code"))
        Next
    End Sub
End Class
