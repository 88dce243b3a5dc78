' Lists e-invoice acknowledgements from billhistirn within the chosen date range and lets the user
' cancel one. MakeDGV reloads the grid on load, on any range change, on Retrieve and after each
' cancel attempt. The hidden ctrlno column carries the key that CancelRequest receives.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_EInvoiceCancel

    Private Sub Frm_EInvoiceCancel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both pickers start at today, so the first view shows only today's acknowledgements.
        ActiveDPNet1.DP1.Value = Today
        ActiveDPNet1.DP2.Value = Today
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' The two datediff tests keep rows whose ackdt falls on or between the two calendar
            ' days, regardless of time of day. With both pickers on the same day, only that day's
            ' rows remain, and with DP1 after DP2 no row matches.
            Dim DA As New SqlDataAdapter("select ctrlno,[Bill No]=cno,[Room No]=rnoa,[Ack No]=ackno,[Ack Date]=convert(varchar(20),ackdt,103),[IRN]=irn from billhistirn " & _
                "where datediff(d,@d1,ackdt)>=0 and datediff(d,ackdt,@d2)>=0 order by ackdt", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
        ' ctrlno is hidden but stays in each row for the cancel button.
        DGV1.Columns("ctrlno").Visible = False
    End Sub

    Private Sub ActiveDPNet1_On_Changed(sender As Object, e As EventArgs) Handles ActiveDPNet1.On_Changed
        MakeDGV()
    End Sub

    Private Sub ButtonRetrieve_Click(sender As Object, e As EventArgs) Handles ButtonRetrieve.Click
        MakeDGV()
    End Sub

    Private Sub ButtonCancelIRN_Click(sender As Object, e As EventArgs) Handles ButtonCancelIRN.Click
        ' Nothing happens without a current row, and the cancel goes ahead only when the user
        ' answers Yes.
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        If MsgBox("Cancel the E-Invoice of Bill No. " & DGV1.CurrentRow.Cells("Bill No").Value & "? Are you sure", vbYesNo, "Cancel E-Invoice") <> vbYes Then Exit Sub
        Try
            ' Errors from CancelRequest are shown in a message box, and the grid is refreshed
            ' either way.
            CancelRequest(CInt(DGV1.CurrentRow.Cells("ctrlno").Value), 0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        MakeDGV()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_EInvoiceCancel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
