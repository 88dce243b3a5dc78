' Looks up cheque records in SQL Server and lists them in DGV2. The selected cheque can then be
' copied into the current row of the voucher grid Grid1 as a credit line. On save, rows of Grid1
' are copied into the jagged array Pre_Vou and written by Bwrite as caret-separated lines to a
' text file in the application folder. Pre_Vou must be filled before Bwrite runs.
Option Compare Text
Imports System.Data.SqlClient
Partial Class Frm_VPost_New
    Inherits System.Windows.Forms.Form

    Public Sub GetWebData()
        ' With an empty search box nothing is queried, so DGV2 keeps its previous results.
        If TBSearch.Text = "" Then Exit Sub

        Dim SMyConnection As String
        Dim sSelectCMD, sSelectMSSQLCMD As String
        Try
            SMyConnection = "Server=" & PowerBrainSqlServer & ";Database=" & "powerbrain" & ";User ID=" & DatabaseUser & ";Password=" & DatabasePassword & ";Trusted_Connection=False;"
            ' Option 1 matches any cheque number that contains the text. Otherwise the amount must
            ' equal Val of the text, so "12abc" gives 12. For a year starting 1 Apr (non-leap), a
            ' cheque dated 1 Feb gives datediff -59 and is kept, while 31 Jan gives -60 and is
            ' dropped.
            If RadioButton1.Checked Then sSelectCMD = "SELECT [hname], [chqno], [chqdt], [amount] FROM [chq] where chqno like @chqno and datediff(d,'" & Format(BOFYFY(m_FY), "dd MMM yyyy") & "',chqdt) > -60  ORDER BY [chqdt]" Else sSelectCMD = "SELECT [hname], [chqno], [chqdt], [amount] FROM [chq] where amount =" & Val(TBSearch.Text) & "  and datediff(d,'" & Format(BOFYFY(m_FY), "dd MMM yyyy") & "',chqdt) > -60  ORDER BY [chqdt]"
            Using MSSQLConnection = New SqlClient.SqlConnection(SMyConnection)
                MSSQLConnection.Open()
                Dim cmdmssql As New SqlClient.SqlCommand
                cmdmssql.Connection = MSSQLConnection
                cmdmssql.CommandText = sSelectCMD
                ' The parameter is added only in cheque-number mode, because only that query text
                ' contains @chqno.
                If RadioButton1.Checked Then cmdmssql.Parameters.AddWithValue("@chqno", "%" & TBSearch.Text & "%")
                Dim dsmssql As New DataSet
                Dim damssql As New SqlClient.SqlDataAdapter
                damssql.SelectCommand = cmdmssql
                damssql.Fill(dsmssql, "1")
                DGV2.DataSource = dsmssql.Tables("1")
                MSSQLConnection.Close()
            End Using
        Catch ex As Exception
            ' On any error the message is shown and DGV2 keeps its earlier contents.
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub PostChq()
        ' Both a selected cheque and a target voucher row are required.
        If IsNothing(DGV2.CurrentRow) Then Exit Sub
        If IsNothing(Grid1.CurrentRow) Then Exit Sub
        Grid1(0, Grid1.CurrentCell.RowIndex).Value = "Credit"
        ' The narration is the cheque number and holder name, for example "004512 ABC".
        Grid1(3, Grid1.CurrentCell.RowIndex).Value = DGV2.CurrentRow.Cells("chqno").Value.ToString.Trim & " " & DGV2.CurrentRow.Cells("hname").Value.ToString.Trim
        Grid1(4, Grid1.CurrentCell.RowIndex).Value = DGV2.CurrentRow.Cells("amount").Value
        Grid1.Focus()
    End Sub
    ''' <summary>
    ''' On the last row nothing changes. The function returns no value.
    ''' </summary>
    Public Function GoToNewROW(grdDATALines As DataGridView)
        Dim drResult As DataGridViewRow
        Dim NextRow As Integer = grdDATALines.CurrentCell.RowIndex + 1
        If NextRow <= grdDATALines.Rows.Count - 1 Then
            drResult = grdDATALines.Rows(NextRow)
            ' The new cell is in the leftmost visible column, not the column the user was in.
            grdDATALines.CurrentCell = drResult.Cells(grdDATALines.FirstDisplayedCell.ColumnIndex)
            grdDATALines.Rows(NextRow).Selected = True
        End If
    End Function

    Public Sub InitGrid()
        Grid1.Rows.Clear()
        Grid1.Rows.Add()
        ' Leaves one empty row with the cursor in column SCOL.
        Grid1.CurrentCell = Grid1(SCOL, 0)
        Grid1.Focus()
    End Sub
    Public Sub SaveCurrentPosting()
        If MsgBox("Are you sure to save the entries in this form?" & vbCr & "Please note : The previous entries stored, if any, will be deleted even if there are no entries posted in this form", vbOKCancel + vbAbortRetryIgnore + vbCritical, "WARNING") = vbYes Then
            ' Empties the array, so nothing from an earlier save survives.
            ReDim Pre_Vou(-1)
            Dim n As Integer = 0
            For i As Integer = 0 To Grid1.Rows.Count - 1
                ' Rows with no column-3 value are skipped, and n counts only the kept rows, so
                ' Pre_Vou has no gaps.
                If IsNothing(Grid1(3, i).Value) = False Then
                    ReDim Preserve Pre_Vou(n)
                    ' Each saved row holds 14 slots, numbered 0 to 13, so only the first 14 of the
                    ' grid's columns are copied.
                    ReDim Preserve Pre_Vou(n)(13)
                    For j As Integer = 0 To 13
                        Pre_Vou(n)(j) = Grid1(j, i).Value
                    Next
                    n += 1
                End If
            Next i
            ' Runs even when no rows were kept, which matches the warning that old entries are
            ' deleted.
            Bwrite()
        End If
    End Sub
    Public Sub Bwrite(Optional ByVal opt As Integer = 0)
        Dim FileName As String
        ' With opt 1 the "vou" prefix and the date line are omitted.
        If opt = 1 Then FileName = DataBaseName.Trim & m_Company & m_FY & ".txt" Else FileName = "vou" & DataBaseName.Trim & m_Company & m_FY & ".txt"
        Dim i, j As Integer
        Try
            Dim JunkS As String = ""
            ' Output mode creates or overwrites the file.
            FileOpen(1, Application.StartupPath & "\" & FileName, OpenMode.Output)
            If opt = 0 Then
                JunkS = FormatDate(DateTimePicker1.Value, "dd^MMM^yyyy")
                WriteLine(1, JunkS)
            End If
            JunkS = ""
            For i = 0 To Pre_Vou.GetUpperBound(0)
                For j = 0 To 13
                    ' Slot 0 is always written. After that, the first empty slot ends the row, so
                    ' a row holding only "Credit" is written as "Credit^".
                    If j > 0 Then If IsNothing(Pre_Vou(i)(j)) = True Then Exit For
                    JunkS = JunkS & IIf(IsNothing(Pre_Vou(i)(j)), "", Pre_Vou(i)(j)).ToString.Trim & "^"
                Next
                WriteLine(1, JunkS)
                JunkS = ""
            Next
            FileClose(1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            ' Releases file number 1 if an error happened before the first close; errors here are
            ' ignored.
            FileClose(1)
        Catch ex As Exception
        End Try
    End Sub

End Class
