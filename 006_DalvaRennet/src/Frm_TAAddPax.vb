''' <summary>
''' Keeps the passenger list for tour G_INo: the grid shows passengers in ctrlno order with a count,
''' and Add inserts one name and age at a time. Enter moves from the name to the age and from the
''' age presses Add, so a list can be typed without the mouse. Escape in the age box returns to the
''' name.
''' </summary>
Public Class Frm_TAAddPax
    Dim DS As New DataSet

    Sub UpdateDGV()
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter("select ctrlno,name [Name],age [Age] from ta_pax where ictrlno=@ictrlno order by ctrlno", CN)
            DA.SelectCommand.Parameters.AddWithValue("@ictrlno", G_INo)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns("Name").Width = 300
        LabelTour.Text = "Tour No. " & G_INo & "   Pax : " & DS.Tables("dgv").Rows.Count
    End Sub

    Private Sub Frm_TAAddPax_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_TAAddPax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateDGV()
        ' ActiveControl is set here rather than calling Focus, because the form is not yet visible
        ' during Load.
        ActiveControl = TBName
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then TBAge.Focus()
    End Sub

    Private Sub TBAge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAge.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonAdd.PerformClick()
        If e.KeyCode = Keys.Escape Then TBName.Focus()
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        If Trim(TBName.Text) = "" Then MsgBox("Name cannot be blank") : TBName.Focus() : Exit Sub
        Try
            ' Age goes through Val and then CInt: a blank box stores 0, "34 yrs" stores 34, and
            ' "25.5" becomes 26 because halves round to even.
            ExecuteSQLWithParams("insert into ta_pax (ictrlno,name,age) values (@ictrlno,@name,@age)", New SqlClient.SqlParameter("@ictrlno", G_INo), New SqlClient.SqlParameter("@name", TBName.Text), New SqlClient.SqlParameter("@age", CInt(Val(TBAge.Text))))
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' The boxes are cleared only after a successful insert, so a rejected entry stays on
        ' screen for correction.
        TBName.Text = "" : TBAge.Text = ""
        UpdateDGV()
        TBName.Focus()
    End Sub

    Private Sub DeleteThisPaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteThisPaxToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If MsgBox("Are you sure", MsgBoxStyle.Critical + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' There is no Try here, so an error from the delete is not caught in this handler.
        ExecuteSQLWithParams("delete from ta_pax where ctrlno=@ctrlno", New SqlClient.SqlParameter("@ctrlno", DGV1.CurrentRow.Cells("ctrlno").Value))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
