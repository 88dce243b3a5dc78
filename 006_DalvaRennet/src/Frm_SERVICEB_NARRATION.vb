' Lists phone bills for one outlet within a date range, with each bill's payment mode, guest or
' ledger name and amount. BRetrieve rebuilds the grid whenever the outlet, the dates or the
' retrieve button change. The started flag stays False until Load has set the dates and filled the
' outlet list, so the change events raised during setup do not run queries. Double-clicking a row
' passes its hidden CNO to Frm_DispPhoneBill through globals.
Option Explicit On
Public Class Frm_SERVICEB_NARRATION
    Dim SQL As String
    ''' <summary>
    ''' Stays False during Load so that the setup of the dates and the outlet list does not trigger
    ''' BRetrieve.
    ''' </summary>
    Dim started As Boolean
    Dim DS As New DataSet
    Private Sub Button_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CLOSE.Click
        Me.Close()
    End Sub

    Private Sub Frm_SERVICEB_NARRATION_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_SERVICEB_NARRATION_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_SERVICEB_NARRATION_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' By default the range covers the last 30 days up to now.
        ActiveDPNet1.DP1.Value = Now.AddDays(-30)
        ActiveDPNet1.DP2.Value = Now

        ExecuteSQLDs(DS, "SELECT * FROM PHOUTLET ORDER BY NAME", "O", 10000000, 0, "org")
        With PBCBOUTLET
            .DataSource = DS.Tables("O")
            .DisplayMember = "NAME"
            .ValueMember = "OUtLET"
        End With
        SetIndex(PBCBOUTLET, 0)
        started = True
        BRetrieve()
    End Sub

    Private Sub Button_RETRIEVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RETRIEVE.Click
        BRetrieve()
    End Sub

    Private Sub PBCBOUTLET_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBCBOUTLET.SelectedIndexChanged
        BRetrieve()
    End Sub

    Sub BRetrieve()
        If started = False Then Exit Sub
        ' Unbinds the grid before the "dgv" table is refilled in the same dataset.
        dgv1.DataSource = Nothing
        ' The name column depends on pmode. For pmode 2 it shows the room number and guest name
        ' for gno. For pmode 4 it shows the first ledger description for the outlet's company
        ' whose account is gno. Any other mode gives null. Because of the inner join on phhist,
        ' bills with no phhist row are left out. Val turns a non-numeric selection into 0.
        SQL = "SELECT txndt,phone.sno BNO,dbo.getpmode(pmode) [Payment Mode],case when pmode=2 then (select str(rno) + ' ' + name from guest where gno=phone.gno)  when pmode=4 then (select top 1 cgp_Desc from glprimld where company=phoutlet.company and cgp_actno=phone.gno) end  [Guest Name/GL Name],partic,AMOUNT,USERNM,PHONE.CNO " & _
          "  FROM PHone join phoutlet on phone.outlet=phoutlet.outlet join phhist on phone.cno=phhist.cno " & _
          "WHERE DATEDIFF(d,'1/1/2000',TXNDT) BETWEEN  DATEdiff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') AND PHONE.OUTLET=" & Val(PBCBOUTLET.SelectedValue) & _
          " ORDER BY TXNDT,PHONE.CNO"
        ExecuteSQLDs(DS, SQL, "dgv", 10000000, 0, "org")
        dgv1.DataSource = DS.Tables("dgv")
        ' These lookups need the SQL aliases to keep these exact names, or the column is not
        ' found.
        dgv1.Columns("txndt").DefaultCellStyle.Format = "dd MMM yyyy"
        dgv1.Columns("AMOUNT").DefaultCellStyle.Format = "#0.00"
        dgv1.Columns("AMOUNT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv1.Columns("BNO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' CNO is hidden, but it stays in the row so the double-click can read it.
        dgv1.Columns("CNO").Visible = False
        dgv1.Columns("txndt").Width = 80
        dgv1.Columns("BNO").Width = 60
        dgv1.Columns("Payment Mode").Width = 100
        dgv1.Columns("Guest Name/GL Name").Width = 200
        dgv1.Columns("partic").Width = 300
        dgv1.Columns("AMOUNT").Width = 100
        dgv1.Columns("AMOUNT").Width = 80


    End Sub

    Private Sub ActiveDPNet1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.Load

    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        BRetrieve()
    End Sub

    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        ' Clicks with no current row, or on the blank new-row line, are ignored.
        If dgv1.CurrentRow Is Nothing OrElse dgv1.CurrentRow.IsNewRow Then Exit Sub
        G_GNO_ForBusiness = 1
        ' DataGridView column names are matched without regard to case, so "cno" finds the hidden
        ' CNO column.
        G_KBno = dgv1.CurrentRow.Cells("cno").Value
        Frm_DispPhoneBill.ShowDialog()

    End Sub
End Class
