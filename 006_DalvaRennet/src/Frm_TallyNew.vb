' Lists journal entries whose debit and credit totals differ for the chosen company, financial
' year and date range, and opens the voucher editor for a picked entry. Load fills the company and
' year combos from the database and restores saved selections. It sets Started last, so the
' selection handlers ignore the events raised while binding. A company change reloads the years
' and resets the date range, and a year change resets the range; both then call UpdtGrid, which
' rebinds DGV1. Grid clicks copy the entry's number, date, company and year into shared G_GR
' variables before showing Frm_VCH_Edit.
Option Compare Text
Public Class Frm_TallyNew
    Private SQL As String
    Private SQL1 As String
    Private DRV As DataRowView
    Private T_Company As Int32
    Private T_FY As Int32
    Friend M_Company As Int32
    Friend M_FY As Int32
    Private Started As Boolean
    ''' <summary>
    ''' Initializing1 is raised while a company change rebinds the year combo, so the year handler
    ''' does not react to that rebinding.
    ''' </summary>
    Private Initializing2, Initializing1 As Boolean
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub
    ''' <summary>
    ''' Sums each group's amounts, treating amttyp 'D' as debit and 'C' as credit, and keeps only
    ''' unbalanced groups. For example, D 500 against C 450 is listed, and 500 against 500 is not.
    ''' Dates are compared as day counts from 1/1/2000, so time of day never affects the range test.
    ''' </summary>
    Public Sub UpdtGrid()
        Dim ds As New DataSet
        SQL = "select [Txn.Date]=convert(varchar(20),txndt,106),[Journal Etry No.]=grno,[Total Debit Amount]=dR,[Total Credit Amount]=cr,datediff(d,'1/1/2000',txndt) ddiff"
        SQL = SQL & " from (select grno,MIN(TXNDT) TXNDT, sum(case when amttyp='D' then amt else 0 end) dr,"
        SQL = SQL & "sum(case when amttyp='C' then amt else 0 end) cr from vouchers where fy=" & M_FY & " and "
        SQL = SQL & " datediff(d,'1/1/2000',txndt) BETWEEN "
        SQL = SQL & " DATEDIFF(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') AND"
        SQL = SQL & " DATEDIFF(d,'1/1/2000','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') "
        ' Grouping by day and grno means one grno posted on two dates yields two rows, each
        ' balanced separately; ddiff orders them by date and also shows as a grid column.
        SQL = SQL & " group by datediff(d,'1/1/2000',txndt),grno) a where dr<>cr order by ddiff "
        Using Cn As New SqlClient.SqlConnection(CnString)
            Cn.Open()
            Dim DA As New SqlClient.SqlDataAdapter(SQL, Cn)
            DSClear(ds, "dgv1")
            DA.Fill(ds, "dgv1")
            ' A fresh DataSet is built on every call, so the grid always shows only the latest
            ' query.
            DGV1.DataSource = ds.Tables("dgv1")
        End Using
    End Sub

    Private Sub Frm_TallyNew_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_TallyNew_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close means the form object cannot be shown again once it has been closed.
        Me.Dispose()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        ' Before Load finishes, binding fires this event, and the handler must not act on it.
        If Started = False Then Exit Sub
        Dim MyDs As New DataSet
        ' Slot 1 remembers the company index, which Load reads back through GetCatelog.
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")
        DRV = CType(ComboBoxCompany.SelectedItem, DataRowView)
        Me.M_Company = DRV.Item("company")
        ' While this is set, the FY handler exits; the date range is reset to the new year below.
        Initializing1 = True
        Try
        Using Cn As New SqlClient.SqlConnection(CnString)
            Cn.Open()
            Dim DA As New SqlClient.SqlDataAdapter("select *,description as fyname from finyear where company = " & M_Company & " order by fy desc", Cn)
            If MyDs.Tables.Contains("fy") = True Then
                MyDs.Tables("fy").Clear()
            End If
            DA.Fill(MyDs, "FY")
            ComboBoxFY.DataSource = MyDs.Tables("fy")
            ComboBoxFY.DisplayMember = "fyname"
            ' Exit Sub still runs the Finally block, so a company with no years leaves the flag
            ' cleared but the grid not refreshed.
            If ComboBoxFY.Items.Count = 0 Then Exit Sub
            ComboBoxFY.SelectedIndex = 0
            DRV = CType(ComboBoxFY.SelectedItem, DataRowView)
            Me.M_FY = DRV.Item("fy")
            ActiveDPNet1.DP1.Value = BOFYFY(M_FY)
            ActiveDPNet1.DP2.Value = EofyFY(M_FY)
            Initializing1 = False ' Enable  reaction to changes 
            UpdtGrid()
        End Using
        Finally
            Initializing1 = False
        End Try
    End Sub

    Private Sub Frm_TallyNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyDs As New DataSet
        Try
            Using Cn As New SqlClient.SqlConnection(CnString)
                Cn.Open()
                Dim DA As New SqlClient.SqlDataAdapter("select * from company order by company", Cn)
                DA.Fill(MyDs, "company")
                Dim Mc As New SqlClient.SqlCommand ' and command object
                ComboBoxCompany.DataSource = MyDs.Tables("company")
                ComboBoxCompany.DisplayMember = "name"
                ' The saved index is applied only if it is within the list; otherwise the default
                ' selection from binding stays.
                If CInt(GetCatelog(Me, 1, 0)) <= ComboBoxCompany.Items.Count - 1 Then ComboBoxCompany.SelectedIndex = GetCatelog(Me, 1, 0)
                DRV = CType(ComboBoxCompany.SelectedItem, DataRowView)
                Me.M_Company = DRV.Item("company")
                ' The year query reuses the open connection and adapter, filling a second table
                ' into the same DataSet.
                Mc.CommandText = "select *,description as fyname from finyear where company = " & M_Company & " order by fy desc"
                Mc.Connection = Cn
                DA.SelectCommand = Mc
                DA.Fill(MyDs, "fy")
                ComboBoxFY.DataSource = MyDs.Tables("fy")
                ComboBoxFY.DisplayMember = "fyname"
                If CInt(GetCatelog(Me, 2, 0)) <= ComboBoxFY.Items.Count - 1 Then ComboBoxFY.SelectedIndex = GetCatelog(Me, 2, 0)
                DRV = CType(ComboBoxFY.SelectedItem, DataRowView)
                Me.M_FY = DRV.Item("fy")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Started is set even after a failure, so the handlers still work afterwards.
        Started = True
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        If Started = False Then Exit Sub
        If Initializing1 = True Then Exit Sub
        ' Slot 2 remembers the year index for the next Load.
        SetCatelog(Me, 2, ComboBoxFY.SelectedIndex, "NIL")
        DRV = CType(ComboBoxFY.SelectedItem, DataRowView)
        Me.M_FY = DRV.Item("fy")
        Initializing2 = True
        ActiveDPNet1.DP1.Value = BOFYFY(M_FY)
        ActiveDPNet1.DP2.Value = EofyFY(M_FY)
        Initializing2 = False
        UpdtGrid()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        UpdtGrid()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        UpdtGrid()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        ' Header cells report RowIndex -1 and have no entry behind them.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 1 holds grno and column 0 the date text produced by convert style 106.
        G_GRNumber = DGV1.Rows(e.RowIndex).Cells(1).Value
        G_GRCompany = M_Company
        G_GRfy = M_FY
        ' The shared values are already overwritten before this zero check stops the editor from
        ' opening.
        If G_GRNumber = 0 Then Exit Sub
        G_GrDate = DGV1.Rows(e.RowIndex).Cells(0).Value
        Frm_VCH_Edit.ShowDialog()
    End Sub

    Private Sub DGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.DoubleClick
        ' Errors are swallowed here, including when CurrentRow is Nothing on an empty grid.
        Try
            G_GRNumber = DGV1.CurrentRow.Cells(1).Value
            G_GRCompany = M_Company
            G_GRfy = M_FY
            If G_GRNumber = 0 Then Exit Sub
            G_GrDate = DGV1.CurrentRow.Cells(0).Value
            Frm_VCH_Edit.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If IsNothing(DGV1.CurrentRow) = True Then Exit Sub
        ' Only the entry number is stored here; no dialog is opened.
        G_GRNumber = DGV1.CurrentRow.Cells(1).Value
    End Sub
End Class
