''' <summary>
''' Lists advance receipts from guest_view_adv in a grid, filtered by one of three radio-button
''' modes (all, a date period or a single day) or, when none of them is checked, by guests with a
''' nonzero gno in the room table, and also by a method-of-payment combo. FillGrid is the single
''' path that queries: every filter change, date step, refresh, delete and the form load end in it.
''' Each call also builds a second query and a title that ButtonPrint later passes to the report
''' viewer through G_Cry. Context-menu items act on the current row's cno: edit through Frm_AdvEdit,
''' print a duplicate, or run a stored procedure and refill.
''' </summary>
Public Class Frm_AdvRegister
    ''' <summary>
    ''' Stays False until Load has set ComboBox1, so FillGrid ignores the radio and picker events
    ''' raised while the form is being built.
    ''' </summary>
    Dim Started As Boolean
    Dim Fields As String
    Dim Fields1 As String
    Dim SQL As String
    ''' <summary>
    ''' ADVSQL and ADVTitle keep what the last FillGrid built, so Print reports the filter the grid
    ''' was last loaded with.
    ''' </summary>
    Dim ADVSQL As String
    Dim ADVTitle As String
    ''' <summary>
    ''' One DataSet is kept for the form's life, and the grid is bound to its "adv" table after each
    ''' query.
    ''' </summary>
    Dim DS As New DataSet
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_AdvRegister_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_AdvRegister_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call Me.Dispose()
    End Sub

    ''' <summary>
    ''' Steps the single-day date forward, and DateTimePicker1_ValueChanged then refills the grid.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
    End Sub
    ''' <summary>
    ''' Shows the day picker only in single-day mode and the period control only in period mode.
    ''' Switching radio buttons raises CheckedChanged on both the old and the new button, so
    ''' FillGrid runs twice.
    ''' </summary>
    Sub SetDatePicker()
        GroupBox1.Visible = RBSpecific.Checked
        ActiveDPNet1.Visible = RBPeriod.Checked
        Call FillGrid()
    End Sub
    Private Sub RBShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBShowAll.CheckedChanged
        SetDatePicker()
    End Sub

    Private Sub RBPeriod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBPeriod.CheckedChanged
        SetDatePicker()
    End Sub



    Private Sub RBSpecific_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSpecific.CheckedChanged
        SetDatePicker()


    End Sub
    Sub FillGrid()
        Dim MOP_Select As String
        Dim MOP_Text As String
        If Started = False Then
            Exit Sub
        End If
        ' Saves the current row and scroll position before rebinding, so the view can be put back
        ' afterwards.
        Dim CRSet As Integer = 0
        Dim CR, FDI As Integer
        If IsNothing(DGV1.CurrentRow) = False Then
            CRSet = 1
            CR = DGV1.CurrentRow.Index
            FDI = DGV1.FirstDisplayedScrollingRowIndex
        End If
        ' Index 0 means every payment method, and "1=1" keeps the WHERE clause valid. Any other
        ' index is used directly as the mop code: index 2 gives "mop=2", which the CASE below
        ' labels Credit Card. The combo items must therefore stay in mop-code order.
        Select Case ComboBox1.SelectedIndex
            Case 0
                MOP_Select = "1=1"
                MOP_Text = ""

            Case Else
                MOP_Select = "mop=" & ComboBox1.SelectedIndex
                MOP_Text = "MOP : " & ComboBox1.SelectedIndex

        End Select
        ' Grid columns: cno comes first and is hidden later. The positional widths set below
        ' depend on this order. Amount is returned as text, and ddf is a day count that is also
        ' hidden.
        Fields = " cno,[Txn.Date]=convert(varchar(20),txndt,6),[Account]=coname,[Receipt NO]=cast(ano as numeric),[Room No]=rtrim((select rnoa from room where rno=guest_view_adv.rno)),[Guest]=name,[Amount]=convert(varchar(20),amount),[MOP]=case when mop=1 then 'Cash' when mop = 2 then 'Credit Card' when mop=3 then 'DD/Cheque' when mop=4 then 'GL Account' end,[GR No]=eno,Narration,[User Name]=usernm,datediff(d,'1/1/2000',txndt) ddf"
        ' Report columns differ from the grid's: raw txndt, numeric Amount, an unnamed seconds
        ' count, and split.
        Fields1 = " [Txn.Date]=txndt,[Account]=coname,[Receipt NO]=cast(ano as numeric),[Room No]=rtrim((select rnoa from room where rno=guest_view_adv.rno)),[Guest]=name,Amount,[MOP]=case when mop=1 then 'Cash' when mop = 2 then 'Credit Card' when mop=3 then 'DD/Cheque' when mop=4 then 'GL Account' end,datediff(s,'1/1/1999',txndt),cno,[GR No]=eno,Narration,[User Name]=usernm,split,datediff(d,'1/1/2000',txndt) ddf"

        If RBShowAll.Checked Then
            SQL = "select " & Fields & " from guest_view_adv where " & MOP_Select & " order by cno desc"
            ADVSQL = "select " & Fields1 & " from guest_view_adv where " & MOP_Select
            ADVTitle = "Advance Details "
        Else
            If RBPeriod.Checked Then
                ' Both sides are whole-day counts from the same base date, so the time of day in
                ' txndt is ignored and both ends of the period are included. The grid shows newest
                ' first, while the report query sorts oldest first.
                SQL = "select " & Fields & " from guest_view_adv where datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd/MMM/yy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd/MMM/yy") & "') and " & MOP_Select & " order by txndt desc"
                ADVSQL = "select " & Fields1 & " from guest_view_adv where datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd/MMM/yy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd/MMM/yy") & "') and " & MOP_Select & " order by txndt"
                ADVTitle = "Advance Details - Period From " & FormatDate(ActiveDPNet1.DP1.Value, "dd/MMM/yy") & " To " & FormatDate(ActiveDPNet1.DP2.Value, "dd/MMM/yy")
            Else
                If RBSpecific.Checked Then
                    ' Matches a single calendar day by comparing day counts, so entries at any
                    ' time on that day are included.
                    SQL = "select " & Fields & " from guest_view_adv where datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90','" & FormatDate(DateTimePicker1.Value, "dd/MMM/yy") & "') and " & MOP_Select & " order by cno desc"
                    ADVSQL = "select " & Fields1 & " from guest_view_adv where datediff(d,'1/1/90',txndt)=datediff(d,'1/1/90','" & FormatDate(DateTimePicker1.Value, "dd/MMM/yy") & "') and " & MOP_Select
                    ADVTitle = "Advance Details - Date : " & FormatDate(DateTimePicker1.Value, "dd/MMM/yy")
                Else
                    ' Reached when none of the three radio buttons is checked. The title is
                    ' stamped with today's date rather than a picker value.
                    SQL = "select " & Fields & " from guest_view_adv where gno in (select gno from room where gno<>0) " & " and " & MOP_Select & " order by cno desc"
                    ADVSQL = "select " & Fields1 & " from guest_view_adv where gno in (select gno from room where gno<>0) " & " and " & MOP_Select
                    ADVTitle = "Advance Details - of Resident Guests as of " & Format(Today, "dd MMM yyyy")
                End If
            End If
        End If
        ' MOP_Text is appended with no separator, for example "Advance Details MOP : 1".
        ADVTitle = ADVTitle & MOP_Text
        ExecuteSQLDs(DS, SQL, "adv", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("adv")
        Dim q As Decimal
        q = 0
        ' Amount comes back as varchar text and is converted implicitly when added to the Decimal.
        ' For example, "1500.00" plus "250.00" shows 1750.00 in Label2.
        For i As Integer = 0 To DGV1.Rows.Count - 1
            q = q + DGV1.Rows(i).Cells("amount").Value
        Next
        Label2.Text = Format(q, "#0.00")
        ' Indexes follow the Fields list: 1 date, 2 account, 3 receipt, 4 room, 5 guest, 6 amount
        ' (right-aligned), 8 GR No, 9 Narration, 10 user. MOP at 7 keeps its default width.
        DGV1.Columns(0).Visible = False
        DGV1.Columns(1).Width = 70
        DGV1.Columns(2).Width = 150
        DGV1.Columns(3).Width = 60
        DGV1.Columns(4).Width = 40
        DGV1.Columns(5).Width = 150
        DGV1.Columns(6).Width = 60
        DGV1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(8).Width = 40
        DGV1.Columns(9).Width = 200
        DGV1.Columns(10).Width = 60
        DGV1.Columns("ddf").Visible = False
        ' Errors from here to the end of the method are skipped. The saved scroll row and current
        ' row are restored only when they still exist after the refill, so a shorter list leaves
        ' the default position.
        On Error Resume Next
        If CRSet = 1 Then
            If FDI < DGV1.Rows.Count Then
                DGV1.FirstDisplayedScrollingRowIndex = FDI
                If CR < DGV1.Rows.Count Then
                    DGV1.CurrentCell = DGV1(0, CR)
                End If
            End If
        End If
        ' Printing becomes possible once ADVSQL and ADVTitle have been built.
        ButtonPrint.Enabled = True

    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        Call FillGrid()
    End Sub

    Private Sub DeleteThisReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisReceiptToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then
            Exit Sub
        End If
        Try
            Dim cno As Integer
            ' The key comes from the hidden cno column, so it is available even though the user
            ' cannot see it.
            cno = DGV1.CurrentRow.Cells("cno").Value
            If MsgBox("If the room is already checked-Out you may require special permission for deleting this Receipt....You may be rejected from the server end, if you are not permitted to deleted advance receipt after checkout" & vbCr & vbCr & vbCr & "Shall we proceed to delete this Advance Receipt?" & Chr(13) & "Are you sure ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Caution") = MsgBoxResult.No Then
                Exit Sub
            End If
            ' The user name goes in as a parameter, while cno and the user number are concatenated
            ' into the text. A rejection raised by the server lands in Catch and is shown, and the
            ' grid is refilled only when the call succeeds.
            SQL = "exec pbpa1508 " & cno & ",@UserName," & User.Number
            Using Conn As New SqlClient.SqlConnection(CnString)
                Conn.Open()
                Dim Cmd As New SqlClient.SqlCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("@UserName", User.Name)
                Cmd.ExecuteNonQuery()
            End Using
            Call FillGrid()
            MsgBox("Advance Entry Deleted Successfully")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Call FillGrid()
    End Sub

    Private Sub ActiveDPNet1_on_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        Call FillGrid()
    End Sub

    Private Sub PrintDuplicateReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintDuplicateReceiptToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then
            Exit Sub
        End If
        ' Passes the hidden cno of the selected row, with 1 as the second argument.
        Call PrintAdvance(DGV1.CurrentRow.Cells("cno").Value, 1)

    End Sub

    Private Sub Frm_AdvRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 0
        Started = True
        Call FillGrid()
    End Sub

    Private Sub EditAdvanceReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsNothing(DGV1.CurrentRow) Then
            Exit Sub
        End If
        G_GCNo = DGV1.CurrentRow.Cells("cno").Value

        G_EditAdvCaller = 2
        Frm_AdvEdit.ShowDialog()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub EditThisReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditThisReceiptToolStripMenuItem.Click
        ' PWCheck is tested before the row check, so a refused check exits even when a row is
        ' selected.
        If PWCheck(86, 0, 0, "None", 0) = False Then
            Exit Sub
        End If
        If IsNothing(DGV1.CurrentRow) Then
            Exit Sub
        End If
        ' The receipt number and caller code 2 go through globals that are set before the modal
        ' dialog opens.
        G_GCNo = DGV1.CurrentRow.Cells("cno").Value

        G_EditAdvCaller = 2
        Frm_AdvEdit.ShowDialog()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        ' The report takes the query and title from the last FillGrid, not the current state of
        ' the filter controls.
        With G_Cry
            .CryNo = 112
            .Crystr = ADVSQL
            .CryTitle = ADVTitle
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub DGV1_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DGV1.SortCompare

        ' Column 0 is compared as dates and every other column as text. For example, "1000.00"
        ' sorts before "900.00".
        If e.Column.Index = 0 Then
            e.SortResult = DateTime.Compare(CDate(e.CellValue1), CDate(e.CellValue2))
        Else
            e.SortResult = String.Compare(CStr(e.CellValue1), CStr(e.CellValue2))
        End If
        e.Handled = True
    End Sub
End Class
