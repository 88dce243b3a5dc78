' Lists rooms from Room_guest in the combo box and shows the phone number, extension and amount of
' the epbx row whose ctrlno equals G_BCtrlno. Choosing a room stores its guest number in m_GNO.
' Either button then runs speptr with G_BCtrlno and a guest number, or 0, before refreshing
' Frm_EPBX and closing.
Imports System.Data
Public Class Frm_EPBXVou
    Private DRV As DataRowView, DS As New DataSet, SQL As String
    ''' <summary>
    ''' Written on each combo selection change and passed by ButtonUpdate1 as the second argument to
    ''' speptr.
    ''' </summary>
    Private m_GNO As Integer
    Private Sub Frm_EPBXVou_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_EPBXVou_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ExecuteSQLDs(DS, "select * from " & Room_guest & "  order by rno", "room", 10000000, 0, "org") Then
            CBRoom.DataSource = DS.Tables("room")
            CBRoom.DisplayMember = "rno"
            CBRoom.ValueMember = "gno"
        End If
        SQL = "select * from epbx where ctrlno=" & G_BCtrlno
        Dim DR As DataRow = GetDR(SQL, 0, 1000000)
        ' With no epbx row the labels stay unchanged, though the combo box is already filled.
        If IsNothing(DR) Then Exit Sub
        Label2.Text = "Phone Number : " & DR("phone_num").ToString.Trim & " Extn : " & DR("E_extn").ToString
        Label3.Text = "Amount : " & Format(DR("amount"), "#0.00")
    End Sub

    Private Sub CBRoom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBRoom.SelectedIndexChanged
        DRV = CBRoom.SelectedItem
        Label1.Text = DRV("name").ToString
        m_GNO = DRV("GNO")
    End Sub


    Private Sub ButtonUpdate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate1.Click
        ' Without a selected room speptr is not run and the form stays open.
        If IsNothing(CBRoom.SelectedItem) Then Exit Sub
        ExecuteSQL("exec speptr " & G_BCtrlno & "," & m_GNO, 0, 999999999, "org")
        Frm_EPBX.MakeDGv()
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Passes 0 in place of a guest number.
        ExecuteSQL("exec speptr " & G_BCtrlno & ",0", 0, 999999999, "org")
        ' Rebuilds the grid on Frm_EPBX so it reflects the procedure's changes.
        Frm_EPBX.MakeDGv()
        Me.Close()
    End Sub
End Class
