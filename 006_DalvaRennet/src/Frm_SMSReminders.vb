''' <summary>
''' Maintains SMS reminders in one form: a grid lists them all by date, and the fields below edit
''' one. m_Key carries the state: 0 means the fields describe a new reminder, otherwise it holds the
''' ctrlno of the row double-clicked. Save inserts or updates accordingly, and Delete removes the
''' loaded reminder. Both then reload the grid, which also clears the fields and resets m_Key to 0.
''' Started keeps UpdateDGV idle until Load has run.
''' </summary>
Public Class Frm_SMSReminders
    Dim DS As New DataSet
    Dim Started As Boolean
    Dim m_Key As Integer
    Sub UpdateDGV()
        If Not Started Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter("select ctrlno,matter [Matter],phone [Phone],sentdate [Date],txntype,status," & _
                "case when txntype='O' then 'One Time' when txntype='D' then 'Daily' when txntype='Y' then 'Yearly' end [Type]," & _
                "case when status='S' then 'Stopped' else 'Active' end [Status] from smsreminder order by sentdate", CN)
            ' The table is cleared before refilling, so each reload replaces its rows rather than
            ' adding to them.
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("txntype").Visible = False
        DGV1.Columns("status").Visible = False
        ' Index 1 is Matter, the first column after ctrlno.
        DGV1.Columns(1).Width = 300
        BClear()
    End Sub

    Sub BClear()
        m_Key = 0
        TBMatter.Text = ""
        TBPhone.Text = ""
        DateTimePicker1.Value = Now
        ' Index 0 is One Time. The list order must follow "ODY", which Save and the double-click
        ' both use to map codes.
        ComboBoxType.SelectedIndex = 0
        CheckBoxStopped.Checked = False
        TBMatter.Focus()
    End Sub

    Private Sub Frm_SMSReminders_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_SMSReminders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Started = True
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim R As DataGridViewRow = DGV1.Rows(e.RowIndex)
        m_Key = R.Cells("ctrlno").Value
        ' Cells 1 to 3 are Matter, Phone and Date in the query's order; a null date falls back to
        ' now.
        TBMatter.Text = GiveNull(R.Cells(1).Value, "")
        TBPhone.Text = GiveNull(R.Cells(2).Value, "")
        DateTimePicker1.Value = GiveNull(R.Cells(3).Value, Now)
        ' InStr gives the code's 1-based place in ODY. D gives 2, so index 1; an unknown code
        ' gives 0, and Max keeps index 0.
        ComboBoxType.SelectedIndex = Math.Max(InStr("ODY", GiveNull(R.Cells("txntype").Value, "O")) - 1, 0)
        ' Only S counts as stopped; Save writes Y for an active reminder.
        CheckBoxStopped.Checked = GiveNull(R.Cells("status").Value, "") = "S"
        TBMatter.Focus()
    End Sub

    Private Sub TBMatter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBMatter.KeyDown
        ' Enter moves through the fields in order and ends on Save.
        If e.KeyCode = Keys.Enter Then TBPhone.Focus()
    End Sub

    Private Sub TBPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPhone.KeyDown
        If e.KeyCode = Keys.Enter Then DateTimePicker1.Focus()
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxType.Focus()
    End Sub

    Private Sub ComboBoxType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxType.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBoxStopped.Focus()
    End Sub

    Private Sub CheckBoxStopped_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxStopped.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BClear()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Trim(TBMatter.Text) = "" Then MsgBox("Matter cannot be blank") : TBMatter.Focus() : Exit Sub
        If Trim(TBPhone.Text) = "" Then MsgBox("Phone Number cannot be blank") : TBPhone.Focus() : Exit Sub
        ' One parameter set serves both statements; the insert leaves @key unused because ctrlno
        ' is not written. Mid picks the code from ODY, so index 2 stores Y.
        Dim P() As SqlClient.SqlParameter = {New SqlClient.SqlParameter("@key", m_Key), New SqlClient.SqlParameter("@matter", TBMatter.Text), _
            New SqlClient.SqlParameter("@phone", TBPhone.Text), New SqlClient.SqlParameter("@sentdate", DateTimePicker1.Value), _
            New SqlClient.SqlParameter("@txntype", Mid("ODY", ComboBoxType.SelectedIndex + 1, 1)), New SqlClient.SqlParameter("@status", IIf(CheckBoxStopped.Checked, "S", "Y"))}
        Try
            If m_Key = 0 Then
                ExecuteSQLWithParams("insert into smsreminder (matter,phone,sentdate,txntype,status) values (@matter,@phone,@sentdate,@txntype,@status)", P)
            Else
                ExecuteSQLWithParams("update smsreminder set matter=@matter,phone=@phone,sentdate=@sentdate,txntype=@txntype,status=@status where ctrlno=@key", P)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ' On failure the fields keep their entries, so the user can correct them and save
            ' again.
            Exit Sub
        End Try
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ' Nothing to delete until a row has been double-clicked.
        If m_Key = 0 Then Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQLWithParams("delete from smsreminder where ctrlno=@key", New SqlClient.SqlParameter("@key", m_Key))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
