' Loads a store's items and suppliers into the pickers for the chosen date, keeps dependent grid
' cells in step, and saves or restores grid rows through a caret-separated text file in the
' application folder. FillItems sets m_Company, m_StoreNo and m_FY, and the file name is built
' from m_Company and m_FY, so the file matches the store and year last loaded. SaveCurrentPosting
' copies Grid1 into Pre_Vou and calls Bwrite(1). GetOldVouchers reads the file back into Pre_Vou,
' and RepeatEntry then rebuilds Grid1 from it. Reading and writing both use file number 1.
Option Compare Text
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Frm_POEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One inner array per grid row, each sized ColumnCount + 1, holding that row's cell values by
    ''' column index.
    ''' </summary>
    Dim Pre_Vou()() As Object

    Sub FillItems()
        ' Does nothing until the form has set Started or while no store is selected.
        If Started = False Then Exit Sub
        If PbCStore.SelectedItem Is Nothing Then Exit Sub
        SQL = "select * from store where storeno=@storeno"
        Cursor = Cursors.WaitCursor
        Using objConnection As SqlConnection = New SqlConnection(CnString)
            objConnection.Open()
            Dim da As New SqlDataAdapter(SQL, objConnection)
            da.SelectCommand.Parameters.AddWithValue("@storeno", PbCStore.SelectedValue.ToString)
            Dim command As New SqlCommand

            DSClear(DS, "store")
            da.Fill(DS, "store")
            ' When the store number matches no row, m_Company, m_StoreNo and m_FY keep their
            ' earlier values, and the item and supplier queries below use those.
            If DS.Tables("store").Rows.Count > 0 Then
                m_Company = DS.Tables("store").Rows(0)("company")
                m_StoreNo = DS.Tables("store").Rows(0)("storeno")
                ' Returns cnt 0 when the company has a finyear row dated on BOFY of the picked
                ' date, otherwise 1, with one row per row of setting; if setting is empty no row
                ' comes back and the check is passed.
                SQL = "set nocount on declare @cnt int if exists (select * from finyear where company=" & m_Company & " and datediff(d,date,'" & Format(BOFY(DateTimePicker1.Value), "dd MMM yyyy") & "') = 0) set @cnt=0 else set @cnt= 1 set nocount off select cnt=@cnt from setting"
                command.CommandText = SQL
                command.Connection = objConnection
                da.SelectCommand = command
                DSClear(DS, "fa")
                da.Fill(DS, "fa")
                If DS.Tables("fa").Rows.Count > 0 Then
                    ' Stops before the item and supplier lists are refreshed, so the cursor is
                    ' reset here because the reset at the end is skipped.
                    If DS.Tables("fa").Rows(0)("cnt") = 1 Then
                        Cursor = Cursors.Default
                        MsgBox("There is no financial account for the date you have selected.", MsgBoxStyle.OkOnly, "W A R N I N G ! ! ! ")
                        Exit Sub
                    End If
                End If
                m_FY = GetFY(m_Company, DateTimePicker1.Value, "")
            End If

            ' For today the stored balance for m_FY is read; for any other date dbo.getstocknew
            ' works it out for that date. The display text wraps the trimmed name in dots, so
            ' "BOLT  " shows as ".BOLT.".
            If DateDiff(DateInterval.Day, DateTimePicker1.Value, Now) = 0 Then
                SQL = "select '.' + rtrim(iname) + '.' iname1,*,(select balance from storeprimary where ictrlno=storeitems.ctrlno and fy=" & m_FY & ") balance from storeitems where storeno = " & m_StoreNo & " order by iname"
            Else
                SQL = "select '.' + rtrim(iname) + '.' iname1,*,dbo.getstocknew(ctrlno,'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "'," & m_FY & ",0) balance from storeitems where storeno = " & m_StoreNo & " order by iname"
            End If
            PBList1.SQL = SQL
            PBList1.CNSTR = CnString
            PBList1.DPMember = "iname1"
            PBList1.VALMember = "ctrlno"
            PBList1.GetData()

            SQL = "select name=upper(suppliers.name),suppliers.stmode,suppliers.sid from suppliers " &
                    "where sid in (select sid from suppglac where supplier=suppliers.sid and fy in (select fy from finyear where company=" & m_Company & ")) order by name "
            command.CommandText = SQL
            DSClear(DS, "supp")
            da.Fill(DS, "supp")
            PBCSeller.DataSource = DS.Tables("supp")
            PBCSeller.DisplayMember = "name"
            PBCSeller.ValueMember = "sid"
            objConnection.Close()
        End Using

        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Recomputes cells that depend on the edited column ccol in row rowNo, then refreshes totals.
    ''' </summary>
    Sub LC(ByVal rowNo As Integer, ByVal ccol As Integer)
        Select Case ccol
                Case 3
                    ' Column 6 = column 4 / column 16, shown to 4 decimals. For example, 120 / 12
                    ' = 10.0000.
                    ' When column 16 is zero or blank, column 6 keeps its existing value.
                    If Val(Grid1.Rows(rowNo).Cells(16).Value) <> 0 Then Grid1.Rows(rowNo).Cells(6).Value = Format(Val(Grid1.Rows(rowNo).Cells(4).Value) / Val(Grid1.Rows(rowNo).Cells(16).Value), "#0.0000")
                Case 5
                    ' Column 4 = column 6 × column 16, rounded to Rnd places and shown with mFMT;
                    ' for example, 10.5 × 12 = 126.
                    Grid1.Rows(rowNo).Cells(4).Value = Format(Math.Round(Val(Grid1.Rows(rowNo).Cells(6).Value) * Val(Grid1.Rows(rowNo).Cells(16).Value), Rnd), mFMT)
                Case 8
                    If Val(Grid1.Rows(rowNo).Cells(8).Value) <> Val(Grid1.Rows(rowNo).Cells(7).Value) Then MsgBox("Diff.in Rate")
                Case 9
                    ' Column 9 = column 6 × column 8, set only when column 6 is non-zero; for
                    ' example, 10 × 2.5 = 25.
                    If Val(Grid1.Rows(rowNo).Cells(6).Value) <> 0 Then Grid1.Rows(rowNo).Cells(9).Value = Val(Grid1.Rows(rowNo).Cells(6).Value) * Val(Grid1.Rows(rowNo).Cells(8).Value)
        End Select
        ' Runs for every ccol, including columns with no case above.
        PuTTotal()
    End Sub

    Sub GetOldVouchers(Optional ByVal opt As Integer = 0)
        Dim ss As String
        If opt = 1 Then
            ss = "POE" & DataBaseName.Trim & m_Company & m_FY & ".txt"
        Else
            ss = "POE" & DataBaseName.Trim & m_Company & m_FY & ".txt"
        End If
        Try
            ' When the file is missing, Pre_Vou and the grid keep what they had.
            If File.Exists(Application.StartupPath & "\" & ss) Then
                FileOpen(1, Application.StartupPath & "\" & ss, OpenMode.Input)
                OVR = True
                Dim sLine As String
                Dim arr() As String
                Dim dt As Date
                Dim idx As Integer = 0
                Do Until EOF(1)
                    If opt = 1 And idx = 0 Then
                        ' The quotes that WriteLine put around each line are stripped. With opt 1,
                        ' the first line is a date such as dd^MMM^yyyy, which becomes dd MMM yyyy
                        ' before it is parsed.
                        sLine = LineInput(1).Replace(Chr(34), "")
                        arr = MySplit(sLine, "^")
                        dt = CDate(sLine.Replace("^", " "))
                        DateTimePicker1.Value = dt
                    End If
                    ReDim Preserve Pre_Vou(idx)
                    ReDim Preserve Pre_Vou(idx)(Grid1.ColumnCount)
                    sLine = LineInput(1).Replace(Chr(34), "")
                    arr = MySplit(sLine, "^")
                    ' Stops one short of the last split piece, which for lines written by Bwrite
                    ' is the empty text after the trailing caret.
                    For i = 0 To arr.GetUpperBound(0) - 1
                        Pre_Vou(idx)(i) = arr(i)
                    Next
                    idx = idx + 1
                Loop
                FileClose(1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Makes sure file number 1 is closed after an exception; any error from closing an already
        ' closed file is ignored.
        Try
        FileClose(1)
        Catch ex As Exception

        End Try
    End Sub


    Sub InitGrid()
        Grid1.Rows.Clear()
        ' Starts the grid with 50 empty rows.
        Grid1.Rows.Add(50)
        Grid1.CurrentCell = Grid1(0, 0)
        Grid1.Focus()
    End Sub
    Sub RepeatEntry()
        ' Any error, such as Pre_Vou still being Nothing, skips that statement silently.
        On Error Resume Next
        Dim r As Integer
        Dim c As DataGridViewCell
        c = Grid1.CurrentCell
        InitGrid()
        ' Removes the rows InitGrid just added, so the grid gets one row per saved entry.
        Grid1.Rows.Clear()
        For r = 0 To Pre_Vou.GetUpperBound(0)
            Grid1.Rows.Add()
            With Pre_Vou(r)
                For y = 0 To .GetUpperBound(0)
                    Grid1.Item(y, r).Value = Pre_Vou(r)(y)
                Next
            End With
        Next
        Grid1.CurrentCell = Grid1(0, Grid1.NewRowIndex)
        FINDGRID1PLACE()
    End Sub
    Sub SaveCurrentPosting()
        ' Only Yes saves; No and Cancel leave the file untouched.
        If MsgBox("Are you sure to save the entries in this form?" & Chr(13) & "Please note : The previous entries stored, if any, will be deleted even if there are no entries posted in this form", MsgBoxStyle.Critical + MsgBoxStyle.YesNoCancel, "WARNING") = MsgBoxResult.Yes Then
            For X = 0 To Grid1.Rows.Count - 1
                ' Resizing at each row leaves Pre_Vou exactly as long as the grid, so longer
                ' earlier contents are dropped and empty rows are kept.
                ReDim Preserve Pre_Vou(X)
                ReDim Preserve Pre_Vou(X)(Grid1.ColumnCount)
                For Y = 0 To Grid1.Columns.Count - 1
                    Pre_Vou(X)(Y) = GiveNull(Grid1.Item(Y, X).Value, 0, 0)
                Next
            Next
            Bwrite(1)
        End If
    End Sub
    Sub Bwrite(Optional ByVal opt As Integer = 0)
        Dim ss As String
        If opt = 1 Then
            ss = "POE" & DataBaseName.Trim & m_Company & m_FY & ".txt"
        Else
            ss = "POE" & DataBaseName.Trim & m_Company & m_FY & ".txt"
        End If
        Try
            Dim sLine As String = ""
            ' Output mode truncates the file, so every earlier entry is replaced.
            FileOpen(1, Application.StartupPath & "\" & ss, OpenMode.Output)
            If opt = 1 Then
                sLine = FormatDate(DateTimePicker1.Value, "dd^MMM^yyyy")
                WriteLine(1, sLine)
            End If
            sLine = ""
            For i = 0 To Pre_Vou.GetUpperBound(0)
                For j = 0 To Grid1.ColumnCount - 1
                    ' Nothing becomes " ^" and other values are trimmed and followed by "^"; for
                    ' example, "A", Nothing, 5 gives "A^ ^5^".
                    If IsNothing(Pre_Vou(i)(j)) Then sLine = sLine & " ^" Else sLine = sLine & Pre_Vou(i)(j).ToString.Trim & "^"
                Next
                WriteLine(1, sLine)
                sLine = ""
            Next
            FileClose(1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            FileClose(1)
        Catch ex As Exception

        End Try
    End Sub
End Class
