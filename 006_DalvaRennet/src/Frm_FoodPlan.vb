''' <summary>
''' Builds a Crystal food plan and pax report for the date range picked in ActiveDPNet1 and shows it
''' in the viewer. Generate runs on the update button and on range changes. It fills a form-level
''' DataSet table, sets the report's company name and title text objects, then swaps the viewer's
''' source. Load presets the picker to the current month and year.
''' </summary>
Public Class Frm_FoodPlan
    Dim Started As Boolean
    ''' <summary>
    ''' Form-level, so the "fp" table persists between Generate calls.
    ''' </summary>
    Dim DS As New DataSet
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_FoodPlan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Generate()
    End Sub
    Sub Generate()
        Try
            Dim RPT As New PowerReports.Cry_FoodPlan
            Dim fromDate, toDate As String
            fromDate = FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy")
            toDate = FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            Dim CMD As String
            ' The inner query makes one row per guest: the count of nonzero-rent bill rows in
            ' range as nights, the summed pax columns and the lowest food plan code. The outer
            ' query totals these per plan. A guest with three such rows and male = 2 on each adds
            ' 3 entries and 6 male.
            CMD = "select (select name from gfoodplan where plantype=foodplan) name, sum(nights) entries,sum(male) male,sum(female) female,sum(child) Child from " &
                 "(select billhist.gno,count(*) nights,sum(male) male,sum(female) female,sum(child) child, min(foodplan) foodplan From billhist join guest on billhist.gno=guest.gno " &
                 "where billhist.rent<>0 and  " &
                 "datediff(d,'1/1/90',txndt)  between datediff(d,'1/1/90',@fromdate) " &
                 " and datediff(d,'1/1/90',@todate) " &
                 "group by billhist.gno ) a group by foodplan"
            Using Conn As New SqlClient.SqlConnection(CnString)
                Conn.Open()
                Dim da As New SqlClient.SqlDataAdapter(CMD, Conn)
                da.SelectCommand.Parameters.AddWithValue("@fromdate", fromDate)
                da.SelectCommand.Parameters.AddWithValue("@todate", toDate)
                ' Without clearing, Fill would append rows from each regeneration to the previous
                ' ones.
                If DS.Tables.Contains("fp") Then DS.Tables("fp").Clear()
                da.Fill(DS, "fp")
                RPT.SetDataSource(DS.Tables("fp"))
                Dim TOBJ As CrystalDecisions.CrystalReports.Engine.TextObject
                TOBJ = RPT.ReportDefinition.ReportObjects("coname")
                TOBJ.Text = GetCOName(1).Trim
                TOBJ = RPT.ReportDefinition.ReportObjects("title")
                TOBJ.Text = "Food Plan and Pax Report for the period from " & fromDate & " to " & toDate
            End Using
            ' The previous report is closed only after the viewer points at the new one.
            Dim OldRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(Me.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            Me.CrystalReportViewer1.ReportSource = RPT
            If OldRpt IsNot Nothing Then OldRpt.Close() : OldRpt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub Frm_FoodPlan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Started = False
        SetIndex(Me.ActiveDPNet1.ComboBox1, Today.Month)
        Me.ActiveDPNet1.NumericUpDown1.Value = Today.Year
        Started = True
    End Sub

    Private Sub ActiveDPNet1_on_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        ' Range changes regenerate the report only once SW_Started is set.
        If Not SW_Started Then Exit Sub
        Generate()
    End Sub
End Class
