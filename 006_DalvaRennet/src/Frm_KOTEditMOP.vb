' Changes the payment mode of the service bill in G_KOT_CM_Bno and, for room posting, the room it
' is charged to, then revouches it. Load lists the three allowed modes and the occupied rooms,
' then selects the bill's current mode. Save writes the mode, guest and room back and runs
' serviceavouching in the same batch.
Imports System.Data.SqlClient
Public Class Frm_KOTEditMOP
    ''' <summary>
    ''' The mode codes in combo order: index i shows GETMOP(MOPs(i)). Index 1, which is code 2, is
    ''' the only mode that takes a room.
    ''' </summary>
    Dim MOPs() As Integer = {1, 2, 5}
    Dim DS As New DataSet

    Private Sub Frm_KOTEditMOP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each M As Integer In MOPs
            ComboBoxMOP.Items.Add(GETMOP(M))
        Next
        ' Only rooms with a guest (gno not 0) are listed, and each room's value is its guest
        ' number.
        ExecuteSQLDs(DS, "select room.rnoa,room.gno from room where room.gno<>0 order by room.rno", "r", 10000000, 0, "org")
        ComboBoxRoom.DataSource = DS.Tables("r")
        ComboBoxRoom.DisplayMember = "rnoa"
        ComboBoxRoom.ValueMember = "gno"
        Using CN As New SqlConnection(CnString)
            Dim CMD As New SqlCommand("select sno,txndt,pmode,finalamt from kithist1 where bno=@bno", CN)
            CMD.Parameters.AddWithValue("@bno", G_KOT_CM_Bno)
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                If RD.Read Then
                    LabelBill.Text = "Bill No. " & RD("sno").ToString & "   Dated " & Format(RD("txndt"), "dd/MM/yyyy") & "   Amount " & Format(GiveNull(RD("finalamt"), 0, 0), "#0.00")
                    ' A null pmode counts as 1, which is index 0. A code not in MOPs gives -1, so
                    ' no mode is selected and Save does nothing.
                    ComboBoxMOP.SelectedIndex = Array.IndexOf(MOPs, CInt(GiveNull(RD("pmode"), 1, 0)))
                End If
            End Using
        End Using
    End Sub

    Private Sub ComboBoxMOP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMOP.SelectedIndexChanged
        ComboBoxRoom.Enabled = ComboBoxMOP.SelectedIndex = 1
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If ComboBoxMOP.SelectedIndex < 0 Then Exit Sub
        If ComboBoxMOP.SelectedIndex = 1 And IsNothing(ComboBoxRoom.SelectedValue) Then MsgBox("Select the room") : Exit Sub
        Using CN As New SqlConnection(CnString)
            Dim CMD As New SqlCommand("update kithist1 set pmode=@pmode,gno=@gno,rno=@rno where bno=@bno exec serviceavouching @bno", CN)
            CMD.Parameters.AddWithValue("@pmode", MOPs(ComboBoxMOP.SelectedIndex))
            ' Modes other than index 1 clear the room link, storing gno 0 and an empty rno. Index
            ' 1 stores the room's guest number and its shown room number.
            CMD.Parameters.AddWithValue("@gno", IIf(ComboBoxMOP.SelectedIndex = 1, ComboBoxRoom.SelectedValue, 0))
            CMD.Parameters.AddWithValue("@rno", IIf(ComboBoxMOP.SelectedIndex = 1, ComboBoxRoom.Text, ""))
            CMD.Parameters.AddWithValue("@bno", G_KOT_CM_Bno)
            CN.Open()
            CMD.ExecuteNonQuery()
        End Using
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_KOTEditMOP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
