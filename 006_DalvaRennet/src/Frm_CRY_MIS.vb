''' <summary>
''' Shows the report held by Frm_MIS in viewer CRV1, with the export button shown only when
''' PWCheck1(401, 0, 0, 0) returns true.
''' </summary>
Public Class Frm_CRY_MIS

    Private Sub Frm_CRY_MIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CRV1.ReportSource = Frm_MIS.Report
        CRV1.ShowExportButton = PWCheck1(401, 0, 0, 0)
    End Sub
End Class
