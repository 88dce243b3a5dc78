' Maintains a chart of accounts through a grid that lists each account with its flag, plus a title
' text box and a flag combo used to add or retitle accounts. The flag list is loaded once at form
' load into the form-level dataset. The grid is reloaded by BtnRefresh into a local dataset on
' every refresh. BtnNew and BtnEdit lock the grid and enable the editors, Save and Update write
' through ExecuteSQL, and BtnCancel or a refresh returns the form to browsing. Which buttons are
' enabled acts as the form's mode, and the key handlers at the end rely on that.
Option Compare Text
Public Class Frm_Chart
    Dim SQL, SQL1 As String
    ''' <summary>
    ''' Holds the "glflag" table bound to ComboBoxFlag; BtnRefresh declares its own DS, so grid
    ''' reloads leave this one untouched.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim T_Company, T_FY As Integer
    Friend M_Company, M_FY As Integer
    Dim Started, Initializing1, Initializing2 As Boolean

    ''' <summary>
    ''' Reloads the grid and keeps the user's place by capturing the current row, column and top
    ''' visible row before rebinding, then restoring them.
    ''' </summary>
    Public Sub BtnRefresh()
        Dim I, J As Integer
        Dim DS As New DataSet
        Try
            ' With no current cell these defaults put focus on row 0, column 1, which is the first
            ' visible column because column 0 is hidden.
            I = 0
            J = 1
            Dim Y As Integer = DGV1.FirstDisplayedScrollingRowIndex
            If Not IsNothing(DGV1.CurrentCell) Then
                I = DGV1.CurrentCell.RowIndex
                J = DGV1.CurrentCell.ColumnIndex
            End If
            ' Column order matters: the indexes set below are also read by BtnEdit (1 title, 2
            ' flag name) and Update (3 account number). The left join keeps accounts with no
            ' matching glflag row, and their flag columns come back null.
            SQL = "select [dummy]='',[Title of the Account]=chart.cgp_desc,[Flag Name]=glflag.name , " _
            & "[Account Number]=chart.cgp_actno ,[Flag Code]=glflag.code " _
            & "from chart left outer join glflag on glflag.code=chart.flag order by chart.cgp_desc"
            Using Cn As New SqlClient.SqlConnection(CnString)
                Cn.Open()
                Dim Da As New SqlClient.SqlDataAdapter(SQL, Cn)
                DSClear(DS, "dgv1")
                Da.Fill(DS, "dgv1")
                DGV1.DataSource = DS.Tables("dgv1")
                DGV1.Columns(0).Visible = False
                DGV1.Columns(1).Width = 240
                DGV1.Columns(2).Width = 240
                DGV1.Columns(3).Width = 60
                DGV1.Columns(4).Visible = False
            End Using
            ' A nonzero Integer is True, so the saved cell is restored unless it was in column 0;
            ' if the reload returned fewer rows, the indexer throws into the general catch and the
            ' scroll restore is skipped.
            If J Then
                DGV1.CurrentCell = DGV1(J, I)
            End If
            ' Y is -1 when no row was displayed, so only a real index is restored.
            If Y >= 0 Then DGV1.FirstDisplayedScrollingRowIndex = Y
        Catch ex As SqlClient.SqlException
            MsgBox(ex.Message)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns to browse mode and reloads the grid, so text typed into the editors is dropped.
    ''' </summary>
    Public Sub BtnCancel()
        ButtonNew.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True
        BtnRefresh()
        TBFlag.Enabled = False
        ComboBoxFlag.Enabled = False
        DGV1.Enabled = True
        DGV1.Focus()
    End Sub
    ''' <summary>
    ''' Trims the title and sets the combo by its text, which selects the flag whose name matches.
    ''' It requires a current row.
    ''' </summary>
    Public Sub BtnEdit()
        ButtonNew.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        DGV1.Enabled = False
        TBFlag.Text = DGV1.CurrentRow.Cells(1).Value.ToString.Trim
        ComboBoxFlag.Text = DGV1.CurrentRow.Cells(2).Value.ToString
        TBFlag.Enabled = True
        ComboBoxFlag.Enabled = True
        TBFlag.Focus()
    End Sub
    ''' <summary>
    ''' Preselects the first flag so that SelectedItem is set when Save reads it.
    ''' </summary>
    Public Sub BtnNew()
        ButtonNew.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        DGV1.Enabled = False
        If ComboBoxFlag.Items.Count > 0 Then ComboBoxFlag.SelectedIndex = 0
        TBFlag.Text = ""
        TBFlag.Enabled = True
        ComboBoxFlag.Enabled = True
        TBFlag.Focus()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Chart_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Chart_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_Chart_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The checkbox state is sent as the last chartnew argument, 1 or 0.
        CheckBoxCB.Enabled = User.Number = 1

        Using Cn = New SqlClient.SqlConnection(CnString)
            Cn.Open()
            ' Each glflag row supplies name and code, plus a "group" column that Save and Update
            ' read from the selected row.
            Dim Da = New SqlClient.SqlDataAdapter("select * from glflag order by name", Cn)
            Da.Fill(DS, "glflag")
            With ComboBoxFlag
                .DataSource = DS.Tables("glflag")
                .DisplayMember = "name"
                .ValueMember = "code"
            End With
        End Using

        BtnRefresh()
    End Sub

    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click
        BtnRefresh()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        BtnCancel()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        ' Any user number other than 1 gets a message and nothing is written.
        If User.Number <> 1 Then MsgBox("You can not edit or include any item with this option. Contact JalleLin") : Exit Sub
        MsgBox("You are making exceptional editing")
        If DGV1.CurrentRow.Cells(3).Value <= 500 And User.Number <> 1 Then MsgBox("You can not edit the Account Title of the JalleLin Default Chart of Accounts") : Exit Sub
        Try
            DRV = ComboBoxFlag.SelectedItem
            ' Quotes in the title are doubled to keep it inside the SQL literal, so Owner's Draw
            ' becomes 'Owner''s Draw'. Flag and group are inserted unquoted as numbers, and the
            ' row is matched by the account number in grid column 3.
            SQL = "update chart set cgp_desc='" & TBFlag.Text.Replace("'", "''") & "',flag=" & ComboBoxFlag.SelectedValue & ",grp=" & DRV.Item("group") _
            & " where cgp_actno = " & DGV1.CurrentRow.Cells(3).Value.ToString
            ExecuteSQL(SQL, 0, 999999999, "org")
            ' On success this reloads and leaves edit mode; on an error the form stays in edit
            ' mode with the inputs kept.
            BtnCancel()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If User.Number <> 1 Then MsgBox("You can not edit or include any item with this option. Contact JalleLin") : Exit Sub
        MsgBox("You are making exceptional editing")
        Try
            DRV = ComboBoxFlag.SelectedItem
            SQL = "exec chartnew '" & TBFlag.Text.Replace("'", "''") & "'," & DRV.Item("code") & "," & DRV.Item("group") & ", " & IIf(CheckBoxCB.Checked, 1, 0)
            ExecuteSQL(SQL, 0, 999999999, "org")
            ' After the reload it selects the last row in title order and clears the title,
            ' staying in new mode for another entry.
            BtnRefresh()
            Dim X As Integer = DGV1.Rows.Count - 1
            DGV1.CurrentCell = DGV1(1, X)
            TBFlag.Text = ""
            TBFlag.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DGV1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.DoubleClick
        BtnEdit()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid from moving to the next row before BtnEdit
            ' reads CurrentRow.
            e.Handled = True
            BtnEdit()
        End If
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        BtnEdit()
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        BtnNew()
    End Sub

    Private Sub ButtonChart_Click(sender As Object, e As EventArgs) Handles ButtonChart.Click
        ' The cursor is reset after the Try block, so it returns to normal on failure too.
        Me.Cursor = Cursors.WaitCursor
        Try
            ExecuteSQL("exec SPCU", 0, 999999999, "org")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub TBFlag_KeyDown(sender As Object, e As KeyEventArgs) Handles TBFlag.KeyDown
        ' Enter passes focus to the flag combo, and Escape abandons the entry through BtnCancel.
        If e.KeyCode = Keys.Enter Then ComboBoxFlag.Focus()
        If e.KeyCode = Keys.Escape Then BtnCancel()
    End Sub

    Private Sub TBFlag_TextChanged(sender As Object, e As EventArgs) Handles TBFlag.TextChanged

    End Sub

    Private Sub ComboBoxFlag_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxFlag.KeyDown
        ' In edit mode only Update is enabled and in new mode only Save, so Enter moves focus to
        ' the button that fits the current mode.
        If e.KeyCode = Keys.Enter Then
            If ButtonUpdate.Enabled Then ButtonUpdate.Focus()
            If ButtonSave.Enabled Then ButtonSave.Focus()
        End If
    End Sub
End Class
