''' <summary>
''' Lists the bookings of the banquet picked in ComboBox1, with each booking's function type, hall
''' and total advance received, and lets a context menu on the grid display a booking, take a cash
''' advance for it, show its advances or cancel it. Load binds the combo to banqmaster and only then
''' sets Started, so UpDateDGV queries only after the combo is bound; every filter control and the
''' refresh button call UpDateDGV. The one DataSet DS holds both the combo table "cb" and the grid
''' table "dgv", and only "dgv" is refilled. Each menu action puts the row's Reg.No in the shared
''' G_BnqCtrlno before opening its dialog.
''' </summary>
Public Class Frm_BnqReg
    Dim DS As New DataSet
    ''' <summary>
    ''' False while Load binds the combo, so the SelectedIndexChanged events raised during binding
    ''' do not run a query.
    ''' </summary>
    Dim Started As Boolean

    Sub UpDateDGV()
        ' No query before Load has finished, or when nothing is selected (index -1, as with an
        ' empty banqmaster).
        If Not Started Or ComboBox1.SelectedIndex < 0 Then Exit Sub
        ' Function and Venue are looked up by ctrlno in banqfunction and banqhall. Advance sums
        ' the booking's banqadv amounts cast to money, and isnull shows 0 for a booking with no
        ' advances.
        Dim SQL As String = "select ctrlno [Reg.No],name [Guest Name],dob [Booking Date],sdof [Function Start],edof [Function End]," & _
            "(select name from banqfunction where ctrlno=banquet.ftype) [Function],(select name from banqhall where ctrlno=banquet.hall) Venue," & _
            "isnull((select sum(cast(amount as money)) from banqadv where bnqctrlno=banquet.ctrlno),0) Advance,status from banquet where bnqno=@bnqno"
        ' Status 'C' marks a cancelled booking; a null status counts as not cancelled through
        ' isnull.
        If Not CheckBoxCancelled.Checked Then SQL = SQL & " and isnull(status,'')<>'C'"
        SQL = SQL & " order by sdof"
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter(SQL, CN)
            DA.SelectCommand.Parameters.AddWithValue("@bnqno", ComboBox1.SelectedValue)
            ' Fill adds rows to an existing table, so "dgv" is passed to DSClear before each
            ' refill.
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        ' These column names must match the aliases in the query above.
        DGV1.Columns("Booking Date").DefaultCellStyle.Format = "dd MMM yyyy"
        DGV1.Columns("Function Start").DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
        DGV1.Columns("Function End").DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
        DGV1.Columns("Advance").DefaultCellStyle.Format = "#0.00"
        DGV1.Columns("Advance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Status stays in the table, hidden, because ContextMenuStrip1_Opening reads it from the
        ' current row.
        DGV1.Columns("status").Visible = False
    End Sub

    Private Sub Frm_BnqReg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_BnqReg_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_BnqReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Started = False
        ExecuteSQLDs(DS, "select * from banqmaster order by name", "cb", 10000000, 0, "org")
        With ComboBox1
            .DataSource = DS.Tables("cb")
            .DisplayMember = "name"
            .ValueMember = "bnqno"
        End With
        SetIndex(ComboBox1, 0)
        Started = True
        UpDateDGV()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        UpDateDGV()
    End Sub

    Private Sub CheckBoxCancelled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCancelled.CheckedChanged
        UpDateDGV()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        UpDateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' With no current row the menu does not open, so the item handlers, which all read
        ' DGV1.CurrentRow, do not run.
        If IsNothing(DGV1.CurrentRow) Then e.Cancel = True : Exit Sub
        ' Cancelled and billed bookings take no more advances and cannot be cancelled again.
        Dim Open As Boolean = GiveNull(DGV1.CurrentRow.Cells("status").Value, "") <> "C" And GiveNull(DGV1.CurrentRow.Cells("status").Value, "") <> "B"
        ReceiveAdvanceToolStripMenuItem.Enabled = Open
        CancelBookingToolStripMenuItem.Enabled = Open
    End Sub

    Private Sub DisplayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayToolStripMenuItem.Click
        ' The Reg.No column is banquet.ctrlno, handed to the dialog through the shared
        ' G_BnqCtrlno.
        G_BnqCtrlno = DGV1.CurrentRow.Cells("Reg.No").Value
        Frm_BNQDisp.ShowDialog()
    End Sub

    Private Sub ReceiveAdvanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiveAdvanceToolStripMenuItem.Click
        G_BnqCtrlno = DGV1.CurrentRow.Cells("Reg.No").Value
        ' Val gives 0 for an empty reply (Cancel) or text without a leading number, and both fall
        ' to the exit below; "1500.5abc" gives 1500.5.
        Dim Amount As Decimal = Val(InputBox("Amount of Advance (Cash) for Reg.No " & G_BnqCtrlno, "Receive Advance", "0"))
        If Amount <= 0 Then Exit Sub
        Try
            ' advrno is one more than the largest in all of banqadv, or 1 when it is empty. The
            ' amount is stored as two-decimal text (1500.5 becomes "1500.50"), which the grid
            ' query casts back to money. The prompt asks for cash, and mop is written as 0.
            ExecuteSQLWithParams("insert into banqadv (advrno,amount,bnqctrlno,crname,mop,txndt,usernm) select isnull(max(advrno),0)+1,@amount,@bnqctrlno,'',0,getdate(),@usernm from banqadv", _
                New SqlClient.SqlParameter("@amount", Format(Amount, "#0.00")), New SqlClient.SqlParameter("@bnqctrlno", G_BnqCtrlno), New SqlClient.SqlParameter("@usernm", User.Name))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Refreshes the grid so the Advance column includes the new amount.
        UpDateDGV()
    End Sub

    Private Sub AdvanceDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvanceDetailsToolStripMenuItem.Click
        G_BnqCtrlno = DGV1.CurrentRow.Cells("Reg.No").Value
        Frm_BnqAdvDet.ShowDialog()
    End Sub

    Private Sub CancelBookingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBookingToolStripMenuItem.Click
        G_BnqCtrlno = DGV1.CurrentRow.Cells("Reg.No").Value
        Frm_BNQCancel.ShowDialog()
    End Sub
End Class
