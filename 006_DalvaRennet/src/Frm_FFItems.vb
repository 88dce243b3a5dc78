' Lists the items of control number G_FFCtrlno with their stock status and open issue record, plus
' a count per status. Checked in-stock items can be issued to a named recipient. BRefresh reloads
' both grids on load and after each issue, keeping the scroll position. Text compare mode makes
' the status string checks case-insensitive.
Option Compare Text

Public Class Frm_FFItems
    Sub BRefresh()
        Dim dst As DataSet = New DataSet
        Dim selectedrowindex As Integer = 0
        Dim currowindex As Integer
        Dim fdsplyrowindex As Integer
        If Not IsNothing(DGV1.CurrentRow) Then
            selectedrowindex = 1
            currowindex = DGV1.CurrentRow.Index
            fdsplyrowindex = DGV1.FirstDisplayedScrollingRowIndex
        End If
        ExecuteSQLDs(dst, "select ffitems.icode,pdate,case when ffitems.status=' ' then 'In Stock' when ffitems.status='I' then 'Issued' when ffitems.status='C' then 'Disposed' else 'Unknwon' end as [Current Status],Pvalue,CValue,ffhist.IssuedTo,txndt from ffitems " & _
                     " left join ffhist on ffhist.status='' and ffhist.icode=ffitems.icode where ffitems.ctrlno=" & G_FFCtrlno, "1", 10000000, 0, "org")
        DGV1.DataSource = dst.Tables("1")
        DGV1.Columns("icode").Visible = False
        If selectedrowindex = 1 Then
            ' Reapplies the saved indices only if they are still in range. With old first row 5
            ' and current row 12 but only 10 rows now, the grid scrolls back to row 5 and the
            ' current cell stays where binding put it.
            If fdsplyrowindex < DGV1.Rows.Count Then
                DGV1.FirstDisplayedScrollingRowIndex = fdsplyrowindex
                If currowindex < DGV1.Rows.Count Then
                    DGV1.CurrentCell = DGV1(0, currowindex)
                End If
            End If
        End If

        ' Same DataSet under table name 2, with one count per status code.
        ExecuteSQLDs(dst, "select case when ffitems.status=' ' then 'In Stock' when ffitems.status='I' then 'Issued' when ffitems.status='C' then 'Disposed' else 'Unknwon' end as [Current Status],count(*) cnt from ffitems where ctrlno=" & G_FFCtrlno & " Group by status", "2", 10000000, 0, "org")
        DGV2.DataSource = dst.Tables("2")
        DGV2.Columns(0).Width = 200
        DGV2.Columns(1).Width = 100
    End Sub

    Private Sub Frm_FFItems_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_FFItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BRefresh()
    End Sub

   
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

  
    Private Sub IssueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IssueToolStripMenuItem.Click
        Dim Tstr As String
        Dim i As Integer

        ' Checks every ticked row before any write, so one item that is not in stock stops the
        ' whole issue.
        For i = 0 To DGV1.Rows.Count - 1

            If DGV1.Rows(i).Cells("check").Value = True Then
                If DGV1.Rows(i).Cells("Current Status").Value <> "In Stock" Then
                    MsgBox("Some of the selected Items are not in stock..Can not issue")
                    Exit Sub
                End If
            End If

        Next
        For i = 0 To DGV1.Rows.Count - 1

            If DGV1.Rows(i).Cells("check").Value = True Then
                ' Adds an open history row dated from the picker and marks the item Issued. Single
                ' quotes in the recipient and user name are doubled.
                Tstr = "insert into ffhist (icode,txndt,status,issuedto,usernm) values (" & DGV1.Rows(i).Cells("icode").Value & ",'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "',' ','" & Replace(TBIssuedto.Text, "'", "''") & "','" & Replace(User.Name, "'", "''") & "') update ffitems set status='I' where icode=" & DGV1.Rows(i).Cells("icode").Value
                ExecuteSQL(Tstr, 1, 999999999, "org")

            End If

        Next
        BRefresh()
    End Sub

    Private Sub Frm_FFItems_Load_1() Handles MyBase.Load

    End Sub
End Class
