''' <summary>
''' Keeps a list table of names in step with a grid and a single text box. Load sets Started and
''' fills the grid, a double-click loads a row into the editor and sets m_Key, and Save inserts when
''' m_Key is 0 or updates that row otherwise. Every successful save or delete reloads the grid
''' through UpdateDGV, which ends with BClear, so the editor is ready for a new entry. ListTable,
''' Caption and UsedBy give the table, the name heading and the banquet column checked before a
''' delete, and Frm_BnqFunction overrides all three to reuse the form.
''' </summary>
Public Class Frm_BnqHall
    Dim DS As New DataSet
    Dim Started As Boolean
    ''' <summary>
    ''' Control number of the row being edited; 0 means a new entry, so Save inserts and Delete does
    ''' nothing.
    ''' </summary>
    Dim m_Key As Integer

    ' The list's table, what one entry is called and the banquet column that uses an entry; the banquet function
    ' master, in this layout, gives its own.
    Protected Overridable ReadOnly Property ListTable As String
        Get
            Return "banqhall"
        End Get
    End Property

    Protected Overridable ReadOnly Property Caption As String
        Get
            Return "Hall Name"
        End Get
    End Property

    Protected Overridable ReadOnly Property UsedBy As String
        Get
            Return "hall"
        End Get
    End Property

    Sub UpdateDGV()
        ' Skips any refresh before Load, which sets Started just before its own first call.
        If Not Started Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            ' The name is aliased to Caption, so the heading follows the overriding class (for
            ' example "Function Name"); it is column 1, which later code reads by position.
            Dim DA As New SqlClient.SqlDataAdapter("select ctrlno,name [" & Caption & "] from " & ListTable & " order by name", CN)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns("ctrlno").Visible = False
        DGV1.Columns(1).Width = 300
        BClear()
    End Sub

    Sub BClear()
        m_Key = 0
        TBName.Text = ""
        TBName.Focus()
    End Sub

    Private Sub Frm_BnqHall_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_BnqHall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Started = True
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim R As DataGridViewRow = DGV1.Rows(e.RowIndex)
        ' The ctrlno column is hidden but stays in the grid, so the key can still be read from it.
        m_Key = R.Cells("ctrlno").Value
        TBName.Text = GiveNull(R.Cells(1).Value, "")
        TBName.Focus()
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BClear()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Trim(TBName.Text) = "" Then MsgBox(Caption & " cannot be blank") : TBName.Focus() : Exit Sub
        Try
            If m_Key = 0 Then
                ExecuteSQLWithParams("insert into " & ListTable & " (name) values (@name)", New SqlClient.SqlParameter("@name", TBName.Text))
            Else
                ExecuteSQLWithParams("update " & ListTable & " set name=@name where ctrlno=@key", New SqlClient.SqlParameter("@key", m_Key), New SqlClient.SqlParameter("@name", TBName.Text))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Reached only when the save succeeded, and the reload also clears the editor through
        ' BClear.
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If m_Key = 0 Then Exit Sub
        ' Refuses the delete while any banquet row holds this key in the UsedBy column; for halls
        ' that is banquet.hall = m_Key.
        If Not IsNothing(GetDRParams("select top 1 ctrlno from banquet where " & UsedBy & "=@key", New SqlClient.SqlParameter("@key", m_Key))) Then MsgBox("This entry is in use and cannot be deleted") : Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQLWithParams("delete from " & ListTable & " where ctrlno=@key", New SqlClient.SqlParameter("@key", m_Key))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
