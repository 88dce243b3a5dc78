' Lists one day's KOT item lines for the chosen outlet in a grid and passes report queries to the
' shared report viewer. Load fills the outlet list, restores the saved outlet index and date
' range, sets Started, then moves DTP1, whose ValueChanged event runs the first RefreshData. The
' Started flag keeps the combo and date-range handlers from saving or querying while Load is still
' binding controls. The SQL field keeps the last grid query so that Print sends the report exactly
' what the grid shows.
Imports System.Data.OleDb
Imports System.Data.SqlClient


Public Class Frm_KOTWise
    Dim DRV As DataRowView
    Dim DS As New DataSet
    Dim SQL As String
    ''' <summary>
    ''' Stays False until the end of Load. Until then, selection and date-range changes are ignored.
    ''' </summary>
    Dim Started As Boolean
    Public Sub RefreshData()
        Me.Cursor = Cursors.WaitCursor
        ' The derived table a takes kithist lines whose bno belongs to a KITHIST1 header for the
        ' chosen outlet on DTP1's day. A datediff of 0 days ignores the time of day. The lines are
        ' then joined back to the header and waiter for the per-line details. Because the waiter
        ' join is inner, a line whose WNO has no waiter row does not appear.
        SQL = "select [KOT No]=kot," & _
            "[B.no]=sno, " & _
            "[Item Name]=a.name," & _
            "[Quantity]=Qty," & _
            "Rate," & _
            "Amount=qty*rate," & _
            "[Time]=txntime," & _
            "[Waiter]=waiter.name," & _
            "[Posted By]=usernm," & _
            "[Mode of Pymt]=(select name from restpmode where pmode=kithist1.pmode)," & _
            "[Room No]=rno " & _
            "from (select bno,kot,name,Qty,Rate,Amount=qty*rate from kithist where bno in (select bno from KITHIST1 where " & _
            "datediff(d,txndt,'" & Format(DTP1.Value, "dd MMM yyyy") & "') = 0 and outlet=" & ComboBoxOutlet.SelectedValue.ToString & ") ) a " & _
            "join KITHIST1 on a.bno=kithist1.BNO " & _
            "join waiter on kithist1.WNO = waiter.code " & _
            "order by [KOT No]"
        ' Each RefreshData refills the "grid1" table, and the column settings below look columns
        ' up by the aliases in SQL. Renaming an alias means changing those lines too.
        ExecuteSQLDs(DS, SQL, "grid1", 10000000, 0, "org")
        Grid1.DataSource = DS.Tables("grid1")
        Grid1.Columns("KOT No").Width = 70
        Grid1.Columns("B.no").Width = 70
        Grid1.Columns("Item Name").Width = 120
        Grid1.Columns("Quantity").Width = 70
        Grid1.Columns("Rate").Width = 70
        Grid1.Columns("Amount").Width = 70
        Grid1.Columns("Time").Width = 40
        ' Qty 3 at rate 45.5 shows Rate as 45.50 and Amount as 136.50.
        Grid1.Columns("Rate").DefaultCellStyle.Format = "#0.00"
        Grid1.Columns("Amount").DefaultCellStyle.Format = "#0.00"
        Grid1.Columns("Quantity").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Changing the date raises ValueChanged, which reloads the grid.
        DTP1.Value = DTP1.Value.AddDays(-1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DTP1.Value = DTP1.Value.AddDays(1)
    End Sub

    Private Sub DTP1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP1.ValueChanged
        RefreshData()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_KOTWise_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub Frm_KOTWise_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form once it is closed, so the next opening starts with a fresh DataSet and
        ' Started set to False.
        Me.Dispose()

    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        RefreshData()
    End Sub

    Private Sub Frm_KOTWise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Adp As SqlDataAdapter
        Dim Dx As Integer
        Using Con As New SqlConnection(Cnstring)
            Con.Open()
            Adp = New SqlDataAdapter("select * from outlet order by name", Con)
            Adp.Fill(DS, "outlet")
            With ComboBoxOutlet
                .DataSource = DS.Tables("outlet")
                .DisplayMember = "name"
                .ValueMember = "code"
            End With
            Con.Close()
        End Using
        ' The saved index is applied only when it is inside the outlet list. Otherwise the combo
        ' keeps its default selection. Started is still False here, so the change neither saves
        ' nor refreshes.
        Dx = CInt(GetCatelog(Me, 1, 0))
        If Dx > ComboBoxOutlet.Items.Count - 1 Then
        Else
            ComboBoxOutlet.SelectedIndex = Dx
        End If
        ' The range is restored before Started is set, so On_Changed does not write these values
        ' straight back.
        ActiveDPNet1.DP1.Value = My.Settings.kotdate1
        ActiveDPNet1.DP2.Value = My.Settings.kotdate2
        Started = True
        ' Set after Started so that the ValueChanged event it raises loads the grid for yesterday.
        DTP1.Value = Today.AddDays(-1)

    End Sub

    Private Sub ComboBoxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlet.SelectedIndexChanged
        If Started = False Then Exit Sub
        ' Stores the index that the next Load reads back through GetCatelog.
        SetCatelog(Me, 1, ComboBoxOutlet.SelectedIndex, "NIL")
        RefreshData()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Dim DRC As SqlDataReader
        Dim Cmd As SqlCommand

        ' The selected item is a row of the outlet table. Its channel finds the restco row whose
        ' company picks the logo query. If no row matches, CryStr1 keeps whatever it held before.
        DRV = CType(ComboBoxOutlet.SelectedItem, DataRowView)
        Using Con As New SqlConnection(Cnstring)
            Con.Open()
            Cmd = New SqlCommand("select * from restco where channel = @channel", Con)
            Cmd.Parameters.AddWithValue("@channel", DRV("channel"))
            DRC = Cmd.ExecuteReader
            If DRC.Read Then
                G_Cry.CryStr1 = "select company.name,companylogo.* from companylogo " & _
                "join company on company.company = companylogo.company where companylogo.company=" & DRC("company")
            End If
            Con.Close()
        End Using
        G_Cry.CryNo = 22
        ' Reuses the last grid query, so the report covers the outlet and date that the grid last
        ' loaded.
        G_Cry.Crystr = SQL
        G_Cry.CryTitle = "KOT-wise Listing of " & ComboBoxOutlet.Text.Trim & " sales - Dated " & Format(DTP1.Value, "dd MMM yyyy")
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Dim Coname As String
        Dim DR As DataRow
        ' If no restco row matches the outlet's channel, Coname stays Nothing and the report gets
        ' no company name.
        DR = GetDR("select * from restco where channel=(select channel from outlet where code=" & ComboBoxOutlet.SelectedValue & ")", 0, 1000000)
        If IsNothing(DR) = False Then
            Coname = GetCOName(DR("company"))
        End If
        With G_Cry
            .CryNo = 95
            ' Dates become whole-day counts from 1 Jan 2000, so the between test is inclusive at
            ' both ends and ignores time. For example, DP1 = 1 Mar and DP2 = 3 Mar take bills
            ' dated 1, 2 and 3 Mar. The day count is also returned as ddiff.
            .Crystr = "select txndt,ddiff=datediff(d,'1/1/2000',txndt),[KOT No]=kot," & _
            "[B.no]=sno, " & _
            "[Item Name]=a.name," & _
            "[Quantity]=Qty," & _
            "Rate," & _
            "Amount=qty*rate," & _
            "[Time]=txntime," & _
            "[Waiter]=waiter.name," & _
            "[Posted By]=usernm," & _
            "[Mode of Pymt]=(select name from restpmode where pmode=kithist1.pmode)," & _
            "[Room No]=rno " & _
            "from (select bno,kot,name,Qty,Rate,Amount=qty*rate from kithist where bno in (select bno from KITHIST1 where " & _
            "datediff(d,'1/1/2000',txndt) between datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and outlet=" & ComboBoxOutlet.SelectedValue.ToString & ") ) a " & _
            "join KITHIST1 on a.bno=kithist1.BNO " & _
            "join waiter on kithist1.WNO = waiter.code " & _
            "order by [KOT No]"
            .CryPara1 = Coname
            .CryPara2 = "KOT-Wise Report on " & ComboBoxOutlet.Text.Trim & " - For period from " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()

    End Sub

    Private Sub ActiveDPNet1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.Load
    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        If Started = False Then Exit Sub
        ' Saves the range so the next Load restores it.
        My.Settings.kotdate1 = ActiveDPNet1.DP1.Value
        My.Settings.kotdate2 = ActiveDPNet1.DP2.Value
        My.Settings.Save()
    End Sub
End Class
