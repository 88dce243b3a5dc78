' Lists stdisd3 rows (station, code, two rates, country) in Grid1 and lets the user search them by
' prefix, add or edit one row, or reset both rates for every row whose code starts with a given
' prefix. BRefresh loads all rows and BSearch loads a filtered set. Both remember the selected and
' top rows, then restore them after rebinding. LastUpdate records which of the two loaded the grid
' last, so every save reloads the same view. The caption of ButtonUpdate doubles as the
' insert-or-update mode flag.
Option Compare Text
Public Class Frm_STD
    Dim LastUpdate As Integer
    Dim Crow As Integer
    Dim CTop As Integer
    Dim CSet As Integer
    ''' <summary>
    ''' Does nothing when the search box is empty, so the grid and LastUpdate stay as they were.
    ''' </summary>
    Sub BSearch()
        If TBSearch.Text = "" Then Exit Sub
        Dim RtnDs As New DataSet
        CSet = 0
        If Not IsNothing(Grid1.CurrentRow) Then
            CSet = 1
            Crow = Grid1.CurrentRow.Index
            CTop = Grid1.FirstDisplayedScrollingRowIndex
        End If
        ' Both queries match values that start with the typed text; for example, "Del" matches
        ' "Delhi" and "Delta". Doubling each apostrophe keeps the text inside the SQL string
        ' literal.
        If RBStation.Checked = True Then
            ExecuteSQLDs(RtnDs, "select Station,Code,Rate1,Rate2,Country,sno from stdisd3 where station like '" & Replace(TBSearch.Text, "'", "''") & "%' order by station", "1", 10000000, 0, "org")
        Else
            ExecuteSQLDs(RtnDs, "select Station,Code,Rate1,Rate2,Country,sno from stdisd3 where code like '" & Replace(TBSearch.Text, "'", "''") & "%' order by station", "1", 10000000, 0, "org")
        End If
        ' The table name "1" must match the name passed to ExecuteSQLDs.
        Grid1.DataSource = RtnDs.Tables("1")
        ' sno stays in the bound data but is hidden, because edits locate their row by it.
        Grid1.Columns("sno").Visible = False
        If CSet = 1 Then
            ' Position is restored only when the old top row still exists; for example, a saved
            ' top of 50 is skipped when the new result has 20 rows.
            If CTop < Grid1.Rows.Count Then
                Grid1.FirstDisplayedScrollingRowIndex = CTop
                If Crow < Grid1.Rows.Count Then Grid1.CurrentCell = Grid1.Item(0, Crow)
            End If
        End If
        LastUpdate = 1

    End Sub
    Sub BRefresh()
        Dim RtnDs As New DataSet
        CSet = 0
        If Not IsNothing(Grid1.CurrentRow) Then
            CSet = 1
            Crow = Grid1.CurrentRow.Index
            CTop = Grid1.FirstDisplayedScrollingRowIndex
        End If
        ExecuteSQLDs(RtnDs, "select Station,Code,Rate1,Rate2,Country,sno from stdisd3 order by station", "1", 10000000, 0, "org")
        Grid1.DataSource = RtnDs.Tables("1")
        Grid1.Columns("sno").Visible = False
        ' Marks the full list as the active view; BSearch sets 1.
        LastUpdate = 0
        If CSet = 1 Then
            If CTop < Grid1.Rows.Count Then
                Grid1.FirstDisplayedScrollingRowIndex = CTop
                If Crow < Grid1.Rows.Count Then Grid1.CurrentCell = Grid1.Item(0, Crow)
            End If
        End If
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()

    End Sub
    Private Sub Frm_STD_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_STD_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    Private Sub ButtonRefresh_Click(sender As Object, e As EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    Private Sub ButtonRun_Click(sender As Object, e As EventArgs) Handles ButtonRun.Click
        BSearch()
    End Sub

    ''' <summary>
    ''' Blanks the edit panel and sets the Save caption, so ButtonUpdate inserts a new row.
    ''' </summary>
    Private Sub ButtonNew_Click(sender As Object, e As EventArgs) Handles ButtonNew.Click
        GroupBox2.Visible = True
        Grid1.Enabled = False
        ButtonUpdate.Text = "&Save"
        TBSTDCode.Text = ""
        TBCity.Text = ""
        TBRate1.Text = ""
        TBRate2.Text = ""
        TBCountry.Text = ""
        TBSTDCode.Focus()
    End Sub

    Private Sub Grid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellContentClick

    End Sub

    ''' <summary>
    ''' Disabling the grid keeps CurrentRow fixed while editing, since the update's where clause
    ''' reads sno from it.
    ''' </summary>
    Private Sub Grid1_DoubleClick(sender As Object, e As EventArgs) Handles Grid1.DoubleClick
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        Grid1.Enabled = False
        GroupBox2.Visible = True
        ButtonUpdate.Text = "&Update"
        TBSTDCode.Text = Grid1.CurrentRow.Cells("code").Value
        TBCity.Text = Grid1.CurrentRow.Cells("station").Value
        TBRate1.Text = Grid1.CurrentRow.Cells("rate1").Value
        TBRate2.Text = Grid1.CurrentRow.Cells("rate2").Value
        TBCountry.Text = Grid1.CurrentRow.Cells("country").Value
        TBSTDCode.Focus()
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' Every field must be non-empty, but the rates are not checked for being numeric.
        If TBSTDCode.Text = "" Or TBCity.Text = "" Or TBRate1.Text = "" Or TBRate2.Text = "" Or TBCountry.Text = "" Then
            MsgBox("Please enter all fields")
            Exit Sub
        End If
        Dim TmpStr As String
        ' Because of Option Compare Text, this caption match ignores case.
        If ButtonUpdate.Text = "&Save" Then
            ' Val reads the leading number and gives 0 when there is none; for example, "2.5x"
            ' becomes 2.5 and "abc" becomes 0.
            ExecuteSQL("insert into stdisd3 (code,station,rate1,rate2,country) values ('" & Replace(TBSTDCode.Text, "'", "''") & " ','" & Replace(TBCity.Text, "'", "''") & " '," & Val(TBRate1.Text) & "," & Val(TBRate2.Text) & ",'" & Replace(TBCountry.Text, "'", "''") & " ')", 0, 999999999, "org")
            TmpStr = "New Entry Updated Successfully"
        Else
            ExecuteSQL("update stdisd3 set code = '" & Replace(TBSTDCode.Text, "'", "''") & " ',station='" & Replace(TBCity.Text, "'", "''") & "',rate1=" & Val(TBRate1.Text) & ",rate2=" & Val(TBRate2.Text) & ",country='" & Replace(TBCountry.Text, "'", "''") & "' where sno = " & Grid1.CurrentRow.Cells("sno").Value, 0, 999999999, "org")
            TmpStr = "Updated Successfully"
        End If
        LabelMsg.Text = TmpStr
        ' Reloads whichever view was shown last, keeping the user's search and scroll position.
        If LastUpdate = 0 Then BRefresh() Else BSearch()


    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        GroupBox2.Visible = False
        Grid1.Enabled = True
        Grid1.Focus()
    End Sub

    Private Sub ButtonRunQuery_Click(sender As Object, e As EventArgs) Handles ButtonRunQuery.Click
        ' All three inputs are required; the code prefix is trimmed before matching.
        If TBRate_1.Text = "" Or TBRate_2.Text = "" Or Trim(TBSTDCode_1.Text) = "" Then Exit Sub
        ' Every row whose code begins with the prefix is changed; for example, "11" covers both
        ' "11" and "110".
        ExecuteSQL("update stdisd3 set rate1= " & Val(TBRate_1.Text) & " , rate2=" & Val(TBRate_2.Text) & " where ((code) like '" & Replace(Trim(TBSTDCode_1.Text), "'", "''") & "%')", 0, 999999999, "org")
        If LastUpdate = 0 Then BRefresh() Else BSearch()

    End Sub

    Private Sub Frm_STD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BRefresh()
    End Sub
End Class
