' Lets the user change the marketing manager of the reservation whose ctrlno is in G_MktMGR.
' Loading the form shows the reservation and its current manager, and the update saves the choice
' to sptbrs, logs it, and refreshes the reservation register when G_MktMGREditCaller is 0.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_MktMGRChange
    Dim DS As New DataSet

    Private Sub Frm_MktMGRChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select name,mktmgr from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", G_MktMGR))
        ' A 'None' entry with ctrlno 0 lets a reservation without a manager be shown and saved. It
        ' sorts by name together with the real managers.
        ExecuteSQLDs(DS, "select ctrlno=0,name='None' union all select ctrlno,name from mktmgr order by name", "mgr")
        ComboBoxMktMGR.DataSource = DS.Tables("mgr")
        ComboBoxMktMGR.DisplayMember = "name"
        ComboBoxMktMGR.ValueMember = "ctrlno"
        ' When no reservation row is found, the label keeps its text and the list stays at its
        ' first entry.
        If IsNothing(DR) Then Exit Sub
        LabelGuest.Text = "Reservation No. " & G_MktMGR & " : " & Trim(GiveNull(DR("name"), ""))
        ComboBoxMktMGR.SelectedValue = CInt(GiveNull(DR("mktmgr"), 0))
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        If IsNothing(ComboBoxMktMGR.SelectedValue) Then Exit Sub
        ExecuteSQLWithParams("update sptbrs set mktmgr=@mktmgr where ctrlno=@ctrlno", New SqlParameter("@mktmgr", CInt(ComboBoxMktMGR.SelectedValue)), New SqlParameter("@ctrlno", G_MktMGR))
        ACCLOG("Reservation Entry " & G_MktMGR & " marketing manager changed to " & ComboBoxMktMGR.Text, 204)
        ' The register is refreshed only when the form was opened from it.
        If G_MktMGREditCaller = 0 Then Frm_Reserve_Reg.UpDateDGV()
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_MktMGRChange_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
