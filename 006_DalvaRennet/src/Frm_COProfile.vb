Imports System.Data.SqlClient
Public Class Frm_COProfile
    Private Sub Frm_COProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim cmd As New SqlCommand("select * from gcompany where comno=@comno", cn)
            cmd.Parameters.AddWithValue("@comno", G_GuestSet_Cno)
            Dim dr As SqlDataReader = cmd.ExecuteReader

            ' With no matching company the labels keep their designer text "Contact Person"; only
            ' the first matching row is shown.
            If dr.Read Then
                ' Every column must be non-null, since CStr throws on DBNull and aborts the load.
                LCoName.Text = CStr(dr("name"))
                LAdd1.Text = CStr(dr("add1"))
                LAdd2.Text = CStr(dr("add2"))
                LAdd3.Text = CStr(dr("add3"))
                LCity.Text = CStr(dr("city"))
                LState.Text = CStr(dr("state"))
                LPIN.Text = CStr(dr("pin"))
                LPhoneNo.Text = CStr(dr("phone"))
                LFax.Text = CStr(dr("fax"))
                LEMail.Text = CStr(dr("email"))
                LContact.Text = CStr(dr("contact"))
                TB1.Text = CStr(dr("profile"))
            End If
            cn.Close()
        End Using
    End Sub
End Class
