' Shows one guest's advance receipts and lets the user delete, edit, reprint or move a receipt
' between the main and split sides. Populate reads the guest selected by the global G_CO_GNo,
' fills the header labels, and binds the receipts to Grid1. Every action reads the hidden cno
' column of the current row, so Populate's column order must match the handlers. Changes go
' through ExecuteSQL and are followed by Populate, and usually by a refresh of Frm_Occupancy.
' Option Compare Text makes string comparisons such as the split = "Y" test ignore case.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_AdvInd

    Private Sub Frm_AdvInd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Delete and edit take the same PWCheck1 result, so they are always enabled or disabled
        ' together.
        DeleteTheAdvanceReceiptToolStripMenuItem.Enabled = PWCheck1(86, 0, 0, 0)
        EditADvanceReceiptToolStripMenuItem.Enabled = PWCheck1(86, 0, 0, 0)
        Populate()
    End Sub

    Friend Sub Populate()
        Using icn As New SqlConnection(CnString)
            icn.Open()
            ' Only the first row is read, so a gno with no guest or room match makes Rows(0) below
            ' throw.
            Dim dat As New SqlDataAdapter("select name,eno,rnoa,ci_date,co_date from guest join room on guest.rno=room.rno where guest.gno = " & G_CO_GNo, icn)
            Dim ds As New DataSet
            Dim datefrom As String

            dat.Fill(ds, "guest")
            Label1.Text = "Guest : " & ds.Tables(0).Rows(0).Item(0)
            Label2.Text = "Entry No : " & ds.Tables(0).Rows(0).Item(1) & " Room No. : " & ds.Tables(0).Rows(0).Item(2)
            Label3.Text = "Check-In : " & Format(ds.Tables(0).Rows(0).Item(3), "dd MMM yyyy")
            ' A DBNull co_date leaves the check-out label empty rather than failing in CDate.
            If IsDBNull(ds.Tables(0).Rows(0).Item(4)) Then
                Label4.Text = "Check-Out : "
            Else
                Label4.Text = "Check-Out : " & Format(CDate(ds.Tables(0).Rows(0).Item(4)), "dd MMM yyyy")
            End If

            ' Column positions are fixed by this select: 3 receipt no, 7 ddf, 8 cno, 9 Narration.
            ' ddf is seconds since 1/1/1999 and gives the sort order, because the style-3 text
            ' date (dd/mm/yy) sorts wrongly as text, e.g. "10/12/23" sorts after "05/01/24".
            datefrom = "select [Txn. Date]=convert(varchar(20),txndt,3),[Account]=coname,[Main/ Split] = case when split='Y' then 'Split' else 'Main' end, [Receipt NO]=ano,[Room No]=rno,[Amount]=convert(varchar(20),amount),[MOP]=case when mop=1 then 'Cash' when mop = 2 then 'Credit Card' when mop=3 then 'DD/Cheque' when mop=4 then 'GL Account' end,datediff(s,'1/1/1999',txndt) ddf,cno,Narration,company,split from guest_view_adv where gno = " & G_CO_GNo & " order by ddf "
            ' Clear empties the rows but keeps the "guest" table, so the receipts land in a second
            ' table that is bound by name.
            ds.Clear()
            dat.SelectCommand = New SqlCommand(datefrom, icn)
            dat.Fill(ds, "guest1")
            Grid1.DataSource = ds.Tables("guest1")
            Grid1.Columns(0).Width = 60
            Grid1.Columns(1).Width = 120
            Grid1.Columns(2).Width = 80
            Grid1.Columns(3).Width = 40
            Grid1.Columns(4).Width = 40
            Grid1.Columns(5).Width = 70
            ' ddf and cno are hidden but stay in the grid, because every handler reads cno from
            ' Cells(8).
            Grid1.Columns(7).Visible = False
            Grid1.Columns(8).Visible = False
            Grid1.Columns(9).Width = 250
            Grid1.Columns("company").Visible = False
            Grid1.Columns("split").Visible = False
            Me.Text = "Advance Receipt Entries of " & Label1.Text

        End Using
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Populate()
    End Sub

    Private Sub DeleteTheAdvanceReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteTheAdvanceReceiptToolStripMenuItem.Click
        Try
            ' A row whose cno is 0 has no receipt to act on. A missing current row throws and is
            ' reported by the Catch.
            If Grid1.Rows(Grid1.CurrentRow.Index).Cells(8).Value = 0 Then
                Exit Sub
            End If
            If MsgBox("If the room is already checked-Out you may require special permission for deleting this Receipt....You may be rejected from the server end, if you are not permitted to deleted advance receipt after checkout" & vbCr & vbCr & vbCr & "Shall we proceed to delete this Advance Receipt?" & vbCr & "Are you sure ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Advance Receipt No. " & Grid1.Rows(Grid1.CurrentRow.Index).Cells(3).Value) = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim Cmd As String
            ' The user name has its single quotes doubled so it stays inside the string literal
            ' passed to pbpa1508.
            Cmd = "exec pbpa1508 " & Grid1.Rows(Grid1.CurrentRow.Index).Cells(8).Value & ",'" & Replace(User.Name & "", "'", "''") & "'," & User.Number
            ExecuteSQL(Cmd, 0, 999999999, "org")
            Populate()
            ' Refreshes the occupancy form so its totals reflect the deleted advance.
            Frm_Occupancy.Btn_Refresh_Click(sender, e)
            MsgBox("Advance Entry Deleted Successfully")
        Catch x As Exception
            MsgBox(x.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
        Frm_Occupancy.Btn_Refresh_Click(sender, e)
    End Sub

    Private Sub EditADvanceReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditADvanceReceiptToolStripMenuItem.Click
        If Grid1.Rows(Grid1.CurrentRow.Index).Cells(8).Value = 0 Then
            Exit Sub
        End If
        ' The cno and the caller code reach Frm_AdvEdit through globals, so both must be set
        ' before ShowDialog.
        G_GCNo = CInt(Grid1.Rows(Grid1.CurrentRow.Index).Cells(8).Value)
        G_EditAdvCaller = 1
        Frm_AdvEdit.ShowDialog()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' Moving a receipt between main and split is offered only for rows whose company column
        ' equals 1.
        MainSplitTSMI.Enabled = Grid1.CurrentRow.Cells("company").Value = 1
    End Sub

    Private Sub PrintDuplicateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDuplicateToolStripMenuItem.Click
        ' Reprints the receipt identified by the current row's cno.
        Module3.PrintAdvance(CInt(Grid1.Rows(Grid1.CurrentRow.Index).Cells(8).Value), 1)
    End Sub

    Private Sub Grid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    Private Sub MainSplitTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainSplitTSMI.Click
        Me.Cursor = Cursors.WaitCursor

        Dim fromsplit, tosplit As String
        ' Any value other than "Y" (case ignored) is treated as main, so the toggle always moves
        ' the receipt to the opposite side.
        If Grid1.CurrentRow.Cells("split").Value = "Y" Then
            fromsplit = "Y" : tosplit = "N"
        Else
            fromsplit = "N" : tosplit = "Y"
        End If
        G_GCNo = CInt(Grid1.CurrentRow.Cells("cno").Value)

        Try
            Dim advdr, guestdr, billdr As DataRow
            Dim brno As Integer
            Dim str As String
            advdr = GetDR("select * from advance where cno = " & G_GCNo, 0, 1000000)
            guestdr = GetDR("select * from guest where gno=" & advdr("gno"), 0, 1000000)

            ' A null brno becomes 0, and then only the flag update runs. Otherwise the
            ' bill-history rows for both sides are recomputed too.
            brno = CInt(GiveNull(guestdr("brno"), 0, 0))
            str = "update advance set split='" & tosplit & "' where cno=" & G_GCNo
            If brno <> 0 Then
                billdr = GetDR("select * from billhist1 where brno=" & guestdr("brno") & " and split = '" & fromsplit & "' and company = " & advdr("company"), 0, 1000000)
                ' The batch runs the update, then pbvc on the bill of the side being left and then
                ' on the side being joined. Each step checks @@error and jumps to e_error, which
                ' rolls back and raises, so all three steps commit together or none of them do.
                str = "begin transaction " & str & " if @@error<>0 goto e_error exec pbvc " & billdr("cno") & _
                " if @@error<>0 goto e_error"

                billdr = GetDR("select * from billhist1 where brno=" & guestdr("brno") & " and split = '" & tosplit & "' and company = " & advdr("company"), 0, 1000000)
                str = str & " exec pbvc " & billdr("cno") & _
                " if @@error<>0 goto e_error commit transaction return e_error: " & _
                " rollback transaction raiserror('Error in editing Advance after checked out',16,-1)"
            End If
            ExecuteSQL(str, 0, 999999999, "org")
            If brno <> 0 Then
                ' The after-checkout change is recorded in acclog with txntype 10, the receipt and
                ' guest numbers, the quote-escaped guest name and the check-out date.
                ExecuteSQL("insert into acclog (narration,gno,txntype) values ('Advance Receipt No." & G_GCNo & " Edited after checkout GNO=" & advdr("gno") & " Guest Name : " & Replace(guestdr("name").ToString(), "'", "''") & " CO-Date " & Format(guestdr("co_date"), "dd MMM yyyy") & "'," & advdr("gno") & ",10)", 0, 999999999, "org")
            End If
        Catch x As Exception
            MsgBox(x.Message)
        End Try

        ' This runs even when recalculation failed, so the grid always shows the flag as it is
        ' stored.
        Populate()
        ' The wait cursor set at the start is restored only here, after the reload.
        Me.Cursor = Cursors.Default

    End Sub
End Class
