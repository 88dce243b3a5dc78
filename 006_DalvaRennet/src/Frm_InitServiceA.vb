' Removes SERVICE A bills older than a chosen day after showing how many there are, logs the
' removal and closes the form. The cutoff starts at the value BOFY gives for today.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_InitServiceA

    Private Sub Frm_InitServiceA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTPUpto.Value = BOFY(Today)
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' datediff(d,txndt,@dt)>0 picks bills dated strictly before the cutoff day, so bills on
        ' that day stay.
        Dim DR As DataRow = GetDRParams("select cnt=count(*) from kithist1 where datediff(d,txndt,@dt)>0", New SqlParameter("@dt", DTPUpto.Value.Date))
        If MsgBox(DR("cnt") & " SERVICE A bill(s) dated before " & FormatDate(DTPUpto.Value, "dd MMM yyyy") & " will be removed. Are you sure", vbYesNo + vbCritical, Me.Text) <> vbYes Then Exit Sub
        ' The kithist rows go first because their selection reads kithist1. The second delete then
        ' empties kithist1 for the same range.
        ExecuteSQLWithParams("delete from kithist where bno in (select bno from kithist1 where datediff(d,txndt,@dt)>0) delete from kithist1 where datediff(d,txndt,@dt)>0", New SqlParameter("@dt", DTPUpto.Value.Date))
        ACCLOG("SERVICE A data before " & FormatDate(DTPUpto.Value, "dd MMM yyyy") & " removed", 306)
        MsgBox("Old data removed")
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_InitServiceA_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
