''' <summary>
''' Shows, in a grid, the advance receipts recorded against bookings for the banquet entry chosen in
''' the combo box, either all of them or only those dated on the picked day, and lets the user
''' delete the current receipt through a stored procedure. One dataset holds both the combo list
''' ("cb") and the grid rows ("dgv1"). Load binds the combo, restores its saved position and only
''' then sets Started, so that MakeDGV and the selection handler do nothing until binding is done.
''' </summary>
Public Class Frm_BNQAdvReg
    Dim SQL As String
    Dim DS As New DataSet
    Dim Started As Boolean
    Sub MakeDGV()
        ' Binding and SetIndex during Load raise change events; this guard stops them querying
        ' before a selection exists.
        If Not Started Then Exit Sub
        ' Counting days from a fixed base date compares calendar days only, so the time part of
        ' txndt is ignored; "1=1" lists every date.
        If RadioButton1.Checked Then SQL = "1=1" Else SQL = "datediff(d,'1/1/90',txndt) = datediff(d,'1/1/90','" + FormatDate(Me.DateTimePicker1.Value, "dd MMM yyyy") + "')"
        ' Payment codes 0, 1 and 2 read Cash, Credit Card and DD/Cheque; any other code shows 'GL
        ' Account' followed by crname.
        ExecuteSQLDs(DS, "select a.ctrlno ctrlno,advrno [Advance Receipt No.],convert(varchar(20),a.txndt,103) [Receipt Date],b.name [Guest Name]," + _
                     "convert(varchar(20),b.sdof,103) [Function Date],convert(varchar(20),a.amount) [Amount of Advance],case when a.mop=0 then 'Cash' when a.mop=1 " + _
                     "then 'Credit Card' when a.mop=2 then 'DD/Cheque' else 'GL Account'+a.crname end [Mode of Payment],a.usernm [Entry By]," + _
                     " bnqctrlno [Booking Reg. No.] from banqadv a join banquet b on a.bnqctrlno=b.ctrlno where b.bnqno=" & _
                     Me.ComboBox1.SelectedValue & "and " & SQL & " order by datediff(d,'1/1/90',a.txndt), a.advrno", "dgv1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("dgv1")
        ' ctrlno stays in the table but is hidden, because the delete handler reads it from the
        ' current row.
        DGV1.Columns("ctrlno").Visible = False
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_BNQAdvReg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_BNQAdvReg_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
    End Sub

    Private Sub Frm_BNQAdvReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Started = False
        Me.DateTimePicker1.Value = Now
        ExecuteSQLDs(DS, "select * from banqmaster order by name", "cb", 10000000, 0, "org")
        With Me.ComboBox1
            .DataSource = DS.Tables("cb")
            .DisplayMember = "name"
            .ValueMember = "bnqno"
        End With
        ' Restores the index stored under key 5, which ComboBox1_SelectedIndexChanged saves with
        ' SetCatelog.
        SetIndex(Me.ComboBox1, CInt(GetCatelog(Me, 5, 0)))
        Started = True
        MakeDGV()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Me.DateTimePicker1.Visible = Me.RadioButton2.Checked
        MakeDGV()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Reads RadioButton2 like its sibling handler, so either event leaves the same visibility.
        Me.DateTimePicker1.Visible = Me.RadioButton2.Checked
        MakeDGV()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Not Started Then Exit Sub
        SetCatelog(Me, 5, Me.ComboBox1.SelectedIndex, "NIL")
        MakeDGV()
    End Sub

    Private Sub DeleteThisReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisReceiptToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If MsgBox("Are you sure", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "D e l e t i o n") <> vbYes Then Exit Sub
        Try
            ' Errors are only shown; the grid reloads either way.
            ExecuteSQL("exec sptbadvd " & DGV1.CurrentRow.Cells("ctrlno").Value, 0, 999999999, "org")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        MakeDGV()
    End Sub
End Class
