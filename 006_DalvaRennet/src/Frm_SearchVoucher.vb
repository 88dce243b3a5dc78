' Searches voucher rows for one company and financial year, either by a fragment of the narration
' or by an exact amount, and lists them in a grid. Load fills the company and year lists from the
' shared DataSet, restores the saved selections, sets Started and runs the first search. Changing
' the company reloads its years and picks the newest one. Changing the year refreshes the grid.
' Initializing1 keeps the year handler quiet while the company handler rebinds the year list.
' Double-clicking a row copies its voucher number, date, company and year into shared globals and
' opens the edit dialog modally.
Option Compare Text
Imports System.Data.SqlClient
Imports JalroDex

Public Class Frm_SearchVoucher
    Dim SQL, SQL1 As String
    ''' <summary>
    ''' One DataSet holds the "company", "fy" and "dgv1" tables across calls, so each reload clears
    ''' its table first; Fill adds rows to an existing table.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim T_Company, T_FY As Integer
    ''' <summary>
    ''' These are the current selection, written by Load and the combo handlers and read by UpdtGrid
    ''' and the double-click handler.
    ''' </summary>
    Friend M_Company, M_FY As Integer
    ''' <summary>
    ''' Started stays False until Load ends, because binding a combo's DataSource raises
    ''' SelectedIndexChanged while the lists are still being built.
    ''' </summary>
    Dim Started, Initializing1, Initializing2, m_Stop, Processing As Boolean
    Dim m_TDNo As Integer
    Dim M_Total As Decimal

    ''' <summary>
    ''' Refills the grid for the selected company and year. Does nothing until Load has finished
    ''' or while the search box is empty.
    ''' </summary>
    Sub UpdtGrid()
        If Not Started Then Exit Sub
        If TbNumber1.Text = "" Then Exit Sub

        ' Text mode matches any part of the uppercased narration, with the search text sent as
        ' typed. Amount mode compares amt with the typed text for equality, so it relies on the
        ' server converting that text to a number.
        If RadioButton1.Checked = True Then
            SQL = "select [Txn. Date]=convert(varchar(20),txndt,106),[Title of the a/c]=g.cgp_desc,[Debit/Credit]=case when amttyp='D' then 'Debit' else 'Credit' end,[Naration]=partic,[Txn.Amount]=amt,grno from vouchers v left outer join glprimld g on v.company=g.company and v.fy=g.fy and v.actnum=cgp_actno where upper(partic) like '%' + @Search + '%' and v.company = @Company and v.fy = " & M_FY & "  order by txndt"
        Else
            SQL = "select [Txn. Date]=convert(varchar(20),txndt,106),[Title of the a/c]=g.cgp_desc,[Debit/Credit]=case when amttyp='D' then 'Debit' else 'Credit' end,[Naration]=partic,[Txn.Amount]=amt,grno from vouchers v left outer join glprimld g on v.company=g.company and v.fy=g.fy and v.actnum=cgp_actno where amt = @Search and v.company = @Company and v.fy = " & M_FY & " order by txndt"
        End If
        ' The year filter is inlined into the SQL, while the search text and the company go in as
        ' the @Search and @Company parameters.
        Using Cn As New SqlConnection(CnString)
            Cn.Open()

            Dim da As New SqlDataAdapter(SQL, Cn)
            da.SelectCommand.Parameters.AddWithValue("@Search", TbNumber1.Text)
            da.SelectCommand.Parameters.AddWithValue("@Company", M_Company)
            ' The old rows are cleared first, or the new results would be added under the previous
            ' search.
            DSClear(DS, "dgv1")

            da.Fill(DS, "dgv1")
            ' Column indexes follow the SELECT order: date, account title, debit/credit,
            ' narration, amount, then grno. grno is hidden but kept for the double-click handler.
            With DGV1
                .DataSource = DS.Tables("dgv1")
                .Columns(0).Width = 80
                .Columns(1).Width = 200
                .Columns(2).Width = 80
                .Columns(3).Width = 500
                .Columns(4).Width = 80
                .Columns(5).Visible = False

                ' The amount shows with two decimals, so 1500 appears as 1500.00.
                .Columns(4).DefaultCellStyle.Format = "#0.00"
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End With

        End Using
    End Sub

   
    ''' <summary>
    ''' Narration mode allows 200 characters of any kind. Amount mode allows 20 characters, numeric
    ''' only.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            TbNumber1.MaxLength = 200
            TbNumber1.NumOnly = TBNUmber.Numonly1.NO
        Else
            TbNumber1.MaxLength = 20
            TbNumber1.NumOnly = TBNUmber.Numonly1.YES
        End If
    End Sub

    ''' <summary>
    ''' This repeats the RadioButton1 logic, so the box is reconfigured whichever button raises the
    ''' change.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton1.Checked = True Then
            TbNumber1.MaxLength = 200
            TbNumber1.NumOnly = TBNUmber.Numonly1.NO
        Else
            TbNumber1.MaxLength = 20
            TbNumber1.NumOnly = TBNUmber.Numonly1.YES
        End If
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        UpdtGrid()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, including after the edit dialog closes, so
    ''' the grid is queried again and shows edited values.
    ''' </summary>
    Private Sub Frm_SearchVoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
        UpdtGrid()
    End Sub

    Private Sub Frm_SearchVoucher_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_SearchVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Using Cn As New SqlConnection(CnString)
                Cn.Open()
                Dim da As New SqlDataAdapter("select * from company order by company", Cn)

                da.Fill(DS, "company")
                Dim da1 As New SqlCommand
                ComboBoxCompany.DataSource = DS.Tables("company")
                ComboBoxCompany.DisplayMember = "name"

                ' The saved index is applied only if it is in range. For example, a saved 3 with
                ' two companies is skipped and the binding's default selection stays.
                If CInt(GetCatelog(Me, 1, 0)) <= ComboBoxCompany.Items.Count - 1 Then
                    ComboBoxCompany.SelectedIndex = GetCatelog(Me, 1, 0)
                End If
                ' If no company is selected, reading DRV throws. The Catch shows the message and
                ' the year list stays unloaded.
                DRV = ComboBoxCompany.SelectedItem
                M_Company = DRV("company")
                ' The same adapter is reused with a new command to load the company's years,
                ' newest first.
                da1.CommandText = "select *,description as fyname from finyear where company = " & M_Company & " order by fy desc"
                da1.Connection = Cn
                da.SelectCommand = da1
                da.Fill(DS, "fy")

                ComboBoxFY.DataSource = DS.Tables("fy")
                ComboBoxFY.DisplayMember = "fyname"

                If CInt(GetCatelog(Me, 2, 0)) <= ComboBoxFY.Items.Count - 1 Then
                    ComboBoxFY.SelectedIndex = GetCatelog(Me, 2, 0)
                End If
                DRV = ComboBoxFY.SelectedItem
                M_FY = DRV("fy")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Started is set even after a failed load, so later events and searches still run.
        Started = True
        UpdtGrid()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If Not Started Then Exit Sub
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")

        DRV = ComboBoxCompany.SelectedItem
        M_Company = DRV("company")
        ' The flag stops the year handler from saving an index or searching with a stale year
        ' while the year list is rebound.
        Initializing1 = True
        Using Cn As New SqlConnection(CnString)
            Cn.Open()

            SQL = "select *,description as fyname from finyear where company = " & M_Company & " order by fy desc"

            Dim da1 As New SqlDataAdapter(SQL, Cn)
            If DS.Tables.Contains("fy") Then
                DS.Tables("fy").Clear()
            End If
            da1.Fill(DS, "FY")
            ComboBoxFY.DataSource = DS.Tables("fy")
            ComboBoxFY.DisplayMember = "fyname"
            ' If the company has no years, the handler stops and M_FY keeps the previous year's
            ' value.
            If ComboBoxFY.Items.Count = 0 Then Initializing1 = False : Exit Sub
            ' A company change always selects the newest year rather than a saved index.
            ComboBoxFY.SelectedIndex = 0

            DRV = ComboBoxFY.SelectedItem
            M_FY = DRV("fy")
            Initializing1 = False

            UpdtGrid()

        End Using
    End Sub


    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        If Not Started Then Exit Sub
        If Initializing1 Then Exit Sub

        ' Slot 2 stores the year index, alongside slot 1 for the company, so the next Load can
        ' restore both.
        SetCatelog(Me, 2, ComboBoxFY.SelectedIndex, "NIL")
        DRV = ComboBoxFY.SelectedItem
        M_FY = DRV("fy")
        UpdtGrid()
    End Sub

 
    Private Sub DGV1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick


    End Sub

    Private Sub TbNumber1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber1.KeyDown
        If e.KeyCode = Keys.Enter Then
            UpdtGrid()

        End If

    End Sub

    Private Sub TbNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber1.TextChanged

    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
      
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' With no current row there is nothing to open.
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' The voucher number comes from the hidden grno column, and the date comes as its
        ' formatted text.
        G_GRNumber = DGV1.CurrentRow.Cells("grno").Value
        G_GrDate = DGV1.CurrentRow.Cells("txn. date").Value
        G_GRCompany = M_Company
        G_GRfy = M_FY
        ' The dialog is modal. When it closes, this form is reactivated and the grid refreshes.
        Frm_VCH_Edit.ShowDialog()
    End Sub
End Class
