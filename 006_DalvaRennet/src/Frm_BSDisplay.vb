' Builds and shows a balance sheet by copying figures from the grid on Frm_BS into named text
' objects of a Cry_Bs report, then filling each of its eleven subreports (Cry_BS_A to Cry_BS_K)
' with rows from the table named by Frm_BS.m_Temp. Each subreport gets the rows of one grp value,
' filtered on the sign of balance. Frm_BS must already hold the filled grid, the company, both
' date pickers and the table name before this form loads, because Load reads them directly. The
' report is built and handed to the viewer on Load, and FormClosed takes it back from the viewer
' to close and dispose it.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class Frm_BSDisplay
    ''' <summary>
    ''' Holds only the query for the first subreport; every later query is placed in CMD.CommandText
    ''' instead.
    ''' </summary>
    Dim SQL As String
    ''' <summary>
    ''' One dataset shared by all eleven fills, always through the single table "a", which is
    ''' emptied and refilled for each subreport in turn.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Set just before each subreport is wired up, so the block of lines after it addresses that
    ''' subreport.
    ''' </summary>
    Dim SubReportName As String
  
    ''' <summary>
    ''' Closes and disposes the report, then disposes the form as soon as it closes, which releases
    ''' the viewer. A form shown with ShowDialog is not disposed on close by itself.
    ''' </summary>
    Private Sub Frm_BSDisplay_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' TryCast gives Nothing when the viewer has no ReportDocument, for example if Load failed
        ' before the report was assigned, and then the close and dispose are skipped.
        Dim Doc As ReportDocument = TryCast(CRV1.ReportSource, ReportDocument)
        If Doc IsNot Nothing Then
            Doc.Close()
            Doc.Dispose()
        End If
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Every step runs in sequence on the UI thread and Frm_BS is read on each line, so that form
    ''' must stay loaded until this handler returns.
    ''' </summary>
    Private Sub Frm_BSDisplay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim RPT As New PowerReports.Cry_Bs, Obj As TextObject
        ' Liability figures sit on even rows 0, 2, 4, 6 and 8 plus row 14 of grid columns 0 and 2,
        ' so the grid needs at least 15 rows or Rows(14) fails.
        Obj = RPT.ReportDefinition.ReportObjects("CapitalO") : Obj.Text = Frm_BS.Grid1.Rows(0).Cells(0).Value
        Obj = RPT.ReportDefinition.ReportObjects("CurrentLiabO") : Obj.Text = Frm_BS.Grid1.Rows(2).Cells(0).Value
        Obj = RPT.ReportDefinition.ReportObjects("LTLiabO") : Obj.Text = Frm_BS.Grid1.Rows(4).Cells(0).Value
        Obj = RPT.ReportDefinition.ReportObjects("ControlLiabO") : Obj.Text = Frm_BS.Grid1.Rows(6).Cells(0).Value
        Obj = RPT.ReportDefinition.ReportObjects("ProfitO") : Obj.Text = Frm_BS.Grid1.Rows(8).Cells(0).Value
        ' Row 14 holds the totals for both sides: LTotal here from columns 0 and 2, ATotal below
        ' from columns 4 and 6.
        Obj = RPT.ReportDefinition.ReportObjects("LTotalO") : Obj.Text = Frm_BS.Grid1.Rows(14).Cells(0).Value

        ' Same six rows as the block above, read from column 2 and written to the objects ending
        ' in C instead of O.
        Obj = RPT.ReportDefinition.ReportObjects("CapitalC") : Obj.Text = Frm_BS.Grid1.Rows(0).Cells(2).Value
        Obj = RPT.ReportDefinition.ReportObjects("CurrentLiabC") : Obj.Text = Frm_BS.Grid1.Rows(2).Cells(2).Value
        Obj = RPT.ReportDefinition.ReportObjects("LTLiabC") : Obj.Text = Frm_BS.Grid1.Rows(4).Cells(2).Value
        Obj = RPT.ReportDefinition.ReportObjects("ControlLiabC") : Obj.Text = Frm_BS.Grid1.Rows(6).Cells(2).Value
        Obj = RPT.ReportDefinition.ReportObjects("ProfitC") : Obj.Text = Frm_BS.Grid1.Rows(8).Cells(2).Value
        Obj = RPT.ReportDefinition.ReportObjects("LTotalC") : Obj.Text = Frm_BS.Grid1.Rows(14).Cells(2).Value

        ' The asset side uses all eight even rows 0 to 14 of columns 4 and 6, two more lines than
        ' the liability side.
        Obj = RPT.ReportDefinition.ReportObjects("CurrentAssetsO") : Obj.Text = Frm_BS.Grid1.Rows(0).Cells(4).Value
        Obj = RPT.ReportDefinition.ReportObjects("LTAssetsO") : Obj.Text = Frm_BS.Grid1.Rows(2).Cells(4).Value
        Obj = RPT.ReportDefinition.ReportObjects("FixedAssetsO") : Obj.Text = Frm_BS.Grid1.Rows(4).Cells(4).Value
        Obj = RPT.ReportDefinition.ReportObjects("FFO") : Obj.Text = Frm_BS.Grid1.Rows(6).Cells(4).Value
        Obj = RPT.ReportDefinition.ReportObjects("StockO") : Obj.Text = Frm_BS.Grid1.Rows(8).Cells(4).Value
        Obj = RPT.ReportDefinition.ReportObjects("ControlAssetsO") : Obj.Text = Frm_BS.Grid1.Rows(10).Cells(4).Value
        Obj = RPT.ReportDefinition.ReportObjects("LossO") : Obj.Text = Frm_BS.Grid1.Rows(12).Cells(4).Value
        Obj = RPT.ReportDefinition.ReportObjects("ATotalO") : Obj.Text = Frm_BS.Grid1.Rows(14).Cells(4).Value

        Obj = RPT.ReportDefinition.ReportObjects("CurrentAssetsC") : Obj.Text = Frm_BS.Grid1.Rows(0).Cells(6).Value
        Obj = RPT.ReportDefinition.ReportObjects("LTAssetsC") : Obj.Text = Frm_BS.Grid1.Rows(2).Cells(6).Value
        Obj = RPT.ReportDefinition.ReportObjects("FixedAssetsC") : Obj.Text = Frm_BS.Grid1.Rows(4).Cells(6).Value
        Obj = RPT.ReportDefinition.ReportObjects("FFC") : Obj.Text = Frm_BS.Grid1.Rows(6).Cells(6).Value
        Obj = RPT.ReportDefinition.ReportObjects("StockC") : Obj.Text = Frm_BS.Grid1.Rows(8).Cells(6).Value
        Obj = RPT.ReportDefinition.ReportObjects("ControlAssetsC") : Obj.Text = Frm_BS.Grid1.Rows(10).Cells(6).Value
        Obj = RPT.ReportDefinition.ReportObjects("LossC") : Obj.Text = Frm_BS.Grid1.Rows(12).Cells(6).Value
        Obj = RPT.ReportDefinition.ReportObjects("ATotalC") : Obj.Text = Frm_BS.Grid1.Rows(14).Cells(6).Value

        ' The main report and every subreport each carry their own hotelname and bsperiod objects,
        ' so the same two texts are set again after each subreport's data source.
        Obj = RPT.ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
        ' Both dates are formatted as day, short month name and year and joined with a bare
        ' hyphen, giving text of the form "Balance Sheet For the Period from <from>-<to>".
        Obj = RPT.ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

        ' The table name is joined straight into the text; rows for grp 1 with any non-zero
        ' balance, ordered by flgname and then cgp_desc, feed Cry_BS_A.
        SQL = "select * from " & Frm_BS.m_Temp & " where grp=1 and balance <> 0 order by flgname,cgp_desc"
        ' A single connection serves all eleven fills and is closed at End Using, before the
        ' report reaches the viewer.
        Using CN = New SqlConnection(CnString)
            CN.Open()
            ' The adapter starts with SQL as its select text; CMD starts empty and becomes its
            ' SelectCommand for every later fill.
            Dim DA As New SqlDataAdapter(SQL, CN), CMD As New SqlCommand
            ' DataAdapter.Fill adds rows to an existing table and does not replace them, so
            ' DSClear is called on table "a" before every Fill.
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            ' Subreport letters map to grp values as A=1, B=3, C=5, D=11 (positive), E=7, F=2,
            ' G=4, H=8, I=9, J=6, K=11 (negative); a new section needs its own block in this
            ' pattern.
            SubReportName = "Cry_BS_A"
            ' Item(0) expects the subreport to have at least one data source connection defined in
            ' its design.
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            ' The subreport is bound to whatever table "a" holds at this moment, that is, the rows
            ' of grp 1 just filled.
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

            ' CMD runs on the same open connection as the first query, so nothing is opened again.
            CMD.Connection = CN
            CMD.CommandText = "select * from " & Frm_BS.m_Temp & " where grp=3 and balance <> 0 order by flgname,cgp_desc"
            ' Swapping in CMD is what makes the next Fill run the grp 3 query instead of the first
            ' SQL text.
            DA.SelectCommand = CMD
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            ' Cry_BS_B receives the grp 3 rows with any non-zero balance.
            SubReportName = "Cry_BS_B"
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

            CMD.Connection = CN
            ' This section and Cry_BS_D keep only positive balances, unlike the others, which keep
            ' any non-zero balance.
            CMD.CommandText = "select * from " & Frm_BS.m_Temp & " where grp=5 and balance > 0 order by flgname,cgp_desc"
            DA.SelectCommand = CMD
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            SubReportName = "Cry_BS_C"
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

            ' Only the CommandText changes from here on, because CMD keeps its connection and
            ' stays the adapter's SelectCommand.
            CMD.CommandText = "select * from " & Frm_BS.m_Temp & " where grp=11 and balance > 0 order by flgname,cgp_desc"
            DA.SelectCommand = CMD
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            SubReportName = "Cry_BS_D"
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

            ' Cry_BS_E takes grp 7; from here to Cry_BS_J every section keeps any non-zero balance
            ' again.
            CMD.CommandText = "select * from " & Frm_BS.m_Temp & " where grp=7 and balance <> 0 order by flgname,cgp_desc"
            DA.SelectCommand = CMD
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            SubReportName = "Cry_BS_E"
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

            ' Cry_BS_F takes grp 2, whose rows are loaded after grp 7 although its number is
            ' lower.
            CMD.CommandText = "select * from " & Frm_BS.m_Temp & " where grp=2 and balance <> 0 order by flgname,cgp_desc"
            DA.SelectCommand = CMD
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            SubReportName = "Cry_BS_F"
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

            ' Cry_BS_G takes grp 4.
            CMD.CommandText = "select * from " & Frm_BS.m_Temp & " where grp=4 and balance <> 0 order by flgname,cgp_desc"
            DA.SelectCommand = CMD
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            SubReportName = "Cry_BS_G"
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

            ' Cry_BS_H takes grp 8.
            CMD.CommandText = "select * from " & Frm_BS.m_Temp & " where grp=8 and balance <> 0 order by flgname,cgp_desc"
            DA.SelectCommand = CMD
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            SubReportName = "Cry_BS_H"
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

            ' Cry_BS_I takes grp 9.
            CMD.CommandText = "select * from " & Frm_BS.m_Temp & " where grp=9 and balance <> 0 order by flgname,cgp_desc"
            DA.SelectCommand = CMD
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            SubReportName = "Cry_BS_I"
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

            ' Cry_BS_J takes grp 6.
            CMD.CommandText = "select * from " & Frm_BS.m_Temp & " where grp=6 and balance <> 0 order by flgname,cgp_desc"
            DA.SelectCommand = CMD
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            SubReportName = "Cry_BS_J"
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")

            ' grp=11 is loaded a second time here, keeping only negative balances. Cry_BS_D above
            ' showed only the positive grp=11 rows.
            CMD.CommandText = "select * from " & Frm_BS.m_Temp & " where grp=11 and balance < 0 order by flgname,cgp_desc"
            DA.SelectCommand = CMD
            DSClear(DS, "a")
            DA.Fill(DS, "a")
            ' Rows of grp 11 with a zero balance are left out of both Cry_BS_D and Cry_BS_K.
            SubReportName = "Cry_BS_K"
            RPT.Subreports(SubReportName).DataSourceConnections.Item(0).IntegratedSecurity = True
            RPT.Subreports(SubReportName).SetDataSource(DS.Tables("a"))
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("hotelname") : Obj.Text = GetCOName(Frm_BS.M_Company)
            Obj = RPT.Subreports(SubReportName).ReportDefinition.ReportObjects("bsperiod") : Obj.Text = "Balance Sheet For the Period from " & FormatDate(Frm_BS.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(Frm_BS.ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End Using
        ' PWCheck1 is called with 401 and three zeros, and its result alone decides whether the
        ' viewer offers the export button.
        CRV1.ShowExportButton = PWCheck1(401, 0, 0, 0)
        ' Assigned last, once all text and data are in place; FormClosed reads the report back
        ' from this property to close and dispose it.
        CRV1.ReportSource = RPT
    End Sub

End Class
