Option Compare Text
Public Class Frm_CashFlow
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL, SQL1, Field As String
    Dim Started As Boolean
    Dim Initializing1 As Boolean
    Public Sub UpdtGrid()
        If Started = False Then Exit Sub
        If Initializing1 = True Then Exit Sub

        ' A G_FinStart of 0 lists the grid's month columns April to March, and any other value
        ' lists them January to December; both branches build the report subquery that aliases
        ' credit minus debit per period to month names.
        If G_FinStart = 0 Then
            ' Field always yields 15 columns: Group, Flag and Title of Account at indices 0 to 2,
            ' then twelve months at 3 to 14, which the width and alignment loops below depend on.
            Field = "grpname [Group],flgname [Flag],[Title of Account],April,May,June,July,August,September,October,November,December,January,February,March"
            SQL1 = " (select glgroup.name grp,glflag.name flg,glsubgrp.name sgrpname,cgp_Desc,opgbal,balance,credit4-debit4 april,credit5-debit5 may,credit6-debit6 june,credit7-debit7 july,credit8-debit8 august,credit9-debit9 september,credit10-debit10 october,credit11-debit11 november,credit12-debit12 december,credit1-debit1 january,credit2-debit2 february,credit3-debit3 march " & _
                    "from glprimld join glgroup on glgroup.code=glprimld.grp join glflag on glflag.code=glprimld.flag join glsubgrp on glsubgrp.code=glprimld.subgrp"
        Else
            Field = "grpname [Group],flgname [Flag],[Title of Account],January,February,March,April,May,June,July,August,September,October,November,December"
            SQL1 = " (select glgroup.name grp,glflag.name flg,glsubgrp.name sgrpname,cgp_Desc,opgbal,balance,credit1-debit1 april,credit2-debit2 may,credit3-debit3 june,credit4-debit4 july,credit5-debit5 august,credit6-debit6 september,credit7-debit7 october,credit8-debit8 november,credit9-debit9 december,credit10-debit10 january,credit11-debit11 february,credit12-debit12 march " & _
                    "from glprimld join glgroup on glgroup.code=glprimld.grp join glflag on glflag.code=glprimld.flag join glsubgrp on glsubgrp.code=glprimld.subgrp"
        End If

        ' A ticked CheckBox1 limits both the grid query and the report query to grp 7; otherwise
        ' every group for the selected company and year is read.
        If CheckBox1.Checked = True Then
            ' Summing absolute values keeps any row with a nonzero opening, month or balance: +5
            ' in May and -5 in June give 10 and the row stays, where a plain sum of 0 would drop
            ' it.
            SQL = "SELECT " & Field & " FROM CASHFLOW WHERE abs(opgbal)+ abs(january)+abs(february)+abs(march)+abs(april)+abs(may)+abs(june)+abs(july)+abs(august)+abs(september)+abs(october)+abs(november)+abs(december)+abs(balance) <> 0 and  COMPANY = " & m_Company & " AND FY = " & m_Fy & " and grp= 7 ORDER BY grp,flag,sgrpname,[title of account]"
            ' The subquery is closed and aliased a so the outer query can filter and sort on the
            ' month aliases defined inside it.
            SQL1 = SQL1 & " WHERE COMPANY = " & m_Company & " AND FY = " & m_Fy & " and grp= 7) a"
            SQL1 = "select * from " & SQL1 & " where abs(opgbal)+ abs(january)+abs(february)+abs(march)+abs(april)+abs(may)+abs(june)+abs(july)+abs(august)+abs(september)+abs(october)+abs(november)+abs(december)+abs(balance) <> 0  ORDER BY grp,flg,sgrpname,cgp_desc"
        Else
            SQL = "SELECT " & Field & " FROM CASHFLOW WHERE abs(opgbal)+ abs(january)+abs(february)+abs(march)+abs(april)+abs(may)+abs(june)+abs(july)+abs(august)+abs(september)+abs(october)+abs(november)+abs(december)+abs(balance) <> 0 and COMPANY = " & m_Company & "  AND FY = " & m_Fy & "  ORDER BY grp,flag,sgrpname,[title of account]"
            SQL1 = SQL1 & " WHERE COMPANY = " & m_Company & "  AND FY = " & m_Fy & ") a"
            SQL1 = "select * from " & SQL1 & " where abs(opgbal)+ abs(january)+abs(february)+abs(march)+abs(april)+abs(may)+abs(june)+abs(july)+abs(august)+abs(september)+abs(october)+abs(november)+abs(december)+abs(balance) <> 0  ORDER BY grp,flg,sgrpname,cgp_desc"
        End If
        ' The report string is stored here as soon as it is built, and stored again from SQL1 when
        ' printing.
        G_Cry.Crystr = SQL1

        Dim adp As SqlClient.SqlDataAdapter
        Using con As New SqlClient.SqlConnection(CnString)
            con.Open()
            adp = New SqlClient.SqlDataAdapter(SQL, con)
            ' DataAdapter.Fill adds rows to an existing "gl" table, so DSClear runs on it before
            ' each refill.
            DSClear(DS, "gl")
            adp.Fill(DS, "gl")
        End Using
        ' The column indices below depend on the order of Field, so a change to Field needs
        ' matching changes here.
        Grid1.DataSource = DS.Tables("gl")
        Grid1.Columns(0).Width = 130
        Grid1.Columns(1).Width = 130
        Grid1.Columns(2).Width = 180


        For i As Integer = 3 To 14
            Grid1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Grid1.Columns(i).Width = 90
        Next
        ' All 15 columns are made unsortable so the grid keeps the ORDER BY sequence, which the
        ' CellPainting blanking of repeated Group and Flag values relies on.
        For i As Integer = 0 To 14
            Grid1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

        Next
        ' Printing is enabled only once a grid load has reached this point and SQL1 holds a query.
        ButtonPrintWin.Enabled = True
    End Sub

    Private Sub ButtonExit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_CashFlow_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        ' The form is maximized each time it is activated, not just when it first opens.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_CashFlow_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the companies, then the financial years of the chosen company, and sets m_Company and
    ''' m_Fy before Started is set. Until then the SelectedIndexChanged handlers exit early, so
    ''' binding the combos here loads no grid.
    ''' </summary>
    Private Sub Frm_CashFlow_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim adp As SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommand
        Try
            Using con As New SqlClient.SqlConnection(CnString)
                con.Open()
                adp = New SqlClient.SqlDataAdapter("select * from company order by company", con)
                adp.Fill(DS, "company")
                cmd = New SqlClient.SqlCommand
                ComboBoxCompany.DataSource = DS.Tables("company")
                ComboBoxCompany.DisplayMember = "name"
                ' A stored index is applied only if it is within the list; otherwise the combo
                ' keeps the selection it got from binding.
                If CInt(GetCatelog(Me, 1, 0)) <= ComboBoxCompany.Items.Count - 1 Then
                    ComboBoxCompany.SelectedIndex = CInt(GetCatelog(Me, 1, 0))
                End If
                DRV = ComboBoxCompany.SelectedItem
                m_Company = DRV("company")
                ' The same adapter is reused with a new command on the still-open connection to
                ' fill the "fy" table.
                cmd.CommandText = "select *,description as fyname from finyear where company = " & m_Company & " order by fy desc"
                cmd.Connection = con
                adp.SelectCommand = cmd
                adp.Fill(DS, "fy")
                ComboBoxFY.DataSource = DS.Tables("fy")
                ComboBoxFY.DisplayMember = "fyname"
                If CInt(GetCatelog(Me, 2, 0)) <= ComboBoxFY.Items.Count - 1 Then
                    ComboBoxFY.SelectedIndex = CInt(GetCatelog(Me, 2, 0))
                End If
                DRV = ComboBoxFY.SelectedItem
                m_Fy = DRV("fy")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Started is set even when loading failed, so later selection changes and Generate still
        ' run UpdtGrid.
        Started = True
    End Sub
    ''' <summary>
    ''' Saves the company index, reloads that company's years, and picks the newest one.
    ''' Initializing1 stays set while the year combo is rebound so its handler neither saves an
    ''' index nor reloads the grid, and it is cleared just before UpdtGrid, which also exits while
    ''' it is set.
    ''' </summary>
    Private Sub ComboBoxCompany_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        Dim adp As SqlClient.SqlDataAdapter
        If Started = False Then Exit Sub
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")
        DRV = ComboBoxCompany.SelectedItem
        m_Company = DRV("company")
        Initializing1 = True
        Try
        Using con As New SqlClient.SqlConnection(CnString)
            con.Open()
            adp = New SqlClient.SqlDataAdapter("select *,description as fyname from finyear where company = " & m_Company & " order by fy desc", con)
            ' The old company's years are removed before the refill so the year list holds only
            ' the new company's years.
            If DS.Tables.Contains("fy") Then DS.Tables("fy").Clear()
            adp.Fill(DS, "FY")
            ComboBoxFY.DataSource = DS.Tables("fy")
            ComboBoxFY.DisplayMember = "fyname"
            ' Years are sorted by fy descending, so index 0 is the latest year.
            ComboBoxFY.SelectedIndex = 0
            DRV = ComboBoxFY.SelectedItem
            m_Fy = DRV("fy")
            Initializing1 = False
            UpdtGrid()
        End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Clearing the flag in Finally keeps a failed reload from leaving both the year
            ' handler and UpdtGrid blocked.
            Initializing1 = False
        End Try
    End Sub

    ''' <summary>
    ''' Ignores changes made during loading or a company switch; otherwise it saves the chosen index
    ''' and reloads the grid for that year.
    ''' </summary>
    Private Sub ComboBoxFY_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        If Started = False Then Exit Sub
        If Initializing1 = True Then Exit Sub
        SetCatelog(Me, 2, ComboBoxFY.SelectedIndex, "NIL")
        DRV = ComboBoxFY.SelectedItem
        m_Fy = DRV("fy")
        UpdtGrid()
    End Sub

    Private Sub ButtonGenerate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGenerate.Click
        UpdtGrid()
    End Sub

    ''' <summary>
    ''' In the Group and Flag columns, a cell equal to the one above is painted blank with only its
    ''' right border. For Group values Assets, Assets, Liabilities, Assets shows on the first row
    ''' only. Row 0 has no row above, so it is always drawn normally.
    ''' </summary>
    Private Sub Grid1_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid1.CellPainting
        If e.RowIndex > 0 Then
            If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Then
                Dim CurrentCell As DataGridViewCell = Grid1(e.ColumnIndex, (e.RowIndex - 1))
                If e.Value.ToString = CurrentCell.Value.ToString Then
                    Using gridLineBrush As Brush = New SolidBrush(Grid1.GridColor), _
                          backColorBrush As Brush = New SolidBrush(e.CellStyle.BackColor)
                        Using gridLinePen As Pen = New Pen(gridLineBrush)
                            ' Clear cell    
                            e.Graphics.FillRectangle(backColorBrush, e.CellBounds)
                            e.Graphics.DrawLine(gridLinePen, e.CellBounds.Right - 1, e.CellBounds.Top, e.CellBounds.Right - 1, e.CellBounds.Bottom)
                            e.Graphics.DrawString(" ", e.CellStyle.Font, Brushes.Black, e.CellBounds.X - 5 - e.CellBounds.X / 4, e.CellBounds.Y + 2)
                            ' Handled stops the grid drawing its default text over the blanked
                            ' cell.
                            e.Handled = True
                        End Using
                    End Using
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the report number, company, year, the query built by UpdtGrid, the company name and a
    ''' period line to G_Cry, then opens the report viewer modally.
    ''' </summary>
    Private Sub ButtonPrintWin_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPrintWin.Click
        With G_Cry
            .CryNo = 46
            .CryCompany = m_Company
            .CryFy = m_Fy
            .Crystr = SQL1
            .CryTitle = GetCOName(m_Company)
            .CryPara1 = "Cash Flow state ment for the period from " & BOFYFY(m_Fy) & " to " & EofyFY(m_Fy)
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
