Imports System.Data.SqlClient

Partial Public Class Frm_Settings
    Function GetTableno(ByVal ServiceName As Object) As Integer
        Dim DR As DataRow = GetDRParams("select sttableno from sttablername where servicename=@servicename", New SqlParameter("@servicename", "" & GiveNull(ServiceName, "")))
        If IsNothing(DR) Then Return 0
        Return DR("sttableno")
    End Function

    Function GetTableCO(ByVal ServiceName As Object) As Integer
        Dim DR As DataRow = GetDRParams("select company from sttablername where servicename=@servicename", New SqlParameter("@servicename", "" & GiveNull(ServiceName, "")))
        If IsNothing(DR) Then Return 0
        Return DR("company")
    End Function

    Private Sub TabControlEX2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControlEx2.SelectedIndexChanged
        If TabControlEx2.SelectedTab Is Nothing Then Exit Sub
        If TabControlEx2.SelectedTab.Controls.Count > 0 Then TabControlEx2.SelectedTab.Controls(0).Dock = DockStyle.Fill
    End Sub
End Class
