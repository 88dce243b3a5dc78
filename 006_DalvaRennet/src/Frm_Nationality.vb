''' <summary>
''' Maintains a one-column lookup list (by default the name column of the nationality table) in a
''' grid, with a text box for adding, renaming and deleting entries. UpdateDGV reloads the grid and
''' BClear resets the editor. Double-clicking a row loads its name into both m_Key and the text box,
''' so the next Save renames that row instead of inserting a new one. The Started flag stops
''' UpdateDGV from querying before Load has run. Every save or delete ends with UpdateDGV, which
''' puts the form back into new-entry mode.
''' </summary>
Public Class Frm_Nationality
    ''' <summary>
    ''' Reused on every refresh; only its "dgv" table is filled and bound to the grid.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Stays False until Load runs, so a call to UpdateDGV before then returns without querying.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' Name of the row being edited, as taken from the grid. Empty means the next save inserts a
    ''' new row. When set, it is the old value that the update's where clause matches.
    ''' </summary>
    Dim m_Key As String

    ' The list's table, its name column and what one entry is called; the travel desk's city master, in this
    ' layout, gives its own.
    Protected Overridable ReadOnly Property ListTable As String
        Get
            Return "nationality"
        End Get
    End Property

    Protected Overridable ReadOnly Property ListColumn As String
        Get
            Return "name"
        End Get
    End Property

    Protected Overridable ReadOnly Property Caption As String
        Get
            Return "Nationality"
        End Get
    End Property

    Sub UpdateDGV()
        If Not Started Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            ' The name column is aliased to the caption, so the single grid header reads, for
            ' example, Nationality.
            Dim DA As New SqlClient.SqlDataAdapter("select " & ListColumn & " [" & Caption & "] from " & ListTable & " order by " & ListColumn, CN)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns(0).Width = 300
        BClear()
    End Sub

    Sub BClear()
        m_Key = ""
        TBName.Text = ""
        TBName.Focus()
    End Sub

    Private Sub Frm_Nationality_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_Nationality_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Started = True
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        m_Key = GiveNull(DGV1.Rows(e.RowIndex).Cells(0).Value, "")
        TBName.Text = m_Key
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
        ' The duplicate lookup runs only when the trimmed text differs from m_Key. Saving an entry
        ' unchanged is therefore allowed, while typing an existing name for a new entry is
        ' refused.
        If Trim(TBName.Text) <> m_Key And Not IsNothing(GetDRParams("select " & ListColumn & " from " & ListTable & " where " & ListColumn & "=@name", New SqlClient.SqlParameter("@name", Trim(TBName.Text)))) Then MsgBox("This " & LCase(Caption) & " already exists") : TBName.Focus() : Exit Sub
        Try
            If m_Key = "" Then
                ExecuteSQLWithParams("insert into " & ListTable & " (" & ListColumn & ") values (@name)", New SqlClient.SqlParameter("@name", Trim(TBName.Text)))
            Else
                ExecuteSQLWithParams("update " & ListTable & " set " & ListColumn & "=@name where " & ListColumn & "=@key", New SqlClient.SqlParameter("@key", m_Key), New SqlClient.SqlParameter("@name", Trim(TBName.Text)))
            End If
        Catch ex As Exception
            ' On failure the text and m_Key are kept and the grid is not reloaded, so the user can
            ' correct the entry and save again.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If m_Key = "" Then Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        ' Rows are matched by name, so every row that holds this name is removed.
        ExecuteSQLWithParams("delete from " & ListTable & " where " & ListColumn & "=@key", New SqlClient.SqlParameter("@key", m_Key))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
