' Maintains rent periods for each rent type and the per-room rents that belong to each period.
' Load binds two combo boxes to the rent types, sets Started and calls Updtdgv1, which fills DGV1
' with that type's periods and then calls UpDtDGV2 to fill DGV2 with the rentmaster rows of the
' selected period. BNew, BEdit and BCancel switch the period editor on and off, and BEdit2 and
' BCancel2 do the same for the rent editor. Every save or update writes to the database first and
' then reloads the grids. The shared DataSet DS holds the tables named "rt", "1", "dgv1" and "3".
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_RentPeriod
    ''' <summary>
    ''' Stays False until Load has bound both combo boxes. Each B* routine checks it, so selection
    ''' events raised during binding return before they query anything.
    ''' </summary>
    Private Started As Boolean
    Private DS As New DataSet
    Private DRV As DataRowView
    Private SQL As String
    ''' <summary>
    ''' Loop counter shared by BUpdate2 and Button3_Click.
    ''' </summary>
    Private X As Integer
    ''' <summary>
    ''' Set by GetFirst. It is True when the selected rent type has no periods yet.
    ''' </summary>
    Private First As Boolean
    ''' <summary>
    ''' Reloads the rents of DGV1's current period, keeps the previous scroll position and current
    ''' row where they still fit, and ends with the rent editor closed.
    ''' </summary>
    Public Sub UpDtDGV2()
        If Started = False Then Exit Sub
        ' This local DataSet shadows the field, so the "dgv2" table is new on every call and never
        ' sits in the shared DS.
        Dim DS As New DataSet
        Dim G As Integer = 0
        Dim GoRowI, GoFirstI As Integer
        If IsNothing(DGV2.CurrentRow) = False Then
            G = 1
            GoRowI = DGV2.CurrentRow.Index
            GoFirstI = DGV2.FirstDisplayedScrollingRowIndex
        End If
        ' Cleared before the DGV1 check, so a rent type with no periods leaves DGV2 empty rather
        ' than stale.
        DGV2.DataSource = Nothing
        If IsNothing(DGV1.CurrentRow) Then Exit Sub

        ' The join adds roomtype and roomwing from room to each rentmaster row. Rows are filtered
        ' by the period's ctrlno and sorted by room number.
        ExecuteSQLDs(DS, "Select rentmaster.*,a.roomtype,a.roomwing from rentmaster join (select roomwing,roomtype,rno rrno from room) a on rentmaster.rno=a.rrno where rtypectrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value & " order by rno", "dgv2", 10000000, 0, "org")
        DGV2.DataSource = DS.Tables("dgv2")
        DGV2.Columns("ctrlno").Visible = False
        DGV2.Columns("rtypectrlno").Visible = False
        DGV2.Columns("roomtype").Width = 100
        ' Hidden but still read by BUpdate2 to find rooms in the same wing.
        DGV2.Columns("roomwing").Visible = False
        DGV2.Columns("rno").Width = 70
        DGV2.Columns("rent1").Width = 70
        DGV2.Columns("rent2").Width = 70
        DGV2.Columns("renti1").Width = 70
        DGV2.Columns("renti2").Width = 70
        DGV2.Columns("rent1").DefaultCellStyle.Format = "#0.00"
        DGV2.Columns("rent2").DefaultCellStyle.Format = "#0.00"
        DGV2.Columns("renti1").DefaultCellStyle.Format = "#0.00"
        DGV2.Columns("renti2").DefaultCellStyle.Format = "#0.00"
        For I As Integer = 0 To 6
            DGV2.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        If G = 1 Then
            ' Restores the old position only if it is inside the new row count. Example: with
            ' first row 5 and current row 12 against a 10-row result, the view scrolls to row 5
            ' but the current row is not set.
            If GoFirstI < DGV2.Rows.Count Then
                DGV2.FirstDisplayedScrollingRowIndex = GoFirstI
                If GoRowI < DGV2.Rows.Count Then
                    Try
                        DGV2.CurrentCell = DGV2.Item(2, GoRowI)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        End If
        ' Closes any open rent edit and hands focus back to DGV2.
        BCancel2()
    End Sub
    Public Sub BCancel2()
        If Started = False Then Exit Sub
        ButtonEdit2.Enabled = True
        ButtonCancel2.Enabled = False
        ButtonUpdate2.Enabled = False
        TBRent1.Enabled = False
        TBRent2.Enabled = False
        TBRenti1.Enabled = False
        TBRenti2.Enabled = False
        DGV2.Enabled = True
        DGV2.Focus()
    End Sub
    ''' <summary>
    ''' Copies the current row's four rents into the text boxes and opens them for editing.
    ''' </summary>
    Public Sub BEdit2()
        If Started = False Then Exit Sub
        If IsNothing(DGV2.CurrentRow) Then Exit Sub
        ButtonEdit2.Enabled = False
        ButtonCancel2.Enabled = True
        ButtonUpdate2.Enabled = True
        TBRent1.Text = Convert.ToString(DGV2.CurrentRow.Cells("rent1").Value)
        TBRent2.Text = Convert.ToString(DGV2.CurrentRow.Cells("rent2").Value)
        TBRenti1.Text = Convert.ToString(DGV2.CurrentRow.Cells("renti1").Value)
        TBRenti2.Text = Convert.ToString(DGV2.CurrentRow.Cells("renti2").Value)
        TBRent1.Enabled = True
        TBRent2.Enabled = True
        TBRenti1.Enabled = True
        TBRenti2.Enabled = True
        ' Locking the grid keeps CurrentRow fixed until the edit is saved or cancelled. BUpdate2
        ' reads that row's ctrlno and roomwing.
        DGV2.Enabled = False
        TBRent1.Focus()
    End Sub
    Public Sub BUpdate2()
        Try
            ' When checked, the same four values go to every listed room whose roomwing equals the
            ' current row's, with one UPDATE per room. Example: current row in wing 3 updates
            ' every wing-3 row of this period.
            If CheckBox1.Checked Then
                Dim G As Integer = DGV2.CurrentRow.Cells("roomwing").Value
                For X = 0 To DGV2.Rows.Count - 1
                    If DGV2.Rows(X).Cells("roomwing").Value = G Then
                        ' Val reads the leading number of the text, so "12abc" becomes 12 and an
                        ' empty box becomes 0.
                        SQL = "update rentmaster set rent1=" & Val(TBRent1.Text) & ",rent2=" & Val(TBRent2.Text) & ",renti1=" & Val(TBRenti1.Text).ToString & ",renti2=" & Val(TBRenti2.Text) & " where ctrlno=" & DGV2.Rows(X).Cells("ctrlno").Value
                        ExecuteSQL(SQL, 0, 999999999, "org")
                    End If
                Next
            Else
                SQL = "update rentmaster set rent1=" & Val(TBRent1.Text) & ",rent2=" & Val(TBRent2.Text) & ",renti1=" & Val(TBRenti1.Text) & ",renti2=" & Val(TBRenti2.Text) & " where ctrlno=" & DGV2.CurrentRow.Cells("ctrlno").Value
                ExecuteSQL(SQL, 0, 999999999, "org")
            End If
            ' Reached only when every UPDATE succeeded. On an exception the message is shown and
            ' the editor stays open with its values.
            UpDtDGV2()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Counts the periods of CB1's selected rent type and stores in First whether that count is
    ''' zero.
    ''' </summary>
    Public Sub GetFirst()
        If Started = False Then Exit Sub
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim CMD As New SqlCommand("select count(*) cnt from rentperiod where rtype=" & CB1.SelectedValue, CN)
            Dim RD As SqlDataReader = CMD.ExecuteReader()
            If RD.Read Then
                ' count(*) always returns one row, so Read succeeds whenever the query runs.
                First = RD("cnt") = 0
            End If
        End Using
    End Sub
    Public Sub BCancel()
        If Started = False Then Exit Sub
        DGV1.Enabled = True
        DateTimePicker2.Enabled = False
        DateTimePicker1.Enabled = False
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        DGV1.Focus()
    End Sub
    ''' <summary>
    ''' Prepares a new period. Its start is fixed and the user picks only the end.
    ''' </summary>
    Public Sub BNew()
        If Started = False Then Exit Sub
        GetFirst()
        If First Then
            DateTimePicker1.Value = #1/1/2000#
        Else
            ' DGV1 is ordered by ctrlno, so the last row is the most recently inserted period.
            ' Example: if its edt is 31 Mar, the new start is 1 Apr.
            DateTimePicker1.Value = DateAdd(DateInterval.Day, 1, DGV1.Rows(DGV1.Rows.Count - 1).Cells("edt").Value)
        End If
        DateTimePicker2.Value = Now
        DGV1.Enabled = False
        DateTimePicker2.Enabled = True
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        DateTimePicker2.Focus()
    End Sub
    ''' <summary>
    ''' Loads the current period's dates into the pickers for editing.
    ''' </summary>
    Public Sub BEdit()
        If Started = False Then Exit Sub
        GetFirst()
        If First Then
            DateTimePicker1.Value = #1/1/2000#
        Else
            DateTimePicker1.Value = DGV1.CurrentRow.Cells("sdt").Value
        End If
        ' Only the first period may have its start changed. Later starts stay as loaded.
        If DGV1.CurrentRow.Index = 0 Then
            DateTimePicker1.Enabled = True
        End If
        DateTimePicker2.Value = DGV1.CurrentRow.Cells("edt").Value
        DGV1.Enabled = False
        DateTimePicker2.Enabled = True
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        DateTimePicker2.Focus()
    End Sub
    Private Sub BSave()
        If Started = False Then Exit Sub
        ' The end must be strictly after the start, so equal dates are rejected.
        If DateTimePicker2.Value <= DateTimePicker1.Value Then
            MsgBox("Inconsistant dates")
            Exit Sub
        End If
        ' Builds the values list for the INSERT: start, end and rent type id.
        Dim SDT As String = "'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "','" & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & "'," & CB1.SelectedValue
        ' One batch inserts the period and keeps its identity in @cnt. If no period of this type
        ' has a different end date, the new period is the first, and its rents are copied from
        ' room with renti1/renti2 set to rent1/rent2. Otherwise all four rents are copied from the
        ' period with the latest other end date. Example: with periods ending 31 Mar and 30 Jun, a
        ' new period ending 30 Sep copies from 30 Jun. datediff against a fixed day compares whole
        ' days only.
        SQL = "declare @cnt numeric " & _
        "set nocount on  " & _
        "insert into rentperiod (sdt,edt,rtype) values (" & SDT & ") " & _
        "set nocount off " & _
        "select @cnt=scope_identity()  " & _
        "if not exists(select * from rentperiod where rtype=" & CB1.SelectedValue & " and datediff(d,'1/1/2000',edt) <> datediff(d,'1/1/2000','" & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & "')) " & _
        "insert into rentmaster (rtypectrlno,rno,rent1,rent2,renti1,renti2) select @cnt,rno,rent1,rent2,rent1,rent2 from room else " & _
        " insert into rentmaster (rtypectrlno,rno,rent1,rent2,renti1,renti2) select @cnt,rno,rent1,rent2,renti1,renti2 from rentmaster where rtypectrlno=(select ctrlno from rentperiod where rtype=" & CB1.SelectedValue & " and datediff(d,'1/1/2000',edt)=datediff(d,'1/1/2000',(select max(edt) from rentperiod where rtype=" & CB1.SelectedValue & " and datediff(d,'1/1/2000',edt) <> datediff(d,'1/1/2000','" & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & "'))))"

        ' After the insert, the periods are reloaded, the editor is closed, and BNew reopens it
        ' for the next period.
        ExecuteSQL(SQL, 0, 999999999, "org")
        Updtdgv1()
        BCancel()
        BNew()
    End Sub
    Private Sub BUpdate()
        If Started = False Then Exit Sub
        If DateTimePicker2.Value <= DateTimePicker1.Value Then
            MsgBox("Inconsistant dates")
            Exit Sub
        End If
        Dim S As String = ""
        ' Each statement has its own Try, so the stored procedure and the reload still run when
        ' the date update fails.
        SQL = "update rentperiod set sdt='" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "',edt='" & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & "' where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value
        Try
            ExecuteSQL(SQL, 0, 999999999, "org")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        SQL = "exec updtrentperiod " & CB1.SelectedValue
        Try
            ExecuteSQL(SQL, 0, 999999999, "org")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Updtdgv1()
        BCancel()
    End Sub
    ''' <summary>
    ''' Reloads the periods of CB1's selected rent type into DGV1, keeps the previous position where
    ''' possible, and then reloads the rents.
    ''' </summary>
    Public Sub Updtdgv1()
        If Started = False Then Exit Sub
        If IsNothing(CB1.SelectedValue) Then Exit Sub

        Dim GoRowI, GoFirstI As Integer

        ' -1 marks that nothing was selected before.
        If IsNothing(DGV1.CurrentRow) Then
            GoRowI = -1
        Else
            GoRowI = DGV1.CurrentRow.Index
            GoFirstI = DGV1.FirstDisplayedScrollingRowIndex
        End If

        ' Ordering by ctrlno is what lets BNew treat the last row as the latest period.
        SQL = "select ctrlno,sdt,edt from rentperiod where rtype=" & CB1.SelectedValue & " order by ctrlno"
        ExecuteSQLDs(DS, SQL, "dgv1", 10000000, 0, "org")
        With DGV1
            .DataSource = DS.Tables("dgv1")
            .Columns(0).Visible = False
            .Columns(1).Width = 100
            .Columns(2).Width = 100
        End With

        ' Restores the old row while it still exists. Example: old row 4 with 3 rows now loaded
        ' skips both steps.
        If DGV1.Rows.Count > GoRowI Then
            If Not GoRowI < 0 Then
                DGV1.CurrentCell = DGV1.Item(1, GoRowI)
                DGV1.FirstDisplayedScrollingRowIndex = GoFirstI
            End If
            ' With no current row, the first period is selected when there is one.
            If IsNothing(DGV1.CurrentRow) = True AndAlso DGV1.Rows.Count > 0 Then
                DGV1.CurrentCell = DGV1.Item(1, 0)
            End If
        End If

        ' Always refreshes the rents to match whatever period is now current.
        UpDtDGV2()

    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_RentPeriod_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_RentPeriod_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Both combo boxes get separate copies of renttype, so each keeps its own selection.
    ''' </summary>
    Private Sub Frm_RentPeriod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from renttype order by name", "rt", 10000000, 0, "org")
        ExecuteSQLDs(DS, "select * from renttype order by name", "1", 10000000, 0, "org")
        With CB1
            .DataSource = DS.Tables("rt")
            .DisplayMember = "name"
            .ValueMember = "ctrlno"
            ' The index comes from GetCatelog with key 1, the same key that
            ' CB1_SelectedIndexChanged passes to SetCatelog.
            SetIndex(CB1, GetCatelog(Me, 1, 0))
        End With
        With ComboBox1
            .DataSource = DS.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "ctrlno"
        End With
        SetIndex(ComboBox1, 0)
        ' Set only after binding, so selection events raised by the DataSource assignments return
        ' early.
        Started = True

        Updtdgv1()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BNew()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        BSave()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        BEdit()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        BCancel()
    End Sub

    ''' <summary>
    ''' Passes the new index to SetCatelog, closes both editors, then reloads the periods and rents
    ''' of the new type.
    ''' </summary>
    Private Sub CB1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB1.SelectedIndexChanged
        If Started = False Then Exit Sub
        If Started Then
            SetCatelog(Me, 1, CB1.SelectedIndex, "NIL")
        End If
        BCancel()
        BCancel2()
        Updtdgv1()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        UpDtDGV2()
    End Sub

    ''' <summary>
    ''' Apart from Refresh, only a cell click reloads DGV2 for another period.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        UpDtDGV2()
    End Sub

    Private Sub ButtonEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit2.Click
        BEdit2()
    End Sub

    Private Sub ButtonUpdate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate2.Click
        BUpdate2()
    End Sub

    Private Sub ButtonCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel2.Click
        BCancel2()
    End Sub

    Private Sub DGV2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellContentClick

    End Sub

    Private Sub DGV2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV2.DoubleClick
        BEdit2()
    End Sub

    ''' <summary>
    ''' Enter opens the editor. Handled stops the grid from also moving to the next row.
    ''' </summary>
    Private Sub DGV2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV2.KeyDown
        If e.KeyCode = Keys.Enter Then
            BEdit2()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves through the four rent boxes in order. Escape here cancels the edit, while in the
    ''' later boxes it steps back one box.
    ''' </summary>
    Private Sub TBRent1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRent1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBRent2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            BCancel2()
        End If
    End Sub


    Private Sub TBRent1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBRent1.TextChanged

    End Sub

    Private Sub TBRent2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRent2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBRenti1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBRent1.Focus()
        End If
    End Sub


    Private Sub TBRenti1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRenti1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBRenti2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBRent2.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Enter in the last box saves the edit.
    ''' </summary>
    Private Sub TBRenti2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRenti2.KeyDown
        If e.KeyCode = Keys.Enter Then
            BUpdate2()
        End If
        If e.KeyCode = Keys.Escape Then
            TBRenti1.Focus()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Frm_RentType.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds rentmaster rows for rooms that the current period lacks, taking rent1/rent2 from room
    ''' for all four rents as BSave does for a first period. Existing rows are left alone, and DGV2
    ''' is not reloaded here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim RTypectrlno As Integer = CB1.SelectedValue
        Dim CurPctrlno As Integer = DGV1.CurrentRow.Cells("ctrlno").Value
        SQL = "insert into rentmaster (rtypectrlno,rno,rent1,rent2,renti1,renti2) select " & _
        DGV1.CurrentRow.Cells("ctrlno").Value & ",rno,rent1,rent2,rent1,rent2 from room where rno not in (select rno from rentmaster where rtypectrlno =" & CurPctrlno & ")"
        ExecuteSQL(SQL, 0, 999999999, "org")
    End Sub

    ''' <summary>
    ''' Sets the report number, query and title on G_Cry, then shows the report viewer modally.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        G_Cry.CryNo = 56
        G_Cry.Crystr = "select rm.rno,room.roomtype,room.extn,room.capacity,room.exbed,room.everyex,rm.rent1,rm.rent2 from rentmaster rm join room on rm.rno=room.rno  where rtypectrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value & " order by rm.rno"
        G_Cry.CryStr1 = "Rent Type: " & CB1.Text.Trim & " Rent Master for the Period from " & FormatDate(DGV1.CurrentRow.Cells("sdt").Value, "dd MMM yyyy") & " To " & FormatDate(DGV1.CurrentRow.Cells("edt").Value, "dd MMM yyyy")
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub



    ''' <summary>
    ''' Fills ComboBox2 with the periods of the rent type picked in ComboBox1. SQL Server convert
    ''' style 3 shows each date as dd/mm/yy.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Started = False Then Exit Sub
        Try
        If ComboBox1.SelectedValue Is Nothing Then Exit Sub
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        SQL = "select ctrlno,convert(varchar(20),sdt,3) + ' ' + convert(varchar(20),edt,3) ddt from rentperiod where rtype=" & ComboBox1.SelectedValue & " order by ctrlno"
        ExecuteSQLDs(DS, SQL, "3", 10000000, 0, "org")
        With ComboBox2
            .DataSource = DS.Tables("3")
            .DisplayMember = "ddt"
            .ValueMember = "ctrlno"
        End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Writes the four rents of every row in DGV2 onto the period selected in ComboBox2, matching
    ''' rooms by rno. Rooms with no row in that period are unaffected.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        For X = 0 To DGV2.Rows.Count - 1
            SQL = "update rentmaster set rent1=" & Val(DGV2.Rows(X).Cells("rent1").Value) & _
            ",rent2=" & Val(DGV2.Rows(X).Cells("rent2").Value) & _
            ",renti1=" & Val(DGV2.Rows(X).Cells("renti1").Value) & _
            ",renti2=" & Val(DGV2.Rows(X).Cells("renti2").Value) & _
            " where rtypectrlno=" & ComboBox2.SelectedValue & " and rno=" & DGV2.Rows(X).Cells("rno").Value
            ExecuteSQL(SQL, 0, 999999999, "org")
        Next
    End Sub

    ''' <summary>
    ''' Shows the group box that holds the copy-to-period controls. Button4 hides it again.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        GroupBox1.Visible = True
    End Sub
End Class
