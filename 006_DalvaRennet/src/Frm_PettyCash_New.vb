' Records petty cash payments for one date. Each grid row takes an account picked from the PBList1
' overlay, a narration and an amount. Saving copies the rows into a temporary table and runs spppc
' on it with the date and company. Load binds the company and financial-year combos from the
' shared DataSet, and FillLV then loads accounts, limits the date picker to the year and clears
' the grid; changing either combo repeats FillLV. Started and Initializing1 make the event
' handlers return early while bindings are being set up. FillGrid2 lists credit vouchers already
' posted on the date for account 51, in a panel toggled by F11.
Option Compare Text

Public Class Frm_PettyCash_New

    Dim LastAccount As String
    Dim LastNarration As String
    Dim LastAmount As String
    ''' <summary>
    ''' Shared by the form: holds the company, fy and ledger tables that the combos and DGV1 bind
    ''' to.
    ''' </summary>
    Dim DS As New DataSet
    Dim SQL As String
    Dim DRV As DataRowView
    ''' <summary>
    ''' Stays False until Load finishes, so SelectedIndexChanged events raised by binding the combos
    ''' neither call SetCatelog nor reload data.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' True while combos are being bound; the grid, overlay and year-change handlers exit early
    ''' while it is set.
    ''' </summary>
    Dim Initializing1 As Boolean
    Dim bNavigating As Boolean
    ''' <summary>
    ''' Name of the temporary table built by UpdatePosting, kept at form level so its Finally block
    ''' can drop it.
    ''' </summary>
    Dim m_Temp As String
    Friend m_FY As Integer
    Friend X As Integer
    Friend m_Company As Integer


    ''' <summary>
    ''' Uses ButtonShow.Tag as the panel state (1 means shown). The list is fetched again each time
    ''' the panel opens, so it includes postings made since. An unset Tag does not equal 1, so the
    ''' first press shows the panel.
    ''' </summary>
    Sub BShow()
        If ButtonShow.Tag = 1 Then
            ButtonShow.Text = "Show Entries (F11)"
            ButtonShow.Tag = 0
            Panel1.Visible = False

        Else
            Call FillGrid2()
            ButtonShow.Text = "Hide Entries (F11)"
            ButtonShow.Tag = 1
            Panel1.Visible = True

        End If
    End Sub
    Friend Sub FillGrid2()
        Dim I As Integer
        Dim R As DataRow
        Dim DrAmt As Decimal, CrAmt As Decimal, amt As Decimal
        Dim PcC As Integer
        Try


            ' Lists only credit entries (amttyp 'C') against account number 51 on the picker's
            ' date for the current company and year. The amount is turned into text in SQL, and
            ' grno is fetched but hidden.
            PcC = 51
            SQL = "select [Narration]=partic,[Amount]=convert(varchar(20),amt),grno from vouchers where company = " & Str(m_Company) & " and fy = " & Str(m_FY)
            SQL = SQL & " and amttyp = 'C' and actnum = " & PcC & " and txndt = '" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "'"
            ExecuteSQLDs(DS, SQL, "ledger", 10000000, 0, "org")

            DGV1.DataSource = DS.Tables("ledger")
            ' Columns are addressed by position, so the select order Narration, Amount, grno must
            ' stay as written.
            DGV1.Columns(0).Width = 600
            DGV1.Columns(1).Width = 160
            DGV1.Columns(2).Visible = False
            DGV1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    Sub FillLV()
        Using Cnn As New SqlClient.SqlConnection(CnString)
            Cnn.Open()
            Dim DA As New SqlClient.SqlDataAdapter
            Dim CMD As New SqlClient.SqlCommand
            CMD.Connection = Cnn

            ' Offers only accounts with an empty status, tdno 0 and PERMIT 'Y'. PBList1 shows
            ' cgp_desc and yields cgp_actno, which PBList1_KeyDown1 copies into the grid.
            SQL = "select * from glprimld where status='' and tdno=0 and company = " & Str(m_Company) & " and fy = " & Str(m_FY) & " AND PERMIT='Y' order by cgp_desc"
            With PBList1
                .CNSTR = CnString
                .SQL = SQL
                .DPMember = "cgp_desc"
                .VALMember = "cgp_actno"
                .GetData()
            End With


        End Using

        ' The range is widened before it is narrowed, because assigning a MaxDate below the
        ' current MinDate throws. Example: when switching to an earlier year, its end date lies
        ' before the later year's start still held in MinDate.
        DateTimePicker1.MaxDate = DateSerial(3000, 12, 31)
        DateTimePicker1.MinDate = DateSerial(1900, 1, 1)
        DateTimePicker1.MaxDate = EofyFY(m_FY).Date
        DateTimePicker1.MinDate = BOFYFY(m_FY).Date
        InitGrid()
    End Sub
    ''' <summary>
    ''' Empties the grid and puts the cursor on the first account cell. Any exception, such as no
    ''' cell at 0,0 after clearing, is ignored.
    ''' </summary>
    Sub InitGrid()

        Try

            Grid1.Rows.Clear()
            Grid1.CurrentCell = Grid1.Item(0, 0)
            Grid1.Focus()

        Catch ex As Exception
        End Try


    End Sub

    Private Sub Frm_PettyCash_New_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_PettyCash_New_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F3 moves to the next company and wraps from the last to the first; after loading, this
        ' runs ComboBoxCompany_SelectedIndexChanged.
        If e.KeyCode = Keys.F3 Then
            With ComboBoxCompany
                If .SelectedIndex < .Items.Count - 1 Then
                    .SelectedIndex = .SelectedIndex + 1
                Else
                    .SelectedIndex = 0
                End If

            End With
        End If

        If e.KeyCode = Keys.F4 Then

            ' F4 repeats the value of the row above in the same column (columns 0 to 2) by typing
            ' it through SendKeys, followed by Enter. The first row has nothing above it.
            If Grid1.CurrentRow.Index <= 0 Then
            Else
                Select Case Grid1.CurrentCell.ColumnIndex
                Case 0 To 2
                    ' SendKeys reads + ^ % ~ ( ) { } [ ] as commands, so each is wrapped in
                    ' braces: 5% (cash) is sent as 5{%} {(}cash{)}.
                    SendKeys.Send(System.Text.RegularExpressions.Regex.Replace(Convert.ToString(Grid1.Rows(Grid1.CurrentRow.Index - 1).Cells(Grid1.CurrentCell.ColumnIndex).Value).Trim, "[+^%~(){}\[\]]", "{$0}") & Chr(13))
                Case Else

                End Select


            End If
        End If
        If e.KeyCode = Keys.D And e.Control Then
            G_VPDateForm = 1
            Frm_VDate.ShowDialog()
        End If
        If e.KeyCode = Keys.N And e.Control Then

            LoadForm(Frm_GLOpen)


        End If
        If e.KeyCode = Keys.Insert Then
            ButtonSave.Focus()
        End If
        ' F6 and F7 step the date one day back or forward, but only while the result stays inside
        ' the range FillLV set, so the picker never throws.
        If e.KeyCode = Keys.F6 AndAlso DateTimePicker1.Value.AddDays(-1) >= DateTimePicker1.MinDate Then
            DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        End If
        If e.KeyCode = Keys.F7 AndAlso DateTimePicker1.Value.AddDays(1) <= DateTimePicker1.MaxDate Then
            DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        End If
        If e.KeyCode = Keys.F11 Then
            BShow()
        End If


        If e.KeyCode = Keys.Insert Then
            ButtonSave.Focus()
        End If
    End Sub

    Private Sub Frm_PettyCash_New_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PBList1.LSTWords = ListBox1
        ' Set before binding so the grid and overlay handlers stay idle; because Started is still
        ' False, the combo change handlers also return early.
        Initializing1 = True
        Try
            Using Cnn As New SqlClient.SqlConnection(CnString)


                Cnn.Open()
                Dim Da As New SqlClient.SqlDataAdapter("select * from company order by company", Cnn)

                Da.Fill(DS, "company")

                Dim CMD As New SqlClient.SqlCommand
                With ComboBoxCompany
                    .DataSource = DS.Tables("company")
                    .DisplayMember = "name"
                End With
                ' The initial selections come from GetCatelog slots 1 and 2, the slots that
                ' SetCatelog writes when the user changes company or year.
                X = GetCatelog(Me, 1, 0)
                SetIndex(ComboBoxCompany, X)
                DRV = ComboBoxCompany.SelectedItem
                m_Company = DRV("company")

                ' Reuses the same adapter with a new command to load that company's years, newest
                ' first.
                CMD.CommandText = "select *,description as fyname from finyear where company = " & m_Company & " order by fy desc"
                CMD.Connection = Cnn
                Da.SelectCommand = CMD
                Da.Fill(DS, "fy")

                With ComboBoxFY
                    .DataSource = DS.Tables("fy")
                    .DisplayMember = "fyname"
                End With
                X = GetCatelog(Me, 2, 0)
                SetIndex(ComboBoxFY, X)
                DRV = ComboBoxFY.SelectedItem
                m_FY = DRV("fy")
            End Using

            ' FillLV loads accounts, sets the date range and clears the grid; InitGrid below still
            ' runs if loading failed.
            FillLV()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        InitGrid()
        Started = True
        Initializing1 = False
    End Sub

    Private Sub ComboBoxCompany_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxCompany.KeyDown
        If e.KeyCode = Keys.Enter Then
            Grid1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Saves the new company index, then rebinds the year list to that company and selects its
    ''' newest year, which is index 0 because the list is ordered fy desc.
    ''' </summary>
    Private Sub ComboBoxCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If Not Started Then Exit Sub

        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")
        DRV = ComboBoxCompany.SelectedItem
        m_Company = DRV("company")
        ' Stops ComboBoxFY_SelectedIndexChanged from running SetCatelog and FillLV while the year
        ' list is rebound; FillLV is called once here instead.
        Initializing1 = True
        Try
            Using Cnn As New SqlClient.SqlConnection(CnString)
                Cnn.Open()

                Dim SQL As String

                SQL = "select *,description as fyname from finyear where company = " & m_Company & " order by fy desc"

                Dim Da As New SqlClient.SqlDataAdapter(SQL, Cnn)

                ' Clears existing rows so that the fill does not append this company's years to
                ' the previous company's.
                If DS.Tables.Contains("fy") Then
                    DS.Tables("fy").Clear()
                End If


                Da.Fill(DS, "FY")
                ComboBoxFY.DataSource = DS.Tables("fy")
                ComboBoxFY.DisplayMember = "fyname"
                ComboBoxFY.SelectedIndex = 0

                DRV = ComboBoxFY.SelectedItem
                m_FY = DRV("fy")

                FillLV()
                Initializing1 = False
                ' Today is applied only when the selected year is the one GetFY returns for now,
                ' so the date stays within the range FillLV just set.
                If m_FY = GetFY(m_Company, Now, "") Then
                    DateTimePicker1.Value = Today
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Cleared again in Finally so that a failed reload does not leave the grid handlers
            ' disabled.
            Initializing1 = False
        End Try

    End Sub


    Private Sub ComboBoxFY_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxFY.KeyDown
        If e.KeyCode = Keys.Enter Then
            Grid1.Focus()
        End If
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        If Not Started Then Exit Sub
        If Initializing1 Then Exit Sub

        ' Stores the chosen year in slot 2, then reloads the accounts and date range for it.
        SetCatelog(Me, 2, ComboBoxFY.SelectedIndex, "NIL")
        DRV = ComboBoxFY.SelectedItem
        m_FY = DRV("fy")

        FillLV()
        If m_FY = GetFY(m_Company, Now, "") Then
            DateTimePicker1.Value = Today
        End If
    End Sub

    Private Sub ButtonShow_Click(sender As Object, e As EventArgs) Handles ButtonShow.Click
        BShow()
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Grid1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid1.CellEnter
        If Initializing1 Then
            Exit Sub
        End If
        ' The account overlay appears only in column 0 and starts with that row's actname text.
        PBList1.Visible = e.ColumnIndex = 0
        If e.ColumnIndex = 0 Then
            PBList1.TXTSelection.Text = Grid1.CurrentRow.Cells("actname").Value
        End If
    End Sub
    Private Sub Grid1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)

    End Sub

    Private Sub Grid1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        If Initializing1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = 0 Then

            If IsNothing(Grid1.CurrentRow) Then
                Exit Sub
            End If

            ' Each repaint of the current column-0 cell moves PBList1 over it. Cell bounds are
            ' relative to the grid, so the grid's location is added; focusing the overlay sends
            ' typing to it rather than to the cell.
            If Grid1.CurrentCell.RowIndex = e.RowIndex And Grid1.CurrentCell.ColumnIndex = 0 Then
                PBList1.Visible = True
                PBList1.Location = New Point(Grid1.Location.X + e.CellBounds.X, e.CellBounds.Y + Grid1.Location.Y)
                PBList1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Posts the grid as vouchers for the picker's date, but only after ChkDate confirms the date
    ''' lies inside the selected year.
    ''' </summary>
    Sub UpdatePosting()
        If ChkDate(DateTimePicker1.Value, m_Company, m_FY) = False Then
            MsgBox("Transaction Date falls beyond the financial year selected")
            Exit Sub
        End If

        Try
            ' A fresh name of PC plus RandFile() is dropped in case it exists, then created by
            ' copying DUMMYPCC with SELECT INTO.
            m_Temp = "PC" & RandFile()
            DROPfile(m_Temp)
            ExecuteSQL("SELECT * INTO " & m_Temp & " FROM DUMMYPCC", 0, 999999999, "org")
            For I = 0 To Grid1.Rows.Count - 1
                ' Skips rows where column 2 (amount) or column 3 is zero. Inserts column 3, amount
                ' and narration in that order; decimals use the invariant culture, so 1234.5 is
                ' written as 1234.5, never 1234,5.
                If (Grid1.Rows(I).Cells(2).Value <> 0) And (Grid1.Rows(I).Cells(3).Value <> 0) Then
                    ExecuteSQL("insert into " & m_Temp & " values (" _
                               & Convert.ToDecimal(Grid1.Rows(I).Cells(3).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," _
                               & Convert.ToDecimal(Grid1.Rows(I).Cells(2).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" _
                               & MkSQLStr(Grid1.Rows(I).Cells(1).Value) & "')", 0, 999999999, "org")
                End If
            Next


            ' spppc receives the table name, the date as dd MMM yyyy and the company. The entries
            ' panel is refreshed only if it is open.
            ExecuteSQL("exec spppc " & m_Temp & ",'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "'," & Str(m_Company), 0, 999999999, "org")

            If ButtonShow.Tag = 1 Then

                FillGrid2()
            End If
            MsgBox("Petty Cash vouchers Posted Successfully")
            InitGrid()
            Grid1.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Drops the temporary table whether posting succeeded or failed.
            DROPfile(m_Temp)
        End Try


    End Sub

    Private Sub PBList1_GotFocus(sender As Object, e As EventArgs) Handles PBList1.GotFocus
        PBList1.TXTSelection.SelectionStart = 0
    End Sub

    ''' <summary>
    ''' Enter or Right puts the highlighted list text into column 0 and, if PBList1.DRV holds a row,
    ''' its cgp_actno into the row's cgp_actno cell, then moves to the narration. Left goes to the
    ''' amount cell of the previous row, or beeps on the first row. Escape returns to the company
    ''' combo.
    ''' </summary>
    Private Sub PBList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBList1.KeyDown1
        If Initializing1 Then Exit Sub
        Dim Irow As Integer = Grid1.CurrentCell.RowIndex
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            Grid1.Item(0, Irow).Value = PBList1.LSTWords.Text
            DRV = PBList1.DRV
            If Not IsNothing(DRV) Then

                Grid1.Rows(Irow).Cells("cgp_actno").Value = DRV("cgp_actno")
            End If
            Grid1.CurrentCell = Grid1.Item(1, Irow)
            Grid1.Focus()
        End If
        If e.KeyCode = Keys.Left Then

            If Grid1.CurrentCell.RowIndex > 0 Then
                Grid1.CurrentCell = Grid1.Item(2, Grid1.CurrentCell.RowIndex - 1)
            Else
                Beep()
            End If
            Grid1.Focus()
        End If

        If e.KeyCode = Keys.Escape Then

            ComboBoxCompany.Focus()
        End If
    End Sub

    Private Sub Grid1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        If Initializing1 Then Exit Sub
        Dim tbPrev As TextBox = TryCast(e.Control, TextBox)
        If tbPrev IsNot Nothing Then RemoveHandler tbPrev.KeyDown, AddressOf TB1KeyDown
        ' The cast assumes column 2 edits through a JalroDex.TBNUmber, which is set to accept
        ' positive decimals with two places.
        If Grid1.CurrentCell.ColumnIndex = 2 Then
            Dim textbox1 As JalroDex.TBNUmber = e.Control
            textbox1.NumOnly = JalroDex.TBNUmber.Numonly1.PositiveDecimal
            textbox1.DecLen = 2
        End If


        If Grid1.CurrentCell.ColumnIndex = 1 Then
            Dim textbox1 As TextBox = e.Control
            ' Any earlier handler is removed above, so repeated edits on the reused editing
            ' control do not stack handlers.
            AddHandler textbox1.KeyDown, AddressOf TB1KeyDown
        End If

    End Sub

    ''' <summary>
    ''' Enter in the narration editor jumps to the amount cell of the same row and unhooks this
    ''' handler, which is added again each time column 1 starts editing.
    ''' </summary>
    Private Sub TB1KeyDown(sender As Object, e As KeyEventArgs)
        Dim textbox1 As TextBox = DirectCast(Grid1.EditingControl, TextBox)
        If e.KeyCode = Keys.Enter Then
            RemoveHandler textbox1.KeyDown, AddressOf TB1KeyDown
            Grid1.CurrentCell = Grid1(2, Grid1.CurrentRow.Index)
        End If
    End Sub


    Private Sub Grid1_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid1.KeyDown

        ' Enter moves right from columns 0 and 1, with Handled set so that the grid does not also
        ' move down. From column 2 it goes to column 0 of the next row, or of NewRowIndex when on
        ' the last row.
        If e.KeyCode = Keys.Enter Then

            Select Case Grid1.CurrentCell.ColumnIndex
            Case Is <= 2
                If Grid1.CurrentCell.ColumnIndex = 2 Then
                    If Grid1.CurrentCell.RowIndex = Grid1.Rows.Count - 1 Then

                        Grid1.CurrentCell = Grid1.Item(0, Grid1.NewRowIndex)

                    Else

                        Grid1.CurrentCell = Grid1.Item(0, Grid1.CurrentCell.RowIndex + 1)

                    End If

                Else


                    Grid1.CurrentCell = Grid1.Item(Grid1.CurrentCell.ColumnIndex + 1, Grid1.CurrentCell.RowIndex)
                    e.Handled = True
                End If
            End Select
        End If

    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        UpdatePosting()
    End Sub
End Class
