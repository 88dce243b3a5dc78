' Shows and edits the food discount stored for one company at one outlet, where the company is
' picked from a searchable list and the outlet from a combo box. Load fills the list and the
' combo, then sets Started. FindRate is the shared lookup: it runs on load, when the outlet
' changes, when the list text changes and after each save. ButtonUpdate_Click turns a zero entry
' into a delete and any other value into an update-or-insert, then re-reads the pair. Enter and
' Escape move focus along list, outlet, discount and the Update button.
Partial Public Class Frm_GCompanyFoodDiscount

    Sub FindRate()
        ' Both displays are reset to 0 first, so a pair with no row, or any exception in the
        ' lookup (caught and ignored below), shows 0.
        TbNumber1.Text = 0
        Label6.Text = 0
        PbtbList1.RefreshDRV()
        Try
            Dim dr As DataRow
            ' The row is matched on the list's current comno and the combo's selected outlet code.
            dr = GetDR("select * from gcompanyfooddiscount where comno=" & PbtbList1.DRV("comno") & " and outlet = " & ComboBoxOL.SelectedValue, 0, 1000000)
            If Not IsNothing(dr) Then
                TbNumber1.Text = dr("fooddiscount")
                Label6.Text = dr("fooddiscount")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub


    Private Sub Frm_GCompanyFoodDiscount_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GCompanyFoodDiscount_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Started stays False until Load has bound and indexed the combo, so SelectedIndexChanged
    ''' raised during binding does not call FindRate early.
    ''' </summary>
    Dim Started As Boolean
    Private Sub Frm_GCompanyFoodDiscount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim ds As New DataSet

        PbtbList1.LSTWords = ListBox1
        With PbtbList1
            .CNSTR = CnString
            ' name1 wraps the trimmed name in a leading dot and trailing comma, e.g. "  ABC "
            ' becomes ".ABC,"; this is the text shown in the list.
            .SQL = "select *,'.'+rtrim(ltrim(name)) + ',' name1 from gcompany order by name"
            .DPMember = "name1"
            .VALMember = "comno"
            .GetData()
        End With

        'get outlet data
        ExecuteSQLDs(ds, "select * from outlet order by name", "ol", 10000000, 0, "org")
        With ComboBoxOL
            .DataSource = ds.Tables("ol")
            .DisplayMember = "name"
            .ValueMember = "code"
            SetIndex(ComboBoxOL, 0)
        End With
        ' Set only after SetIndex, so the combo handler starts reacting from here on.
        Started = True

        FindRate()

        Me.ActiveControl = PbtbList1
    End Sub

    Private Sub ComboBoxOL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxOL.KeyDown
        If e.KeyCode = Keys.Escape Then PbtbList1.TXTSelection.Focus()
        If e.KeyCode = Keys.Enter Then TbNumber1.Focus()
    End Sub

    Private Sub ComboBoxOL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxOL.SelectedIndexChanged
        If Not Started Then Exit Sub
        FindRate()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click

        Try
            Dim sql As String
            PbtbList1.RefreshDRV()

            Dim comno As Integer
            Dim outlet As Integer
            comno = PbtbList1.DRV("comno")
            outlet = ComboBoxOL.SelectedValue

            ' Val gives 0 for blank or non-numeric text, so "", "x" or "0" all remove the pair's
            ' row, while "12.5" stores 12.5.
            If Val(TbNumber1.Text) = 0 Then
                sql = "if exists (select * from gcompanyfooddiscount where comno=" & comno & " and outlet = " & outlet & ") delete from gcompanyfooddiscount where comno=" & comno & " and outlet = " & outlet
                ExecuteSQL(sql, 0, 999999999, "org")
            Else
                ' One batch checks for the row, then updates it, or inserts it if it does not
                ' exist.
                sql = "if exists (select * from gcompanyfooddiscount where comno=" & comno & " and outlet = " & outlet & ") update gcompanyfooddiscount set fooddiscount=" & Val(TbNumber1.Text) & " where comno=" & comno & " and outlet = " & outlet & " else insert into gcompanyfooddiscount (comno,outlet,fooddiscount) values (" & comno & "," & outlet & "," & Val(TbNumber1.Text) & ")"
                ExecuteSQL(sql, 0, 999999999, "org")
            End If

            ' Re-reads the pair so both displays show what was stored.
            FindRate()
            MsgBox("D o n e")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub TbNumber1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber1.KeyDown
        If e.KeyCode = Keys.Escape Then ComboBoxOL.Focus()
        If e.KeyCode = Keys.Enter Then ButtonUpdate.Focus()
    End Sub

    Private Sub TbNumber1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbNumber1.KeyPress

    End Sub

    Private Sub PbtbList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbtbList1.KeyDown1
        If e.KeyCode = Keys.Enter Then
            ComboBoxOL.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each change of the list text re-runs the lookup for the newly selected company.
    ''' </summary>
    Private Sub PbtbList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PbtbList1.TextChanged1
        FindRate()
    End Sub

End Class
