' Lists the credit card holds of one guest or reservation, chosen by G_HoldGno and G_HoldType, and
' lets one be marked released. MakeDGV loads the grid on open and again after each release. A
' release on a reservation also refreshes Frm_Reserve_Reg.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_CrCardHoldList

    Private Sub Frm_CrCardHoldList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelGuest.Text = IIf(G_HoldType = 2, "Reservation No. ", "Guest No. ") & G_HoldGno
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' Status 'R' shows as Released and any other value as Held. ctrlno stays in the grid,
            ' hidden, so the release can find the row.
            Dim DA As New SqlDataAdapter("select ctrlno,[Card Holder]=crname,[Card Number]=crnum,[Bank]=crbank,[Amount]=convert(varchar(20),amount),[Status]=case when status='R' then 'Released' else 'Held' end from crcardhold where gno=@gno and holdtype=@holdtype", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@gno", G_HoldGno)
            DA.SelectCommand.Parameters.AddWithValue("@holdtype", G_HoldType)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
        DGV1.Columns("ctrlno").Visible = False
    End Sub

    Private Sub ButtonRelease_Click(sender As Object, e As EventArgs) Handles ButtonRelease.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If MsgBox("Release this credit card hold?", vbYesNo, "Credit Card Hold") <> vbYes Then Exit Sub
        ExecuteSQLWithParams("update crcardhold set status='R' where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(DGV1.CurrentRow.Cells("ctrlno").Value)))
        MakeDGV()
        ' Only holds of type 2 trigger the refresh of the registration form's grid.
        If G_HoldType = 2 Then Frm_Reserve_Reg.UpDateDGV()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_CrCardHoldList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
