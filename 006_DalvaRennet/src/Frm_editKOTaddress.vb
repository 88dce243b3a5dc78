' Edits the buyer name, address and GSTIN stored on the bill whose number is in G_KBno. The record
' is loaded on open and written back on save. The GSTIN box is locked depending on G_Done.
Imports System.Data.SqlClient
Public Class Frm_editKOTaddress
    Private Sub Frm_editKOTaddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using CN As New SqlConnection(CnString)
            Dim CMD As New SqlCommand("select sno,txndt,name,add1,add2,city,pin,gstin from kithist1 where bno=@bno", CN)
            CMD.Parameters.AddWithValue("@bno", G_KBno)
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                ' Only the first matching row is shown. If no row matches, the boxes stay empty,
                ' and saving then updates nothing.
                If RD.Read Then
                    LabelBill.Text = "Bill No. " & RD("sno").ToString & "   Dated " & Format(RD("txndt"), "dd/MM/yyyy")
                    TBName.Text = Trim(GiveNull(RD("name"), "", 0))
                    TBAdd1.Text = Trim(GiveNull(RD("add1"), "", 0))
                    TBAdd2.Text = Trim(GiveNull(RD("add2"), "", 0))
                    TBCity.Text = Trim(GiveNull(RD("city"), "", 0))
                    TBPin.Text = Trim(GiveNull(RD("pin"), "", 0))
                    TBGSTIN.Text = Trim(GiveNull(RD("gstin"), "", 0))
                End If
            End Using
        End Using
        ' An e-invoiced bill keeps the buyer's GSTIN it was sent with.
        TBGSTIN.ReadOnly = G_Done = 1
        Me.ActiveControl = TBName
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        Using CN As New SqlConnection(CnString)
            ' Every kithist1 row carrying this bno is overwritten with the trimmed values.
            Dim CMD As New SqlCommand("update kithist1 set name=@name,add1=@add1,add2=@add2,city=@city,pin=@pin,gstin=@gstin where bno=@bno", CN)
            CMD.Parameters.AddWithValue("@name", TBName.Text.Trim)
            CMD.Parameters.AddWithValue("@add1", TBAdd1.Text.Trim)
            CMD.Parameters.AddWithValue("@add2", TBAdd2.Text.Trim)
            CMD.Parameters.AddWithValue("@city", TBCity.Text.Trim)
            CMD.Parameters.AddWithValue("@pin", TBPin.Text.Trim)
            CMD.Parameters.AddWithValue("@gstin", TBGSTIN.Text.Trim)
            CMD.Parameters.AddWithValue("@bno", G_KBno)
            CN.Open()
            CMD.ExecuteNonQuery()
        End Using
        ' G_KOTEDit is reset only after a save. Closing with the Close button leaves it unchanged.
        G_KOTEDit = 0
        Me.Close()
    End Sub

    Private Sub TB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown, TBAdd1.KeyDown, TBAdd2.KeyDown, TBCity.KeyDown, TBPin.KeyDown, TBGSTIN.KeyDown
        ' Enter moves to the next tab stop and wraps from the last box to the first.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, False, True)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_editKOTaddress_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
