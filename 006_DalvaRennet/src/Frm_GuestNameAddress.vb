''' <summary>
''' Shows the name, address, phone and email of the single guest whose gno equals the shared
''' G_CO_GNo, read once when the form loads. Escape closes the form, and FormClosed disposes it.
''' </summary>
Public Class Frm_GuestNameAddress
    Private Sub Frm_GuestNameAddress_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GuestNameAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Frm_GuestNameAddress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The number is concatenated into the SQL text, and only the returned row fills the
        ' labels.
        Dim DR As DataRow = GetDR("select * from guest where gno=" & G_CO_GNo, 0, 1000000)
        LabelName.Text = DR("name")
        Labeladd1.Text = DR("add1")
        Labeladd2.Text = DR("add2")
        Labelcity.Text = DR("city")
        Labelstate.Text = DR("state")
        Labelphone.Text = DR("phone")
        Labelemail.Text = DR("email")

    End Sub

End Class
