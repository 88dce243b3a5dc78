' Edits the quantity and rate of the currentkot line whose kotctrlno is the shared G_KOTCtrlNO.
' Load joins through kitmast to kitprime to show the item's name beside the current quantity and
' rate. Save rejects any quantity that is not above zero and writes both numbers back to that
' line.
Imports System.Data.SqlClient
Public Class Frm_EditKOTItem
    Private Sub Frm_EditKOTItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using CN As New SqlConnection(CnString)
            Dim CMD As New SqlCommand("select kitprime.name,currentkot.qty,currentkot.rate from currentkot join kitmast on kitmast.code=currentkot.code join kitprime on kitprime.icode=kitmast.icode where currentkot.kotctrlno=@k", CN)
            CMD.Parameters.AddWithValue("@k", G_KOTCtrlNO)
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                ' Only the first matching row is read; with none, the label and boxes keep their
                ' designed text.
                If RD.Read Then
                    LabelItem.Text = Trim(GiveNull(RD("name"), "", 0))
                    TBQty.Text = GiveNull(RD("qty"), 0, 0).ToString
                    ' "#0.00" keeps two decimals and at least one leading digit, e.g. 5 shows as
                    ' 5.00 and 0.5 as 0.50.
                    TBRate.Text = Format(GiveNull(RD("rate"), 0, 0), "#0.00")
                End If
            End Using
        End Using
        Me.ActiveControl = TBQty
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' Val turns text with no leading number into 0, so such input is refused along with zero
        ' and negative quantities.
        If Val(TBQty.Text) <= 0 Then MsgBox("Enter the quantity") : Exit Sub
        Using CN As New SqlConnection(CnString)
            Dim CMD As New SqlCommand("update currentkot set qty=@qty,rate=@rate where kotctrlno=@k", CN)
            CMD.Parameters.AddWithValue("@qty", Val(TBQty.Text))
            ' The rate is not checked, and an empty box stores 0.
            CMD.Parameters.AddWithValue("@rate", Val(TBRate.Text))
            CMD.Parameters.AddWithValue("@k", G_KOTCtrlNO)
            CN.Open()
            CMD.ExecuteNonQuery()
        End Using
        Me.Close()
    End Sub

    Private Sub TBQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBQty.KeyDown
        If e.KeyCode = Keys.Enter Then TBRate.Focus()
    End Sub

    Private Sub TBRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBRate.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_EditKOTItem_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
