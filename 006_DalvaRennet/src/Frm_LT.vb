' Maintains dated luxury tax rate tables: each ltmaster row, keyed by tno, covers a date range
' from sdt to edt, and lttable holds that table's amount slabs. DGV1 lists the tables, and
' entering any of its cells calls DGV2Update, which loads that table's slabs into DGV2 and its
' names into the rename boxes. ButtonUpdate_Click uses EMode to choose between rewriting the
' current table's slabs and appending a new open-ended table. GroupBox4 links the current table to
' a GL account picked from PbCombobox1. The grids and the combobox all share the DataSet DS, as
' tables "lt", "tb2" and "1", and several methods reuse the SQL field as scratch text.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_LT
    Dim SQL As String
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim EMode As Integer 'New =1 /Edit =0
    ''' <summary>
    ''' Cset becomes 1 once Button2 has saved a grid position; CRow and CTop hold the current row
    ''' and first visible row that Button4 restores after its refresh.
    ''' </summary>
    Dim Cset As Integer
    Dim CRow As Integer
    Dim CTop As Integer

    ''' <summary>
    ''' Runs on every activation, so the form is maximized again each time it regains focus.
    ''' </summary>
    Private Sub Frm_LT_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_LT_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_LT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' No grid position has been saved yet, so Button4 will not try to restore one.
        Cset = 0
        UpdatePBCombobox1()
        Me.Text = G_LTName & " Rate Setting"
        DGV1Update()
    End Sub
    Public Sub UpdatePBCombobox1()
        ' Fills DS table "1" with the GL accounts of company 1 for the current financial year,
        ' leaving out group 7 and sorting by description, so the combobox lists them
        ' alphabetically.
        ExecuteSQLDs(DS, "SELeCT * FROM GLPRIMLD WHERE COMPANY=1 AND FY=" & GetFY(1, Now, "") & " AND GRP<>7 ORDER BY CGP_dESC", "1", 10000000, 0, "org")
        PbCombobox1.DataSource = DS.Tables("1")
        PbCombobox1.DisplayMember = "CGP_DESC"
        PbCombobox1.ValueMember = "CGP_ACTNO"
    End Sub
    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click
        DGV1Update()
    End Sub

    Public Sub DGV1Update()
        SQL = "select [From Date]=convert(varchar(16),sdt,105),[To Date]=convert(varchar(16) ,edt,105),sdt,edt,tno,LTNAME,LTSHNAME from ltmaster"
        ' Ordering by days since a fixed date sorts by end date, so the open table ending 31 Dec
        ' 9999 always comes last. Style 105 gives dd-mm-yyyy text for display.
        SQL = "select convert(varchar(16),sdt,105) as sdate ,convert(varchar(16) ,edt,105) as edate,sdt,edt,tno,LTNAME,LTSHNAME,glactno,(select cgp_desc from glprimld where company=1 and fy=" & GetFY(1, Now, "") & " and cgp_actno=ltmaster.glactno) [GL Name] from ltmaster order by datediff(d,'1/1/90',edt)"

        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim DA As New SqlDataAdapter(SQL, cn)
            ' Fill adds rows to an existing table, so the old rows are cleared first; otherwise
            ' every refresh would duplicate the list.
            If DS.Tables.Contains("lt") Then DS.Tables("lt").Clear()
            DA.Fill(DS, "lt")
            DGV1.DataSource = DS.Tables("lt")
            DGV1.Columns("tno").Width = 30
            ' Columns 2 and 3 are the raw sdt and edt dates; only their formatted text copies are
            ' shown.
            DGV1.Columns(2).Visible = False
            DGV1.Columns(3).Visible = False
            DGV1.Columns("glactno").Visible = False
            DGV1.Columns("GL Name").Width = 150
        End Using

    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    ''' <summary>
    ''' Moving to any cell, including one in another row, reloads the slabs for the row that is now
    ''' current.
    ''' </summary>
    Private Sub DGV1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellEnter
        DGV2Update()
    End Sub

    Public Sub DGV2Update()
        ' The column order From, To, Add, Rate matters, because ButtonUpdate_Click reads the cells
        ' by index 0 to 3 and writes them to SAMT, EAMT, FAMT and LRATE.
        SQL = "select cast(samt as numeric(18,2)) as [From Amount],cast(eamt as numeric(18,2)) as [To Amount],cast(famt as numeric(10,2)) as [Add Amount],cast(lrate as numeric(10,2)) as [Luxury Tax Rate] from lttable where tno = " & DGV1.CurrentRow.Cells("tno").Value
        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim da As New SqlDataAdapter(SQL, cn)
            If DS.Tables.Contains("tb2") Then DS.Tables("tb2").Clear()
            da.Fill(DS, "tb2")
            DGV2.DataSource = DS.Tables("tb2")
            Dim intColumn As Integer
            For intColumn = 0 To DGV2.Columns.Count - 1
                DGV2.Columns(intColumn).Width = 70
                DGV2.Columns(intColumn).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
            DGV2.Columns(1).Width = 120
            cn.Close()
        End Using
        ' Prefills the rename boxes, so GroupBox3 opens showing the current names.
        TBEditName.Text = DGV1.CurrentRow.Cells("ltname").Value
        TBEditSHName.Text = DGV1.CurrentRow.Cells("ltshname").Value

    End Sub

    Private Sub ButtonEdit_Click(sender As Object, e As EventArgs) Handles ButtonEdit.Click
        ' Reloads the slabs so any unsaved grid changes are discarded before editing starts.
        DGV2Update()
        EMode = 0
        GroupBox1.Visible = True
        ' Dates and names are not edited in this mode, so their group stays hidden.
        GroupBox2.Visible = False
        DGV2.Focus()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        GroupBox1.Visible = False
        DGV1.Focus()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click

        If EMode = 0 Then
            Using cn As New SqlConnection(CnString)
                cn.Open()
                ' Edit mode replaces the slabs wholesale: all rows for this tno are deleted, then
                ' every grid row is inserted again, so a row removed from the grid disappears from
                ' the table.
                SQL = "DELETE FROM LTTABLE WHERE TNO = " & DGV1.CurrentRow.Cells("tno").Value
                Dim CMD As New SqlCommand(SQL, cn)
                CMD.ExecuteNonQuery()
                For N = 0 To DGV2.Rows.Count - 1
                    ' Only rows whose To Amount cell, passed through GiveNull, is above zero are
                    ' saved; this skips the blank new-row line and slabs with no upper amount.
                    If GiveNull(DGV2.Rows(N).Cells(1).Value, 0, 0) > 0 Then
                        SQL = "INSERT INTO LTTABLE (TNO,SAMT,EAMT,FAMT,LRATE) VALUES (" & DGV1.CurrentRow.Cells("tno").Value & "," & Val(DGV2.Rows(N).Cells(0).Value) & "," & Val(DGV2.Rows(N).Cells(1).Value) & "," & Val(DGV2.Rows(N).Cells(2).Value) & "," & Val(DGV2.Rows(N).Cells(3).Value) & ")"
                        CMD.CommandText = SQL
                        CMD.ExecuteNonQuery()
                    End If
                Next
            End Using
        Else
            Using cn As New SqlConnection(CnString)
                cn.Open()
                Dim CMD As New SqlCommand
                CMD.Connection = cn
                ' Closes the current open table the day before the new start date. For example,
                ' with the picker on 10 Apr the latest table now ends on 9 Apr, and the new one
                ' runs from 10 Apr to 31 Dec 9999.
                CMD.CommandText = "update ltmaster set edt = '" & FormatDate(DateAdd(DateInterval.Day, -1, DateTimePicker1.Value), "dd MMM yyyy") & "' where edt = (select max(edt) from ltmaster)"
                CMD.ExecuteNonQuery()
                CMD.CommandText = "insert into ltmaster (sdt,edt,ltname,ltshname) values ('" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "','31 dec 9999',@ltname,@ltshname)"
                CMD.Parameters.AddWithValue("@ltname", TBLTName.Text)
                CMD.Parameters.AddWithValue("@ltshname", TBLTSHname.Text)
                CMD.ExecuteNonQuery()
                ' Drops the two name parameters before the same command is reused for the
                ' read-back and the slab inserts.
                CMD.Parameters.Clear()
                ' tno is not supplied in the insert, so it is read back from the row with the
                ' greatest end date; after the update above, the new row alone ends on 31 Dec
                ' 9999.
                CMD.CommandText = "select * from ltmaster where edt = (select max(edt) from ltmaster)"
                Dim r As SqlDataReader = CMD.ExecuteReader()
                If r.Read = True Then
                    Dim Tn As Integer = r("tno")
                    ' The reader must be closed before further commands can run on this
                    ' connection.
                    r.Close()
                    For N = 0 To DGV2.Rows.Count - 1
                        If GiveNull(DGV2.Rows(N).Cells(1).Value, 0, 0) > 0 Then
                            SQL = "INSERT INTO LTTABLE (TNO,SAMT,EAMT,FAMT,LRATE) VALUES (" & Tn & "," & Val(DGV2.Rows(N).Cells(0).Value) & "," & Val(DGV2.Rows(N).Cells(1).Value) & "," & Val(DGV2.Rows(N).Cells(2).Value) & "," & Val(DGV2.Rows(N).Cells(3).Value) & ")"
                            CMD.CommandText = SQL
                            CMD.ExecuteNonQuery()
                        End If
                    Next
                End If
            End Using
        End If
        DGV1Update()
        GroupBox1.Visible = False
        DGV1.Focus()
    End Sub

    Private Sub ButtonNewTable_Click(sender As Object, e As EventArgs) Handles ButtonNewTable.Click
        DateTimePicker1.Value = Now
        EMode = 1
        GroupBox1.Visible = True
        GroupBox2.Visible = True
        ' The slab grid starts empty for a new table. GroupBox2, which holds the date and names,
        ' is shown only in this mode. Before the first table there is no slab grid yet, so it is built empty.
        If DS.Tables.Contains("tb2") Then
            ' The grid is already bound to tb2 from DGV2Update, so clearing the table is enough to
            ' empty it.
            DS.Tables("tb2").Clear()
        Else
            DS.Tables.Add("tb2")
            For Each C As String In New String() {"From Amount", "To Amount", "Add Amount", "Luxury Tax Rate"}
                DS.Tables("tb2").Columns.Add(C, GetType(Decimal))
            Next
            DGV2.DataSource = DS.Tables("tb2")
        End If
        DGV2.Focus()
    End Sub

    Private Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click
        If MsgBox("The Last table willbe removed", MsgBoxStyle.YesNo, "Delete !") = MsgBoxResult.No Then Exit Sub
        Try
            Using cn As New SqlConnection(CnString)
                cn.Open()
                SQL = "select tno from ltmaster where edt = (select max(edt) from ltmaster)"
                Dim CMD As New SqlCommand(SQL, cn)
                Dim r As SqlDataReader = CMD.ExecuteReader()
                If r.Read = True Then
                    ' One batch deletes the latest table's slabs and master row, then reopens the
                    ' table that now ends last. For example, tables ending 9 Apr and 31 Dec 9999
                    ' leave a single table, whose end date becomes 31 Dec 9999.
                    SQL = "delete from lttable where tno = " & r("Tno")
                    SQL = SQL & " delete from ltmaster where tno = " & r("Tno")
                    SQL = SQL & " update ltmaster set edt = '31 dec 9999' where edt = (select max(edt) from ltmaster)"
                    ' The tno values have already been read into the text, so the reader can close
                    ' before the batch runs on the same connection.
                    r.Close()
                    CMD.CommandText = SQL
                    CMD.ExecuteNonQuery()
                    DGV1Update()
                    MsgBox("The deletion has been effected successfully")
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        GroupBox3.Visible = True
        TBEditName.Focus()
    End Sub

    Private Sub ButtonNameCancel_Click(sender As Object, e As EventArgs) Handles ButtonNameCancel.Click
        GroupBox3.Visible = False
        DGV1.Focus()
    End Sub

    Private Sub ButtonNameUpdate_Click(sender As Object, e As EventArgs) Handles ButtonNameUpdate.Click
        NameUpdateClick()
    End Sub
    Sub NameUpdateClick()
        ' Doubling apostrophes keeps names such as O'Brien from ending the quoted SQL text early.
        SQL = "update ltmaster set ltname='" & Replace(TBEditName.Text, "'", "''") & "',LTshname='" & Replace(TBEditSHName.Text, "'", "''") & "' where tno = " & DGV1.CurrentRow.Cells("tno").Value
        ExecuteSQL(SQL, 0, 999999999, "org")
        DGV1Update()
        GroupBox3.Visible = False
        DGV1.Focus()
    End Sub

    Private Sub TBEditName_KeyDown(sender As Object, e As KeyEventArgs) Handles TBEditName.KeyDown
        ' Enter moves on to the short name; Escape closes the rename group without saving.
        If e.KeyCode = Keys.Enter Then TBEditSHName.Focus()
        If e.KeyCode = Keys.Escape Then
            GroupBox3.Visible = False
            DGV1.Focus()
        End If
    End Sub

    Private Sub TBEditSHName_KeyDown(sender As Object, e As KeyEventArgs) Handles TBEditSHName.KeyDown
        ' Enter on the short name saves both names, and Escape returns to the long name.
        If e.KeyCode = Keys.Enter Then NameUpdateClick()
        If e.KeyCode = Keys.Escape Then TBEditName.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Any error in this handler is skipped, so GroupBox4 still opens even when the GL lookup
        ' fails.
        On Error Resume Next
        If Not IsNothing(DGV1.CurrentRow) Then
            Cset = 1
            CRow = DGV1.CurrentRow.Index
            CTop = DGV1.FirstDisplayedScrollingRowIndex
        End If
        GroupBox4.Visible = True
        ' The selection is cleared first, so a table with no linked account shows an empty
        ' combobox.
        PbCombobox1.SelectedIndex = -1
        If Not IsDBNull(DGV1.CurrentRow.Cells("glactno").Value) Then
            Dim DR As DataRow = GetDR("select cgp_desc,cgp_actno from glprimld where company=1 and fy=" & GetFY(1, Now, "") & " and cgp_actno=" & DGV1.CurrentRow.Cells("glactno").Value, 0, 1000000)
            If Not IsNothing(DR) Then
                PbCombobox1.Text = GiveNull(DR("CGP_DESC"), "", 0)
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        GroupBox4.Visible = False
        DGV1.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' With nothing selected there is no account number to save, so the handler exits and
        ' leaves GroupBox4 open.
        DRV = PbCombobox1.SelectedItem
        If IsNothing(DRV) Then Exit Sub
        SQL = "update ltmaster set glactno='" & DRV("cgp_actno") & "' where tno = " & DGV1.CurrentRow.Cells("tno").Value
        ExecuteSQL(SQL, 0, 999999999, "org")
        DGV1Update()
        If Cset = 1 Then
            ' The refresh may return fewer rows, so the saved scroll row and current row are
            ' applied only while they are still in range.
            If CTop < DGV1.Rows.Count Then
                DGV1.FirstDisplayedScrollingRowIndex = CTop
                If CRow < DGV1.Rows.Count Then
                    DGV1.CurrentCell = DGV1.Item(DGV1.FirstDisplayedCell.ColumnIndex, CRow)
                End If

            End If
        End If
        GroupBox4.Visible = False
        DGV1.Focus()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Frm_GLOpen.ComboBoxCompany.SelectedValue = 1
        Frm_GLOpen.ShowDialog()
        ' Reloads the account list so accounts added in the GL form become selectable here.
        UpdatePBCombobox1()
    End Sub
End Class
