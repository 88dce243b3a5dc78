''' <summary>
''' Rebuilds the opening balances of every item in one store. Load binds the store combo to the
''' store table by storeno. The rewrite button reads the selected store's item control numbers into
''' the items table and runs spstrewritestopgbal once per item, showing progress as it goes.
''' </summary>
Public Class Frm_RewriteStock
    Dim DS As New DataSet

    Private Sub Frm_RewriteStock_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_RewriteStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select * from store order by storename", "store", 10000000, 0, "org")
        With ComboBoxStore
            .DataSource = DS.Tables("store")
            .DisplayMember = "storename"
            .ValueMember = "storeno"
        End With
    End Sub

    Private Sub ButtonRewrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRewrite.Click
        If ComboBoxStore.SelectedIndex < 0 Then Exit Sub
        If MsgBox("Rewrite the opening balances of all items of " & ComboBoxStore.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            Dim DA As New SqlClient.SqlDataAdapter("select ctrlno from storeitems where storeno=@storeno", CN)
            DA.SelectCommand.Parameters.AddWithValue("@storeno", ComboBoxStore.SelectedValue)
            ' Clearing first keeps a second run from appending to the rows of the first.
            DSClear(DS, "items")
            DA.Fill(DS, "items")
        End Using
        Cursor = Cursors.WaitCursor
        ' Each item is rewritten as Frm_StorePrimary does for one item; a failure is shown and the
        ' rest go on.
        For X As Integer = 0 To DS.Tables("items").Rows.Count - 1
            LabelStatus.Text = "Item " & X + 1 & " of " & DS.Tables("items").Rows.Count
            ' Lets the label repaint between items, for example "Item 3 of 40", while the loop
            ' holds the UI thread.
            Application.DoEvents()
            Try
                ExecuteSQLWithParams("exec spstrewritestopgbal @ctrlno", New SqlClient.SqlParameter("@ctrlno", DS.Tables("items").Rows(X)("ctrlno")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
        Cursor = Cursors.Default
        ' Shown even when some items failed, since each failure was already reported in the loop.
        MsgBox("............Process Completed............")
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
