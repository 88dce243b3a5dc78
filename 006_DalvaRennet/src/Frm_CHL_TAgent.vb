''' <summary>
''' Shows a grid of chalans for one travel agent, or for the hotel in-house vehicle, that closed
''' within a chosen period, with a cyan totals row, and prints the same selection as a report. Load
''' fills the outlet list and then that outlet's agents, while the Starting flag keeps both list
''' handlers from firing during binding. Changing the outlet reloads the agent list, and changing
''' the agent saves the choice and regenerates the grid. Generate leaves its query, agent name and
''' dates in form fields, and the print button reads them from there.
''' </summary>
Public Class Frm_CHL_TAgent
    Dim Starting As Boolean
    Dim TASQL As String, TACode As Object, TAgent As Object
    ''' <summary>
    ''' These hold the period of the last Generate run so that printing shows those dates, not the
    ''' current picker values.
    ''' </summary>
    Dim m_SDT, m_EDT
    Sub Generate()
        Dim ds As New DataSet
        If CheckBox1.Checked = False Then
            TAgent = ComboBox1.Text
            TACode = ComboBox1.SelectedValue
        Else
            TAgent = "Hotel In-house Vehicle"
            TACode = 0
        End If
        m_SDT = ActiveDPNet1.DP1.Value
        m_EDT = ActiveDPNet1.DP2.Value
        ' The margin is the difference as a percentage of the agent amount: amt 120 and finalamt_t
        ' 100 give (120-100)*100/100 = 20, shown as '20%'. A zero amt, finalamt_t or difference
        ' gives '0%'.
        TASQL = "select chlno,chldate,finaldate,[Type]=case when Stype=1 then 'TT Chalan' else 'Ticketing' end ,[Purpose]=Destination" & _
                ",amt,finalamt_t,[Difference]=amt-finalamt_t,[Profit Ratio]=convert(varchar(20),case when amt<>0 and finalamt_t<>0 and amt-finalamt_t<>0 then (amt-finalamt_t)*100/finalamt_t else 0 end)+'%' from chalan where " & _
                "datediff(d,'1/1/90',finaldate) between " & _
                 "datediff(d,'1/1/90','" & Format(m_SDT, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & Format(m_EDT, "dd MMM yyyy") & "') and travelagent = " & TACode & " order by finaldate"
        ExecuteSQLDs(ds, TASQL, "1", 10000000, 0, "org")
        ' The appended row is the totals line: chalan number 0, empty text columns, and sums of
        ' the guest, agent and difference columns. Its position in the column list must match the
        ' query's select list.
        ds.Tables("1").Rows.Add(0, Nothing, Nothing, "", "", ds.Tables("1").Compute("sum(amt)", ""), ds.Tables("1").Compute("sum(finalamt_t)", ""), ds.Tables("1").Compute("sum([Difference])", ""), "")
        DGV1.DataSource = ds.Tables("1")
        DGV1.Columns(0).HeaderText = "Chalan No"
        DGV1.Columns(1).HeaderText = "Chalan Orgn.Date"
        DGV1.Columns(2).HeaderText = "Closing Date"
        DGV1.Columns(3).HeaderText = "Type"
        DGV1.Columns(4).HeaderText = "Purpose"
        DGV1.Columns(5).HeaderText = "Guest Amount"
        DGV1.Columns(6).HeaderText = "TA Amount"
        DGV1.Columns(7).HeaderText = "Difference"
        DGV1.Columns(8).HeaderText = "Profit Ratio"

        DGV1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DGV1.Columns(1).DefaultCellStyle.Format = "ddMMMyy HH:mm"
        DGV1.Columns(2).DefaultCellStyle.Format = "ddMMMyy HH:mm"
        DGV1.Columns(5).DefaultCellStyle.Format = "#0.00"
        DGV1.Columns(6).DefaultCellStyle.Format = "#0.00"
        DGV1.Columns(7).DefaultCellStyle.Format = "#0.00"

        DGV1.Columns(0).Width = 60
        DGV1.Columns(1).Width = 95
        DGV1.Columns(2).Width = 95
        DGV1.Columns(3).Width = 100
        DGV1.Columns(4).Width = 200

        ' The totals row is the last row in the grid, so colouring the final row highlights it.
        DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_CHL_TAgent_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_CHL_TAgent_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_CHL_TAgent_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim ds As New DataSet
        ' While this flag is set, both SelectedIndexChanged handlers exit at once, so binding the
        ' lists here does not regenerate the grid or save a selection.
        Starting = True
        ExecuteSQLDs(ds, "select * from toutlet order by name", "2", 10000000, 0, "org")

        With Me.ComboBox2
            .DataSource = ds.Tables("2")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        ' This reads slot 1, the same slot the outlet handler writes, before the agent list is
        ' loaded for the selected outlet.
        SetIndex(ComboBox2, GetCatelog(Me, 1, 0))

        ExecuteSQLDs(ds, "select * from travelagent where outlet=" & ComboBox2.SelectedValue & " order by name", "1", 10000000, 0, "org")
        With Me.ComboBox1
            .DataSource = ds.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        Starting = False
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Starting Then
            Exit Sub
        End If
        ' From here on, errors from SetCatelog or Generate are skipped and execution continues.
        On Error Resume Next
        SetCatelog(Me, 2, Me.ComboBox1.SelectedIndex, "NIL")
        Generate()
    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If Starting Then
            Exit Sub
        End If
        Dim ds As New DataSet
        SetCatelog(Me, 1, Me.ComboBox2.SelectedIndex, "NIL")

        ExecuteSQLDs(ds, "select * from travelagent where outlet=" & ComboBox2.SelectedValue & " order by name", "1", 10000000, 0, "org")
        Me.ComboBox1.DataSource = ds.Tables("1")
        ' Rebinding the agent list here can change its selection and raise the agent handler,
        ' which regenerates the grid.
        SetIndex(Me.ComboBox1, 0)
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Generate()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        With G_Cry
            .CryNo = 86
            ' The report is given the exact query from the last Generate, so it shows the rows
            ' last generated, not the current selections.
            .Crystr = TASQL
            .CryStr1 = ComboBox2.Text.Trim & "- Travel Agent : " & Trim(TAgent)
            .CryStr2 = "Period From " & Format(m_SDT, "dd MMM yyyy") & _
                                    " To " & Format(m_EDT, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

End Class
