''' <summary>
''' Keeps a master list in a grid with an edit area below it; by default the list is stores with
''' their company. Every table and column name comes from the overridable properties, so a derived
''' form can reuse all of this logic on another table. Load binds the company list, sets Started and
''' fills the grid. A double-click copies a row into the edit fields and sets m_Key. Save inserts
''' when m_Key is 0 and updates otherwise, Delete first checks the UsedBy table, and each successful
''' change refreshes the grid, which also resets the edit fields.
''' </summary>
Public Class Frm_Store
    Dim DS As New DataSet
    Dim Started As Boolean
    ''' <summary>
    ''' Key of the entry being edited. 0 means a new entry, which makes Save insert and makes Delete
    ''' do nothing.
    ''' </summary>
    Dim m_Key As Integer

    ' The master's table, its number and name columns, what a name is called and the table whose rows use an entry;
    ' the banquet master, in this layout, gives its own.
    Protected Overridable ReadOnly Property ListTable As String
        Get
            Return "store"
        End Get
    End Property

    Protected Overridable ReadOnly Property KeyColumn As String
        Get
            Return "storeno"
        End Get
    End Property

    Protected Overridable ReadOnly Property NameColumn As String
        Get
            Return "storename"
        End Get
    End Property

    Protected Overridable ReadOnly Property Caption As String
        Get
            Return "Store Name"
        End Get
    End Property

    Protected Overridable ReadOnly Property UsedBy As String
        Get
            Return "storeitems"
        End Get
    End Property
    Sub UpdateDGV()
        ' Skipped until Load has bound the company list and set Started.
        If Not Started Then Exit Sub
        Using CN As New SqlClient.SqlConnection(CnString)
            ' The key comes first and is hidden, the name is column 1 and the company is column 2;
            ' the double-click handler reads cells by these positions. Caption becomes the header
            ' of the name column, for example [Store Name].
            Dim DA As New SqlClient.SqlDataAdapter("select " & KeyColumn & "," & NameColumn & " [" & Caption & "], company [Company] from " & ListTable & " order by " & NameColumn, CN)
            DSClear(DS, "dgv")
            DA.Fill(DS, "dgv")
        End Using
        DGV1.DataSource = DS.Tables("dgv")
        DGV1.Columns(KeyColumn).Visible = False
        DGV1.Columns(1).Width = 300
        ' Every refresh, including the one after a save or delete, empties the edit area so the
        ' next save starts a new entry.
        BClear()
    End Sub

    Sub BClear()
        m_Key = 0
        TBStorename.Text = ""
        If ComboBoxCompany.Items.Count > 0 Then ComboBoxCompany.SelectedIndex = 0
        TBStorename.Focus()
    End Sub

    Private Sub Frm_Store_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_Store_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select company,name from company order by name", "company", 10000000, 0, "org")
        With ComboBoxCompany
            .DataSource = DS.Tables("company")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        ' Set only after the combo is bound, so the first UpdateDGV, and the BClear it calls, can
        ' select a company.
        Started = True
        UpdateDGV()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim R As DataGridViewRow = DGV1.Rows(e.RowIndex)
        ' Taken from the hidden key column; from here on Save updates this row instead of
        ' inserting.
        m_Key = R.Cells(KeyColumn).Value
        TBStorename.Text = GiveNull(R.Cells(1).Value, "")
        ' SelectedValue matches the row's company number against the combo's ValueMember.
        ComboBoxCompany.SelectedValue = R.Cells(2).Value
        TBStorename.Focus()
    End Sub

    Private Sub TBStorename_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBStorename.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBoxCompany.Focus()
    End Sub

    Private Sub ComboBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxCompany.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BClear()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' A blank or spaces-only name is refused, and the message names the field by Caption.
        If Trim(TBStorename.Text) = "" Then MsgBox(Caption & " cannot be blank") : TBStorename.Focus() : Exit Sub
        Try
            If m_Key = 0 Then
                ' The new key is one more than the highest key in the table. With keys up to 7 the
                ' new entry gets 8; on an empty table isnull turns the missing maximum into 0,
                ' which gives 1.
                ExecuteSQLWithParams("insert into " & ListTable & " (" & KeyColumn & "," & NameColumn & ",company) select isnull(max(" & KeyColumn & "),0)+1,@name,@company from " & ListTable, New SqlClient.SqlParameter("@name", TBStorename.Text), New SqlClient.SqlParameter("@company", ComboBoxCompany.SelectedValue))
            Else
                ExecuteSQLWithParams("update " & ListTable & " set " & NameColumn & "=@name,company=@company where " & KeyColumn & "=@key", New SqlClient.SqlParameter("@key", m_Key), New SqlClient.SqlParameter("@name", TBStorename.Text), New SqlClient.SqlParameter("@company", ComboBoxCompany.SelectedValue))
            End If
        Catch ex As Exception
            ' On failure the grid is not refreshed, so the typed values and m_Key stay for another
            ' try.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        UpdateDGV()
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If m_Key = 0 Then Exit Sub
        ' Any row in the UsedBy table that carries this key blocks the delete; a Nothing result
        ' means no such row was found.
        If Not IsNothing(GetDRParams("select top 1 ctrlno from " & UsedBy & " where " & KeyColumn & "=@key", New SqlClient.SqlParameter("@key", m_Key))) Then MsgBox("This entry is in use and cannot be deleted") : Exit Sub
        If MsgBox("Are you sure to delete this entry", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        ExecuteSQLWithParams("delete from " & ListTable & " where " & KeyColumn & "=@key", New SqlClient.SqlParameter("@key", m_Key))
        UpdateDGV()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
