''' <summary>
''' Edits the name and GSTIN of a banquet master record picked from a combo. Load binds the combo to
''' banqmaster and only then sets Started, so ShowBanquet does nothing during binding. ShowBanquet
''' runs on every selection change and loads the two fields for the chosen bnqno. ButtonUpdate
''' writes them back after a confirmation.
''' </summary>
Public Class Frm_BNQNameEdit
    Dim DS As New DataSet
    ''' <summary>
    ''' Stays False while the combo is being bound. Setting DataSource can raise
    ''' SelectedIndexChanged before ValueMember is set, when SelectedValue is not yet a bnqno.
    ''' </summary>
    Dim Started As Boolean

    Sub ShowBanquet()
        ' Does nothing until Load has finished binding, or while no item is selected.
        If Not Started Or ComboBox1.SelectedIndex < 0 Then Exit Sub
        Dim DR As DataRow = GetDRParams("select name,gstin from banqmaster where bnqno=@bnqno", New SqlClient.SqlParameter("@bnqno", ComboBox1.SelectedValue))
        TBName.Text = GiveNull(DR("name"), "")
        TBGSTIN.Text = GiveNull(DR("gstin"), "")
    End Sub

    Private Sub Frm_BNQNameEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_BNQNameEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select bnqno,name from banqmaster order by name", "cb", 10000000, 0, "org")
        With ComboBox1
            .DataSource = DS.Tables("cb")
            .DisplayMember = "name"
            .ValueMember = "bnqno"
        End With
        Started = True
        ShowBanquet()
        ActiveControl = TBName
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ShowBanquet()
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then TBGSTIN.Focus()
    End Sub

    Private Sub TBGSTIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBGSTIN.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
        ' Escape in the GSTIN box returns focus to the name box.
        If e.KeyCode = Keys.Escape Then TBName.Focus()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        If Trim(TBName.Text) = "" Then MsgBox("Name cannot be blank") : TBName.Focus() : Exit Sub
        ' Only Yes goes on; No and Cancel both leave the record unchanged.
        If MsgBox("Can these changes be effected?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        Try
            ' The GSTIN is trimmed and upper-cased before saving. The name is saved as typed,
            ' because only the blank check trims it; " Hall " keeps its spaces.
            ExecuteSQLWithParams("update banqmaster set name=@name,gstin=@gstin where bnqno=@bnqno", New SqlClient.SqlParameter("@name", TBName.Text), New SqlClient.SqlParameter("@gstin", UCase(Trim(TBGSTIN.Text))), New SqlClient.SqlParameter("@bnqno", ComboBox1.SelectedValue))
        Catch ex As Exception
            ' A failed update shows the error and skips the success message.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        MsgBox("Updated Successfully")
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
