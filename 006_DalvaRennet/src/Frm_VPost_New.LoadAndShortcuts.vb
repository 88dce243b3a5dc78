' Loads the voucher-posting form and handles its keyboard shortcuts and grid navigation. On load,
' SQL queries fill the company and financial-year combos, which set m_Company and m_FY. FillLV
' then loads the account list into PbList1 and limits DateTimePicker1 to the year, and
' GetOldVouchers reads a saved voucher text file into Pre_Vou. Alt+F5 reloads that file and
' RepeatEntry copies it into Grid1. Grid1 cell events show the account picker in column 1, and
' PbList1 key handling writes the chosen account's fields back into the row. Shared state includes
' Pre_Vou, OVR, DRV, SCOL, Initializing, LastNarration and OldNarration, and Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Windows.Forms

Imports System.Data.SqlClient

Imports Microsoft.VisualBasic
Imports JalroDex.PBTBDB
Imports System.IO
Imports System.Math

Partial Public Class Frm_VPost_New
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' The file name joins DataBaseName, m_Company and m_FY. With opt 0 it gets a "vou" prefix and
    ''' its first line must be a date header; with opt 1 it has no prefix and no header. For
    ''' example, "ACC", "2" and "5" give vouACC25.txt. Each later line becomes one Pre_Vou row of 15
    ''' string slots.
    ''' </summary>
    Public Sub GetOldVouchers(Optional ByVal opt As Integer = 0)
        Dim FN As String
        Dim STR1() As String
        If opt = 1 Then
            FN = DataBaseName.Trim & m_Company & m_FY & ".txt"
        Else
            FN = "vou" & DataBaseName.Trim & m_Company & m_FY & ".txt"
        End If
        Try
            Dim DT As Date
            ' A missing file leaves Pre_Vou and OVR untouched, so callers see whatever state they
            ' set beforehand.
            If File.Exists(Application.StartupPath & "\" & FN) Then
                ' File number 1 is shared VB file I/O state, so the extra FileClose at the end
                ' frees it on every path, including errors.
                FileOpen(1, Application.StartupPath & "\" & FN, OpenMode.Input)
                ' OVR turns True once the file opens, and the caller relies on it to decide
                ' whether to repeat entries.
                OVR = True
                Dim I As Integer = 0
                While EOF(1) = False

                    ' The header is read only on the first pass in opt 0. Carets are turned into
                    ' spaces so that a date^time header converts to one Date.
                    If opt = 0 And I = 0 Then
                        Dim STR3 As String = LineInput(1).Replace(Chr(34), "")
                        Dim STR2() As String
                        STR2 = MySplit(STR3, "^")
                        DT = STR3.Replace("^", " ")
                        ' The date is clamped first because giving DateTimePicker a Value outside
                        ' MinDate/MaxDate throws.
                        If DT > DateTimePicker1.MaxDate Then DT = DateTimePicker1.MaxDate
                        If DT < DateTimePicker1.MinDate Then DT = DateTimePicker1.MinDate
                        DateTimePicker1.Value = DT
                        ' A file saved with no entries holds the date line only.
                        If EOF(1) Then OVR = False : Exit While
                    End If
                    ' Each pass grows the jagged array by one row and sizes that row to indexes 0
                    ' to 14.
                    ReDim Preserve Pre_Vou(I)
                    ReDim Preserve Pre_Vou(I)(14)
                    ' Lines are stored with quote characters, which are stripped before splitting
                    ' on ^.
                    Dim STR As String = LineInput(1).Replace(Chr(34), "")
                    STR1 = MySplit(STR, "^")
                    ' The last piece returned by MySplit is never copied. A line with more than 15
                    ' copied fields overruns the row and ends up in the Catch, keeping the rows
                    ' already read.
                    For J As Integer = 0 To STR1.GetUpperBound(0) - 1
                        Pre_Vou(I)(J) = STR1(J)
                    Next
                    I += 1
                End While
                FileClose(1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            FileClose(1)
        Catch EX As Exception
        End Try
    End Sub
    Public Sub RepeatEntry()
        On Error Resume Next
        Dim CURC As DataGridViewCell = Grid1.CurrentCell
        InitGrid() : Grid1.Rows.Clear()
        For I As Integer = 0 To Pre_Vou.GetUpperBound(0)
            Grid1.Rows.Add()
            For J As Integer = 0 To Pre_Vou(I).GetUpperBound(0)
                Grid1.Item(J, I).Value = Pre_Vou(I)(J)
            Next
        Next
        ' After the rebuild, focus goes to the account column of the first row.
        Grid1.CurrentCell = Grid1.Item(1, 0)

    End Sub
    ''' <summary>
    ''' When G_ShowAllAc is 0, only accounts with PERMIT='Y' are listed. Descriptions are wrapped in
    ''' dots and used as display text, while cgp_actno is the value.
    ''' </summary>
    Public Sub FillLV()
        If G_ShowAllAc = 0 Then
            SQL = "SELECT '.' + rtrim(cgp_desc) + '.' as cgp_desc,cgp_actno,tdno,asset,onac,balance,flag FROM glprimld where status='' and fy = " & m_FY & " AND PERMIT='Y' ORDER BY cgp_desc "
        Else
            SQL = "SELECT '.' + rtrim(cgp_desc) + '.' as cgp_desc,cgp_actno,tdno,asset,onac,balance,flag FROM glprimld where status='' and fy = " & m_FY & " ORDER BY cgp_desc "
        End If
        With PbList1
            .CNSTR = CnString
            .SQL = SQL
            .DPMember = "cgp_desc"
            .VALMember = "cgp_actno"
            .GetData()
        End With
        ' The range is first widened to 1900–3000 so that the year bounds can be set in either
        ' order. Setting MaxDate below the current MinDate, or MinDate above MaxDate, would throw.
        DateTimePicker1.MaxDate = DateSerial(3000, 12, 31)
        DateTimePicker1.MinDate = DateSerial(1900, 1, 1)
        DateTimePicker1.MaxDate = EofyFY(m_FY).Date
        DateTimePicker1.MinDate = BOFYFY(m_FY).Date
        ' These labels show the year's first and last dates that the picker now allows.
        Label1.Text = FormatDate(DateTimePicker1.MinDate, "dd MMM yyyy")
        Label2.Text = FormatDate(DateTimePicker1.MaxDate, "dd MMM yyyy")

    End Sub

    ''' <summary>
    ''' The form is maximised again each time it is activated.
    ''' </summary>
    Private Sub Frm_VPost_New_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Me.WindowState() = FormWindowState.Maximized
    End Sub

    Private Sub Frm_VPost_New_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Each shortcut is tested with its own If, so one key event can run more than one branch. Only
    ''' the F3 No/Cancel answer leaves early.
    ''' </summary>
    Private Sub Frm_VPost_New_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Plain F5 in the narration column restores OldNarration. The test also matches Alt+F5,
        ' which additionally reloads vouchers below.
        If e.KeyCode = Keys.F5 And Grid1.CurrentCell.ColumnIndex = 2 Then
            If LastNarration <> "" Then
                Grid1.CurrentCell.Value = OldNarration
            End If
        End If
        ' F4 copies the value from the same column of the row above, for columns 0 to 3, and then
        ' moves one column right.
        If e.KeyCode = Keys.F4 Then
            If Not IsNothing(Grid1.CurrentRow) Then
                Dim IND As Integer
                IND = Grid1.CurrentRow.Index
                If IND > 0 Then
                    Select Case Grid1.CurrentCell.ColumnIndex
                        Case 0 To 3
                            Grid1.CurrentCell.Value = Grid1.Item(Grid1.CurrentCell.ColumnIndex, Grid1.CurrentCell.RowIndex - 1).Value
                            ' For the account-name column, the copied name is typed into PbList1
                            ' so that its DRV lookup can refill the hidden account fields of this
                            ' row.
                            If Grid1.CurrentCell.ColumnIndex = 1 Then
                                Dim RNO As Integer = Grid1.CurrentRow.Index
                                PbList1.TXTSelection.Text = Grid1.CurrentRow.Cells(1).Value
                                DRV = PbList1.DRV
                                If Not IsNothing(DRV) Then
                                    Grid1.Rows(RNO).Cells("cgp_actno").Value = DRV("cgp_actno")
                                    Grid1.Rows(RNO).Cells("tdno").Value = DRV("tdno")
                                    Grid1.Rows(RNO).Cells("asset").Value = DRV("asset")
                                    Grid1.Rows(RNO).Cells("onac").Value = DRV("onac")
                                    Grid1.Rows(RNO).Cells("balance").Value = DRV("balance")
                                    Grid1.Rows(RNO).Cells("flag").Value = DRV("flag")
                                End If
                                Grid1.Focus()
                            End If
                            Grid1.CurrentCell = Grid1.Item(Grid1.CurrentCell.ColumnIndex + 1, Grid1.CurrentCell.RowIndex)
                            Grid1.Focus()
                    End Select
                End If
            End If
        End If
        ' Alt+F5 resets OVR and rereads the opt-0 file, which may also change the date. The grid
        ' is rebuilt only if the file opened.
        If e.KeyCode = Keys.F5 And e.Alt Then
            OVR = False
            GetOldVouchers()
            If OVR Then
                RepeatEntry()
            End If
        End If
        If e.KeyCode = Keys.F17 Then
            CheckBoxPrintVoucher.Checked = Not CheckBoxPrintVoucher.Checked
        End If

        ' F10 cycles the voucher type 0→1→2→0. Type 2 starts in the grid (column 0), and the other
        ' types start in the account picker.
        If e.KeyCode = Keys.F10 Then
            With ComboBoxType
                If .SelectedIndex < 2 Then
                    .SelectedIndex = .SelectedIndex + 1
                Else
                    .SelectedIndex = 0
                End If
            End With
            e.Handled = True
            If Me.ComboBoxType.SelectedIndex = 2 Then
                Grid1.Focus()
            Else
                PbList1.Focus()
            End If
        End If

        ' After a Yes, the company combo moves to the next item and wraps to the first.
        If e.KeyCode = Keys.F3 Then
            Dim RES As Integer = MsgBox("Do you want to change the Selected Company", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Critical, "Warning")
            If RES = MsgBoxResult.Yes Then
                With ComboBoxCompany
                    If .SelectedIndex < .Items.Count - 1 Then
                        .SelectedIndex = .SelectedIndex + 1
                    Else
                        .SelectedIndex = 0
                    End If
                End With

            Else
                Exit Sub
            End If

        End If

        ' G_VPDateForm is set to 4 before the modal date dialog opens. Afterwards, column 23 is
        ' cleared on every row.
        If e.KeyCode = Keys.D And e.Control Then
            e.Handled = True
            G_VPDateForm = 4
            Frm_VDate.ShowDialog()
            For I As Integer = 0 To Grid1.Rows.Count - 1
                Grid1.Rows(I).Cells(23).Value = ""
            Next

        End If
        If e.KeyCode = Keys.A And e.Control Then
            e.Handled = True
            PostChq()
        End If
        If e.KeyCode = Keys.N And e.Control Then
            e.Handled = True
            LoadForm(Frm_GLOpen)

        End If
        ' Insert moves focus to TB_MVCHNO; the shortcut list describes this key as posting the
        ' vouchers.
        If e.KeyCode = Keys.Insert Then
            e.Handled = True
            TB_MVCHNO.Focus()
        End If

        If e.KeyCode = Keys.F9 Then
            F9()
        End If
        ' F6 and F7 move the date one day back or forward. Stepping past MinDate or MaxDate
        ' throws, and the empty Catch keeps the date at that bound.
        If e.KeyCode = Keys.F6 And Not e.Alt Then
            Try
                DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.F7 Then
            Try
                DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
            Catch ex As Exception

            End Try
        End If
        ' Alt+F6 in the narration column shows or hides TextBox1 and moves focus to whichever
        ' control is left visible.
        If Not IsNothing(Grid1.CurrentCell) Then
            If Grid1.CurrentCell.ColumnIndex = 3 Then
                If e.KeyCode = Keys.F6 And e.Alt Then
                    TextBox1.Visible = Not TextBox1.Visible
                    If TextBox1.Visible Then
                        TextBox1.Focus()
                    Else
                        Grid1.Focus()
                    End If

                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Account, company and year are copied into G_GR globals before the drill-down form opens. An
    ''' account number of 0 (no account chosen) opens nothing.
    ''' </summary>
    Public Sub F9()
        G_GRActno = Grid1.CurrentRow.Cells("cgp_actno").Value
        G_GRCompany = m_Company
        G_GRfy = m_FY
        If G_GRActno <> 0 Then
            LoadForm(Frm_GLTxnDrill)
        End If

    End Sub

    Private Sub Frm_VPost_New_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

    End Sub

    ''' <summary>
    ''' Initializing stays True while the grid and combos are built, so that CellEnter does nothing.
    ''' Company must be chosen before the year query, and the year before FillLV and GetOldVouchers,
    ''' because both use m_FY.
    ''' </summary>
    Private Sub Frm_VPost_New_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Location = New System.Drawing.Point(255, 478)
        TextBox1.Size = New System.Drawing.Size(569, 102)
        PbList1.LSTWords = ListBox1
        Try
            Button7.Visible = False

            ' A wide range lets the date be set during loading without throwing, before it is
            ' narrowed to the year.
            DateTimePicker1.MinDate = #1/1/1980#
            DateTimePicker1.MaxDate = #1/1/2100#

            Initializing = True


            DGV1.Columns.Add("1", "1")
            DGV1.Columns.Add("2", "2")
            DGV1.Columns.Add("3", "3")
            ' DGV1 is a help list of shortcuts. Its hidden third column holds key strings in
            ' SendKeys notation, where % means Alt and ^ means Ctrl.
            DGV1.Rows.Add("<F3>", "to change the Company", "{F3}")
            DGV1.Rows.Add("<F4>", "to repeat previous Narration", "{F4}")
            DGV1.Rows.Add("<F5>", "to repeat Last Voucher Narration", "{F5}")
            DGV1.Rows.Add("<ALT+F5>", "to repeat previous vouchers", "%{F5}")

            DGV1.Rows.Add("<F9>", "to see Ledger of Account", "{F9}")
            DGV1.Rows.Add("<F10>", "to change the voucher type", "{F10}")
            DGV1.Rows.Add("<INSERT>", "to post the vouchers", "{insert}")
            DGV1.Rows.Add("<CTRL+D>", "to change voucher date", "^{D}")
            DGV1.Rows.Add("<CTRL+N>", "to open new account", "^{N}")
            DGV1.Columns("1").Width = 90
            DGV1.Columns("2").Width = 150
            DGV1.Columns("3").Visible = False

            Try
                Using OBJCON As New SqlConnection(CnString)
                    OBJCON.Open()
                    Dim da As New SqlDataAdapter("select * from company order by company", OBJCON)


                    da.Fill(DS, "company")
                    Dim CMD As New SqlClient.SqlCommand
                    With ComboBoxCompany
                        .DataSource = DS.Tables("company")
                        .DisplayMember = "name"
                    End With
                    ' GetCatelog with key 1 supplies the stored company index. The selected row's
                    ' company value becomes m_Company and filters the year query.
                    CNT = GetCatelog(Me, 1, 0)
                    SetIndex(ComboBoxCompany, CNT)
                    DRV = ComboBoxCompany.SelectedItem
                    m_Company = DRV("company")
                    ' Years are sorted newest first.
                    CMD.CommandText = "select *,description as fyname from finyear where company = " & m_Company & " order by fy desc"
                    CMD.Connection = OBJCON

                    da.SelectCommand = CMD
                    da.Fill(DS, "fy")
                    With ComboBoxFY
                        .DataSource = DS.Tables("fy")
                        .DisplayMember = "fyname"
                    End With
                    CNT = GetCatelog(Me, 2, 0)
                    SetIndex(ComboBoxFY, CNT)
                    DRV = ComboBoxFY.SelectedItem
                    m_FY = DRV("fy")
                    OBJCON.Close()
                End Using
                FillLV()
                GetOldVouchers()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' One empty row gives the grid a row 0 for the start cell chosen below.
            Grid1.Rows.Add()
            CNT = GetCatelog(Me, 3, 0)
            SetIndex(ComboBoxType, CNT)

            ' FillLV has already narrowed the range to the year, so it is widened again. The saved
            ' vpostdate is restored only when ChkDate accepts it for this company and year, before
            ' the range is narrowed once more.
            DateTimePicker1.MinDate = #1/1/1980#
            DateTimePicker1.MaxDate = #1/1/2100#
            Try
                If ChkDate(My.Settings.vpostdate, m_Company, m_FY) Then
                    DateTimePicker1.Value = My.Settings.vpostdate
                End If
            Catch ex As Exception

            End Try
            DateTimePicker1.MaxDate = EofyFY(m_FY).Date
            DateTimePicker1.MinDate = BOFYFY(m_FY).Date

            PbList1.Width = Grid1.Columns(1).Width
            Initializing = False

            CType(Grid1.Columns(0), DataGridViewComboBoxColumn).FlatStyle = FlatStyle.Flat
            Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Grid1.Columns(4).DefaultCellStyle.Format = "#0.00"
            ' Type 2 starts in the Debit/Credit column (SCOL 0), and the other types start in the
            ' account column (SCOL 1). PbList1 uses SCOL for Left-key moves.
            If Me.ComboBoxType.SelectedIndex = 2 Then
                SCOL = 0
            Else
                SCOL = 1
            End If
            Grid1.CurrentCell = Grid1.Item(SCOL, 0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.WindowState() = FormWindowState.Maximized
        Me.Show()
    End Sub

    Private Sub PbList1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PbList1.GotFocus
        PbList1.TXTSelection.SelectionStart = 0
    End Sub

    Private Sub PbList1_Enter(sender As Object, e As EventArgs) Handles PbList1.Enter

    End Sub

    ''' <summary>
    ''' Enter or Right commits the picked account: the name, the fields from DRV, and the balance
    ''' formatted by PUTBAL. It also clears "already" and jumps to column 3, skipping column 2.
    ''' </summary>
    Private Sub PbList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbList1.KeyDown1
        Dim RNO As Integer = Grid1.CurrentCell.RowIndex
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            Grid1.Item(1, RNO).Value = PbList1.LSTWords.Text
            DRV = PbList1.DRV
            If Not IsNothing(DRV) Then
                Grid1.Rows(RNO).Cells("cgp_actno").Value = DRV("cgp_actno")
                Grid1.Rows(RNO).Cells("tdno").Value = DRV("tdno")
                Grid1.Rows(RNO).Cells("asset").Value = DRV("asset")
                Grid1.Rows(RNO).Cells("onac").Value = DRV("onac")
                Grid1.Rows(RNO).Cells("balance").Value = PUTBAL(DRV("balance"), 11, 0, 0)
                Grid1.Rows(RNO).Cells("flag").Value = DRV("flag")
            End If
            Grid1.Rows(RNO).Cells("already").Value = ""
            Grid1.CurrentCell = Grid1.Item(3, RNO)
            Grid1.Focus()

        End If
        ' With SCOL 0, Left returns to column 0 of the same row. Otherwise it goes to column 2 of
        ' the previous row, and beeps on the first row.
        If e.KeyCode = Keys.Left Then
            If SCOL = 0 Then
                Grid1.CurrentCell = Grid1.Item(0, Grid1.CurrentCell.RowIndex)
            Else
                If Grid1.CurrentCell.RowIndex > 0 Then
                    Grid1.CurrentCell = Grid1.Item(2, Grid1.CurrentCell.RowIndex - 1)
                Else
                    Beep()
                End If

            End If

            Grid1.Focus()

        End If
        If e.KeyCode = Keys.Escape Then
            ComboBoxCompany.Focus()
        End If

    End Sub

    Private Sub Grid1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellClick


        ' Clicking the narration column calls GetPayee(0).
        If e.ColumnIndex = 3 Then GetPayee(0)

    End Sub
    Private Sub Grid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellEnter
        ' Either loading flag suppresses all the CellEnter work.
        If Initializing1 Then Exit Sub

        If Initializing Then Exit Sub

        ' MakeRemainder runs on every cell entry. The picker and its word list appear only for
        ' column 1, and Label13 only for column 3.
        MakeRemainder()
        Label13.Visible = e.ColumnIndex = 3
        PbList1.Visible = e.ColumnIndex = 1
        ListBox1.Visible = e.ColumnIndex = 1

        If e.ColumnIndex = 1 Then
            ' The picker is seeded with the row's current account name.
            PbList1.TXTSelection.Text = Grid1.CurrentRow.Cells("actname").Value
            PbList1.Focus()
        End If


        If e.ColumnIndex = 0 Then
            ' A new row's type cell defaults to Debit.
            If IsNothing(Grid1.Item(0, e.RowIndex).Value) Then
                Grid1.Item(0, e.RowIndex).Value = "Debit"
            End If
        End If
    End Sub

    Private Sub Grid1_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid1.CellLeave
        ' When a non-empty narration cell is left, LastNarration receives the result of the
        ' comparison and OldNarration receives the text that F5 restores.
        If e.ColumnIndex = 3 Then
            If Grid1.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                LastNarration = Grid1.Item(e.ColumnIndex, e.RowIndex).Value <> ""
                OldNarration = Grid1.Item(e.ColumnIndex, e.RowIndex).Value
            End If
        End If
    End Sub

End Class
