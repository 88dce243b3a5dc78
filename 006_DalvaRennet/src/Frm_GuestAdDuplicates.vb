' Finds guestad entries that share a trimmed name and phone and merges a chosen set into its
' lowest cno, moving the guest records over to it first.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_GuestAdDuplicates
    Dim DS As New DataSet

    Private Sub Frm_GuestAdDuplicates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        ' Removing the old table first lets ExecuteSQLDs load a fresh one under the same name.
        If DS.Tables.Contains("dup") Then DS.Tables.Remove("dup")
        ' A null phone counts as empty text, so entries with no phone group together; Keep Entry
        ' is the smallest cno in each group.
        ExecuteSQLDs(DS, "select [Guest Name]=rtrim(name),[Phone]=rtrim(isnull(phone,'')),[Entries]=count(*),[Keep Entry]=min(cno) from guestad group by rtrim(name),rtrim(isnull(phone,'')) having count(*)>1 order by rtrim(name)", "dup")
        DGV1.DataSource = DS.Tables("dup")
    End Sub

    Private Sub ButtonMerge_Click(sender As Object, e As EventArgs) Handles ButtonMerge.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        With DGV1.CurrentRow
            If MsgBox("Merge the " & .Cells("Entries").Value & " entries of " & .Cells("Guest Name").Value & " into one?", vbYesNo, "Guest Duplicates") <> vbYes Then Exit Sub
            ' The update must run before the delete, because its subquery finds the other cno
            ' values through the guestad rows that the delete removes.
            ExecuteSQLWithParams("update guest set cno=@keep where cno in (select cno from guestad where rtrim(name)=@name and rtrim(isnull(phone,''))=@phone and cno<>@keep) " & _
                "delete from guestad where rtrim(name)=@name and rtrim(isnull(phone,''))=@phone and cno<>@keep", _
                New SqlParameter("@keep", CInt(.Cells("Keep Entry").Value)), New SqlParameter("@name", "" & .Cells("Guest Name").Value), New SqlParameter("@phone", "" & .Cells("Phone").Value))
        End With
        MakeDGV()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_GuestAdDuplicates_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
