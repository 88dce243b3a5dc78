' Lists every outlet with its saved bill print positions and font sizes for one computer name,
' lets the user edit them in DGV1, and writes them back to wellario. BReset loads the outlets into
' table "ols" of DS and binds the grid to it by column name. ButtonUpdate_Click replaces all of
' that computer's stored rows with one insert per grid row. The Default and Reset button cells
' fill a single row, either from DVal or from the stored wellario row. Option Compare Text makes
' string comparisons here, such as the checks for an empty TBComputerName, case-insensitive.
Option Compare Text
''' <summary>
''' Edits bill print positions and font sizes for every outlet, for the computer name in
''' TBComputerName, stored in wellario.
''' </summary>
Public Class Frm_ZalveviaNew
    ''' <summary>
    ''' Shared by BReset and the cell click handler, which put the bound table "ols" and the lookup
    ''' table "b2" into it.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Indexed by grid column index, not by field. The four leading zeros stand for outlet,
    ''' DefValue, Reset and g_zalvevia and are never read. For example, DVal(4)=150 goes to
    ''' G_SHANTISTART1 and DVal(22)=50 to G_SHANTIW8. Adding or moving a grid column shifts every
    ''' default.
    ''' </summary>
    Dim DVal() As Integer = {0, 0, 0, 0, 150, 200, 498, 0, 80, 170, 286, 373, 75, 55, 200, 295, 390, 9, 9, 9, 370, 11, 50}
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ZalveviaNew_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_ZalveviaNew_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_ZalveviaNew_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The machine's own name is filled in before BReset, so the grid opens with this
        ' computer's stored layout.
        TBComputerName.Text = ThisComputerName
        BReset()
    End Sub

    Private Sub ButtonReset_Click(sender As Object, e As EventArgs) Handles ButtonReset.Click
        BReset()
    End Sub

    Sub BReset()
        ' With no name, nothing is queried and the grid keeps whatever it already shows.
        If TBComputerName.Text = "" Then Exit Sub
        ' The left join from outlet lists every outlet, even one with no stored row for this
        ' computer; its wellario fields come back NULL, and Update writes those as 0. Doubling
        ' single quotes keeps a name such as O'Neil inside one SQL literal. The constant columns
        ' 'Default' and 'Reset' supply the text for the two button columns.
        ExecuteSQLDs(DS, "select 'Default' defvalue,'Reset' reset,wellario.*,outlet.code,outlet.name from outlet left join wellario on wellario.outlet=outlet.code and wellario.computername='" + Replace(TBComputerName.Text, "'", "''") + "' order by name", "ols", 10000000, 0, "org")
        ' Turning auto-generation off keeps the designer's columns, so their index order, which
        ' DVal and the click handler rely on, stays fixed; each one is bound below by
        ' DataPropertyName.
        DGV1.AutoGenerateColumns = False
        DGV1.DataSource = DS.Tables("ols")
        DGV1.Columns("g_zalvevia").DataPropertyName = "G_ZALVEVIA"
        DGV1.Columns("outlet").DataPropertyName = "name"
        DGV1.Columns("CODE").DataPropertyName = "code"
        DGV1.Columns("G_SHANTISTART1").DataPropertyName = "G_SHANTISTART1"
        DGV1.Columns("G_SHANTISTART2").DataPropertyName = "G_SHANTISTART2"
        DGV1.Columns("G_SHANTISTART3").DataPropertyName = "G_SHANTISTART3"
        DGV1.Columns("G_SHANTISTART4").DataPropertyName = "G_SHANTISTART4"
        DGV1.Columns("G_SHANTIW1").DataPropertyName = "G_SHANTIW1"
        DGV1.Columns("G_SHANTIW2").DataPropertyName = "G_SHANTIW2"
        DGV1.Columns("G_SHANTIW3").DataPropertyName = "G_SHANTIW3"
        DGV1.Columns("G_SHANTIW4").DataPropertyName = "G_SHANTIW4"
        DGV1.Columns("G_SHANTIW5").DataPropertyName = "G_SHANTIW5"
        DGV1.Columns("G_SHANTIW6").DataPropertyName = "G_SHANTIW6"
        DGV1.Columns("G_SHANTIW7").DataPropertyName = "G_SHANTIW7"
        DGV1.Columns("G_SHANTIW8").DataPropertyName = "G_SHANTIW8"
        DGV1.Columns("G_SHANTIQTY").DataPropertyName = "G_SHANTIQTY"
        DGV1.Columns("G_SHANTIRATE").DataPropertyName = "G_SHANTIRATE"
        DGV1.Columns("G_SHANTIAMT").DataPropertyName = "G_SHANTIAMT"
        DGV1.Columns("G_FONT7").DataPropertyName = "G_FONT7"
        DGV1.Columns("G_FONT8").DataPropertyName = "G_FONT8"
        DGV1.Columns("G_FONT9").DataPropertyName = "G_FONT9"
        DGV1.Columns("G_FONT10").DataPropertyName = "G_FONT10"
        DGV1.Columns("G_FONT7").DataPropertyName = "G_FONT7"
        DGV1.Columns("DefValue").DataPropertyName = "defvalue"
        DGV1.Columns("Reset").DataPropertyName = "reset"

    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Dim Q1 As String
        If TBComputerName.Text = "" Then
            MsgBox("Enter Computer Name")
            Exit Sub
        Else
            If MsgBox("Can this details be updated?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "Updating") <> vbYes Then Exit Sub
        End If
        ' Stored rows are replaced, not updated: all of the computer's rows are deleted and then
        ' re-inserted one by one. These are separate calls, so if an insert fails after the
        ' delete, only the rows inserted before it remain.
        ExecuteSQL("delete from wellario where computername = '" + Replace(TBComputerName.Text, "'", "''") + "'", 0, 999999999, "org")
        Dim i As Integer, Q2 As String
        For i = 0 To DGV1.Rows.Count - 1
            ' An empty g_zalvevia becomes 0; any other value is written as its text, not through
            ' NumSql.
            If IsDBNull(DGV1.Rows(i).Cells("g_zalvevia").Value) Then
                Q2 = "0"
            Else
                Q2 = DGV1.Rows(i).Cells("g_zalvevia").Value.ToString
            End If
            ' The outlet code goes into the SQL unquoted, so the statement only works if it is
            ' numeric.
            Q2 += "," & DGV1.Rows(i).Cells("code").Value
            ' Each value is passed through Givenothing and GiveNull with 0 and then NumSql. The
            ' values must follow the column order of the insert list in Q1, not the grid's order.
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantistart1").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantistart2").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantistart3").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantiw1").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantiw2").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantiw3").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantiw4").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantiw5").Value, 0), 0, 0))

            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantiw6").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantiw7").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantiqty").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantirate").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantiamt").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_font7").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_font8").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_font9").Value, 0), 0, 0))
            ' G_SHANTISTART4 comes here, after G_FONT9, because that is where it sits in the
            ' insert column list.
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantistart4").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_font10").Value, 0), 0, 0))
            Q2 += "," & NumSql(GiveNull(Givenothing(DGV1.Rows(i).Cells("g_shantiw8").Value, 0), 0, 0))
            ' Description is always stored as an empty string.
            Q1 = "insert into wellario (COMPUTERNAME,[Description],g_zalvevia,outlet,G_SHANTISTART1,G_SHANTISTART2,G_SHANTISTART3,G_SHANTIW1,G_SHANTIW2,G_SHANTIW3,G_SHANTIW4,G_SHANTIW5,G_SHANTIW6,G_SHANTIW7,G_SHANTIQTY,G_SHANTIRATE,G_SHANTIAMT,G_FONT7,G_FONT8,G_FONT9,G_SHANTISTART4,G_FONT10,G_SHANTIW8) values ('" + Replace(TBComputerName.Text, "'", "''") + "',''," + Q2 + ")"
            ExecuteSQL(Q1, 0, 999999999, "org")

        Next

    End Sub

    ''' <summary>
    ''' Parses with the user's culture but writes with the invariant culture, so the SQL always uses
    ''' a dot: on a culture with a comma decimal separator, "12,5" becomes 12.5 and then "12.5".
    ''' Text that does not parse throws, which ends the update loop partway.
    ''' </summary>
    Private Function NumSql(ByVal v As Object) As String
        Return Convert.ToDecimal(v, Globalization.CultureInfo.CurrentCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only the name is set; the grid is not reloaded until Reset is clicked.
        TBComputerName.Text = ThisComputerName
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        ' Column 2 is the Reset button; it reloads this outlet's stored values for the current
        ' computer name.
        If e.RowIndex >= 0 And e.ColumnIndex = 2 Then
            ExecuteSQLDs(DS, "select G_ZALVEVIA,G_SHANTISTART1,G_SHANTISTART2,G_SHANTISTART3,G_SHANTIW1,G_SHANTIW2,G_SHANTIW3,G_SHANTIW4,G_SHANTIW5,G_SHANTIW6,G_SHANTIW7,G_SHANTIQTY,G_SHANTIRATE,G_SHANTIAMT,G_FONT7,G_FONT8,G_FONT9,G_SHANTISTART4,G_FONT10,G_SHANTIW8 from wellario where computername='" + Replace(TBComputerName.Text, "'", "''") + "' and outlet=" & DGV1.Rows(e.RowIndex).Cells("code").Value, "b2", 10000000, 0, "org")
            Dim i As Integer, j As Integer
            i = 0
            ' If the outlet has no stored row, the grid row is left unchanged.
            If DS.Tables("b2").Rows.Count > 0 Then
                ' Query column i goes to grid column 3 + i, so the grid order must match the
                ' select: G_ZALVEVIA (i=0) goes to column 3, G_SHANTISTART1 (i=1) to column 4, and
                ' so on. The last grid column is not filled.
                For j = 3 To DGV1.Columns.Count - 2
                    DGV1.Rows(e.RowIndex).Cells(j).Value = DS.Tables("b2").Rows(0)(i)
                    i += 1
                Next
            End If
        End If
        ' Column 1 is the Default button, which fills the row from DVal.
        If e.RowIndex >= 0 And e.ColumnIndex = 1 Then
            Dim i As Integer
            ' This fills columns 4 to 22 only, so g_zalvevia and CODE keep their values.
            For i = 4 To DGV1.Columns.Count - 2
                DGV1.Rows(e.RowIndex).Cells(i).Value = DVal(i)
            Next

        End If
    End Sub
End Class
