Imports System.Data.SqlClient

Public Class Frm_ServiceNos
    Dim DS As New DataSet

    Private Sub Frm_ServiceNos_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_ServiceNos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ExecuteSQLDs(DS, "select serviceno,servicename,defaultpermittedto=isnull(defaultpermittedto,0),outlettype=isnull(outlettype,0) from servicenumbers order by serviceno", "sn")
        DGV1.Rows.Clear()
        For Each DR As DataRow In DS.Tables("sn").Rows
            DGV1.Rows.Add(DR("serviceno"), Trim(GiveNull(DR("servicename"), "")), DR("defaultpermittedto") = 1, DR("outlettype"))
        Next
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        DGV1.EndEdit()
        For Each R As DataGridViewRow In DGV1.Rows
            ExecuteSQLWithParams("update servicenumbers set servicename=@servicename,defaultpermittedto=@defaultpermittedto where serviceno=@serviceno", _
                New SqlParameter("@servicename", "" & R.Cells(1).Value), New SqlParameter("@defaultpermittedto", IIf(CBool(R.Cells(2).Value), 1, 0)), _
                New SqlParameter("@serviceno", CInt(R.Cells(0).Value)))
        Next
        ACCLOG("Service number master data updated", 107)
        MsgBox("Service numbers updated")
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
