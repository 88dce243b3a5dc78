' Shows a Crystal Reports door delivery report for one picked day in a viewer on a maximized form.
' Generate checks permission for the date, fills the shared dataset's ddly table from SQL Server,
' binds it to the report, sets its title and swaps it into the viewer. The day buttons only move
' the date, so Generate must run again to show that day.
Imports PowerReports
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class Frm_DDly
    Dim DS As New DataSet
    Dim SQL As String

    Sub Generate()
        ' Nothing is queried or shown when ReportPermission returns False.
        If ReportPermission(Me, DateTimePicker1.Value, 0) = False Then
            Exit Sub
        End If

        Try
            Dim cry As New Cry_DoorDly
            SQL = "kithist1.bno,kithist1.sno,kithist1.roamt,kithist1.scamt,kithist1.txntime,finalamt"
            ' datediff with d equal to 0 keeps rows whose txndt falls on the picked calendar day
            ' at any time. Rows are sorted by outlet and then sno.
            SQL = "select " + SQL + ",doorcust.name cusname,doorcust.*,kithist.*  from kithist1 JOIN DOORCUST ON TNO=DOORCUST.CTRLNO join kithist on kithist.bno=kithist1.bno where datediff(d,txndt,@txndt)=0 and ptype=3 order by outlet,sNO"

                Using SqlConn As New SqlConnection(Cnstring)
                    SqlConn.Open()
                    Dim da As New SqlDataAdapter(SQL, SqlConn)
                ' Passing .Date drops the time part of the picker value.
                da.SelectCommand.Parameters.AddWithValue("@txndt", DateTimePicker1.Value.Date)
                ' Fill adds rows to an existing ddly table, so DSClear is called before it on
                ' every run.
                DSClear(DS, "ddly")
                da.Fill(DS, "ddly")
                cry.SetDataSource(DS.Tables("ddly"))
                Dim title As TextObject
                    title = cry.ReportDefinition.ReportObjects("title")
                title.Text = "Door Delivery Report - " & ModuleJALLELIN.FormatDate(DateTimePicker1.Value, "dd MMM yyyy")

                ' The old report is kept so it can be closed and disposed once the viewer holds
                ' the new one.
                Dim oldReport As ReportDocument = TryCast(CRV1.ReportSource, ReportDocument)
                CRV1.ReportSource = cry
                If oldReport IsNot Nothing Then
                    oldReport.Close()
                    oldReport.Dispose()
                End If
                    CRV1.Show()
                End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Door Delivery Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Changes the date only and does not regenerate the report.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub Frm_DDly_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_DDly_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim lastReport As ReportDocument = TryCast(CRV1.ReportSource, ReportDocument)
        ' The viewer is detached before the report is disposed, so it never holds a disposed
        ' document.
        CRV1.ReportSource = Nothing
        If lastReport IsNot Nothing Then
            lastReport.Close()
            lastReport.Dispose()
        End If
        Me.Dispose()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Generate()
    End Sub
End Class
