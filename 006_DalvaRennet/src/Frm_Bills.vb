' Lists bill history rows for a date range and hands them to the shared report viewer. Load sets
' the range to the first of this month through today. ButtonShow builds the table through
' ReportTable, stores it in G_Cry with a report number and a title, then opens
' Frm_Cry_ReportViewer as a modal dialog.
Imports System.Data.SqlClient
Public Class Frm_Bills
    Private Sub Frm_Bills_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = DateSerial(Year(Today), Month(Today), 1)
        ActiveDPNet1.DP2.Value = Today
    End Sub

    Public Function ReportTable() As DataTable
        Dim DT As New DataTable
        Using CN As New SqlConnection(CnString)
            ' Both datediff tests count whole days, so the range includes both ends and ignores
            ' the time of day: a bill stamped late on the @d2 day still counts. Room comes from a
            ' subquery, so it is null when no room row matches.
            Dim DA As New SqlDataAdapter("select billhist1.bno [Bill No.],billhist1.txndt [Date],(select rnoa from room where rno=billhist1.rno) [Room],billhist1.crname [Name],billhist1.mop [MOP],billhist1.advance [Advance],billhist1.spldiscount [Discount],dbo.billamtcno(billhist1.cno) [Bill Amount] from billhist1 where datediff(d,@d1,txndt)>=0 and datediff(d,txndt,@d2)>=0 order by billhist1.bno", CN)
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        Return DT
    End Function

    Private Sub ButtonShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShow.Click
        With G_Cry
            .CryNo = 140
            .CryPara1 = ReportTable()
            .CryTitle = "Bills Consolidated - For the period from " & Format(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & Format(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Bills_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
