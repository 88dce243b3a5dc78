' Keeps each outlet's VAT eligibility periods in the vattabler table, where each row has a start
' date sdt, an end date edt and a vat flag shown as No for 0 and Yes otherwise. Choosing an outlet
' sets M_Outlet and reloads the grid through UpDtDGV1. New and Edit lock the grid and unlock the
' end date and VAT inputs. Save, Update and the Delete key write to vattabler, log to acclog with
' txntype 302, reload the grid and, for Save and Update, return to browse state through BCancel.
' The start-date picker is never enabled here, so its value always comes from BNew or BEdit.
Option Compare Text
Public Class Frm_VATTABLER
    ''' <summary>
    ''' Holds table "1", the outlet list bound to the combo, and table "2", the periods of the
    ''' current outlet bound to the grid; UpDtDGV1 refills table "2" on each call.
    ''' </summary>
    Dim DS As New DataSet
    Dim M_Outlet As Integer
    ''' <summary>
    ''' Set by GetFirst; true when the current outlet has no stored periods, so callers must run
    ''' GetFirst before reading it.
    ''' </summary>
    Dim First As Boolean
    Dim SQL As String
    Public Sub GetFirst()
        Dim DR As DataRow
        ' A count query always returns one row, so DR is filled even for an outlet with no
        ' periods.
        DR = GetDR("select count(*) cnt from vattabler where outlet=" & M_Outlet, 0, 1000000)
        First = (DR("cnt") = 0)
    End Sub
    Public Sub BCancel()
        DGV1.Enabled = True
        ComboBoxVAT.Enabled = False
        DateTimePicker1.Enabled = False
        DateTimePicker2.Enabled = False
        ButtonNEW.Enabled = True
        ButtonSAVE.Enabled = False
        ButtonEDIT.Enabled = True
        ButtonUPDATE.Enabled = False
        ButtonCANCEL.Enabled = False
        DGV1.Focus()
    End Sub
    Public Sub BNew()
        GetFirst()
        ' A new period starts at 1 Jan 2000 for an empty outlet, otherwise one day after the edt
        ' of the grid's last row, e.g. 31 Mar 2020 gives 1 Apr 2020.
        If First Then DateTimePicker1.Value = #1/1/2000# _
        Else DateTimePicker1.Value = DateAdd(DateInterval.Day, 1, DGV1.Rows(DGV1.Rows.Count - 1).Cells("edt").Value)

        DateTimePicker2.Value = Now

        ComboBoxVAT.Enabled = True
        DGV1.Enabled = False
        DateTimePicker2.Enabled = True
        ButtonNEW.Enabled = False
        ButtonSAVE.Enabled = True
        ButtonEDIT.Enabled = False
        ButtonUPDATE.Enabled = False
        ButtonCANCEL.Enabled = True
        DateTimePicker2.Focus()
    End Sub
    Public Sub BEdit()
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        GetFirst()
        ' With no stored rows the start falls back to 1 Jan 2000, otherwise it is the selected
        ' row's sdt.
        If First Then DateTimePicker1.Value = #1/1/2000# _
        Else DateTimePicker1.Value = DGV1.CurrentRow.Cells("sdt").Value
        DateTimePicker2.Value = DGV1.CurrentRow.Cells("edt").Value

        DGV1.Enabled = False
        ComboBoxVAT.Enabled = True
        ' Combo positions map directly to stored vat values, and BUpdate writes SelectedIndex
        ' back, so item order must match the vat codes.
        ComboBoxVAT.SelectedIndex = DGV1.CurrentRow.Cells("vat").Value


        DateTimePicker2.Enabled = True
        ButtonNEW.Enabled = False
        ButtonSAVE.Enabled = False
        ButtonEDIT.Enabled = False
        ButtonUPDATE.Enabled = True
        ButtonCANCEL.Enabled = True
        DateTimePicker2.Focus()
    End Sub
    Private Sub BSave()

        ' Checks run in order and the first failure stops the save: an outlet must be chosen, the
        ' end must be strictly after the start (equal dates fail) and a VAT choice must be made.
        If M_Outlet <= 0 Then MsgBox("Select Outlet") : Exit Sub
        If DateTimePicker2.Value <= DateTimePicker1.Value Then MsgBox("Inconsistant dates") : Exit Sub
        If ComboBoxVAT.SelectedIndex < 0 Then MsgBox("Please select VAT elgibility") : Exit Sub

        ' Builds the VALUES list with dates as dd MMM yyyy text, e.g. outlet 5 gives 5,'01 Apr
        ' 2020','30 Jun 2020',1.
        Dim SN As String = M_Outlet & ",'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "','" & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & "'," & ComboBoxVAT.SelectedIndex
        ' NOCOUNT stops the insert's row count from being returned, so the batch yields the
        ' scope_identity value, aliased cnt, as the row GetDR reads.
        SQL = " set nocount on " & _
          " insert into vattabler " & _
          " (outlet,sdt,edt,vat) values (" & SN & ")" & _
          " set nocount off" & _
          " select cnt=scope_identity() "
        Dim DR As DataRow
        DR = GetDR(SQL, 0, 1000000)
        If Not IsNothing(DR) Then
            ' The log text is read from the row whose ctrlno the insert returned, which is the row
            ' just inserted.
            DR = GetDR("select convert(varchar(20),sdt) + '-' + convert(varchar(20),edt) + '-' + str(vat) cnt from vattabler  where ctrlno=" & DR("cnt"), 0, 1000000)
            Dim CHG As String
            CHG = DR("cnt")
            ' Single quotes in the outlet name are doubled so the narration stays a valid SQL
            ' string literal.
            SQL = "insert into acclog (narration,txntype) values ('VAT Table - " & Replace(ComboBoxOutlets.Text, "'", "''") & " New Data Added - " & CHG & "',302)"
            ExecuteSQL(SQL, 0, 999999999, "org")
        End If
        UpDtDGV1()
        BCancel()
    End Sub
    Private Sub BUpdate()
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' Updating needs the same PWCheck as deleting; saving a new period does not.
        If Not PWCheck(833, 0, 0, "None", 0) Then Exit Sub
        If DateTimePicker2.Value <= DateTimePicker1.Value Then MsgBox("Inconsistant dates") : Exit Sub

        Dim DR As DataRow
        ' The old values are read before the update so the log can show both states.
        DR = GetDR("select convert(varchar(20),sdt) + '-' + convert(varchar(20),edt) + '-' + str(vat) cnt from vattabler where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value, 0, 1000000)

        Dim CHG As String, CHG1 As String
        CHG = DR("cnt")

        CHG1 = ""
        SQL = "update vattabler set " & _
              "sdt='" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "'," & _
              "edt='" & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & "'," & _
              "vat=" & ComboBoxVAT.SelectedIndex & _
              " where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value

        ' A failed update is only reported; the re-read, the log entry and the stored procedure
        ' still run afterwards.
        Try
            ExecuteSQL(SQL, 0, 999999999, "org")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        DR = GetDR("select convert(varchar(20),sdt) + '-' + convert(varchar(20),edt) + '-' + str(vat) cnt from vattabler where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value, 0, 1000000)
        CHG1 = DR("cnt")

        SQL = "insert into acclog (narration,txntype) values (' VAT Table - " & _
        " Change From " & CHG & " Changed to." & Chr(13) & CHG1 & "',302)"
        ExecuteSQL(SQL, 0, 999999999, "org")

        ' Runs after every update, with M_Outlet as its only argument.
        SQL = "exec updatevattabler " & M_Outlet
        Try
            ExecuteSQL(SQL, 0, 999999999, "org")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        UpDtDGV1()
        BCancel()
    End Sub

    Public Sub UpDtDGV1()
        ' Leaves the grid untouched while no outlet is selected.
        If IsNothing(ComboBoxOutlets.SelectedValue) Then Exit Sub
        Dim DR As DataRow
        DR = GetDR("select * from vattabler where outlet=" & M_Outlet, 0, 1000000)
        ' Adds a computed vatset column (No for 0, Yes otherwise) so the raw vat column can be
        ' hidden below.
        ExecuteSQLDs(DS, "select *,case when vat=0 then 'No' else 'Yes' end vatset" & _
                     " from  vattabler where outlet=" & ComboBoxOutlets.SelectedValue, "2", 10000000, 0, "org")
        With DGV1
            .DataSource = DS.Tables("2")
            ' Key and code columns stay in the bound table for ctrlno lookups and BEdit but are
            ' hidden from view.
            .Columns("ctrlno").Visible = False
            .Columns("sdt").DefaultCellStyle.Format = "dd MMM yyyy"
            .Columns("edt").DefaultCellStyle.Format = "dd MMM yyyy"
            .Columns("vat").Visible = False
            .Columns("outlet").Visible = False
        End With
    End Sub

    Private Sub Frm_VATTABLER_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form is maximised again each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_VATTABLER_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub Frm_VATTABLER_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ExecuteSQLDs(DS, "select * from outlet order by name", "1", 10000000, 0, "org")
        With ComboBoxOutlets
            .DataSource = DS.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        ' Selecting the first outlet sets M_Outlet through SelectedIndexChanged; the explicit
        ' UpDtDGV1 call then loads its periods.
        SetIndex(ComboBoxOutlets, 0)
        UpDtDGV1()
    End Sub

    Private Sub ComboBoxOutlets_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxOutlets.SelectedIndexChanged
        Try
            ' Any exception from converting SelectedValue or from reloading is swallowed, leaving
            ' M_Outlet at its previous value.
            M_Outlet = ComboBoxOutlets.SelectedValue
            UpDtDGV1()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonNEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNEW.Click
        BNew()
    End Sub

    Private Sub ButtonSAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSAVE.Click
        BSave()
    End Sub

    Private Sub ButtonEDIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEDIT.Click
        BEdit()
    End Sub

    Private Sub ButtonUPDATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUPDATE.Click
        BUpdate()
    End Sub

    Private Sub ButtonCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCANCEL.Click
        BCancel()
    End Sub

    Private Sub ButtonREFRESH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonREFRESH.Click
        UpDtDGV1()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If e.KeyCode = Keys.Delete Then
            ' Deletion needs the PWCheck and a confirmation whose default button is No.
            If Not PWCheck(833, 0, 0, "None", 0) Then Exit Sub
            If MsgBox("Are You Sure", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Deletion") <> MsgBoxResult.Yes Then Exit Sub
            ' The Delete key removes the selected period by ctrlno, logs its old values and then
            ' reloads the grid.
            ACCLOG("VAT Table - " & ComboBoxOutlets.Text & " Data Deleted - " & DGV1.CurrentRow.Cells("sdt").Value & "-" & DGV1.CurrentRow.Cells("edt").Value & "-" & DGV1.CurrentRow.Cells("vat").Value, 302)
            ' The row is removed by ctrlno only after the log entry is written from the grid's
            ' cell values.
            ExecuteSQL("delete from vattabler where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value, 0, 999999999, "org")
            UpDtDGV1()
        End If
    End Sub

End Class
