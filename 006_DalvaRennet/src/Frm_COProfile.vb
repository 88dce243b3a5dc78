' When the form loads, it reads the gcompany row whose comno equals G_GuestSet_Cno and copies its
' columns into the labels and the TB1 text box.
Imports System.Data.SqlClient
Public Class Frm_COProfile
    Private Sub Frm_COProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim cmd As New SqlCommand("select * from gcompany where comno=@comno", cn)
            ' The company number is bound as a parameter rather than joined into the SQL text.
            cmd.Parameters.AddWithValue("@comno", G_GuestSet_Cno)
            Dim dr As SqlDataReader = cmd.ExecuteReader

            ' If no row matches, every control keeps its designer text; if several match, only the
            ' first is shown.
            If dr.Read Then
                ' A null column is shown as empty text.
                LCoName.Text = dr("name").ToString()
                LAdd1.Text = dr("add1").ToString()
                LAdd2.Text = dr("add2").ToString()
                LAdd3.Text = dr("add3").ToString()
                LCity.Text = dr("city").ToString()
                LState.Text = dr("state").ToString()
                LPIN.Text = dr("pin").ToString()
                LPhoneNo.Text = dr("phone").ToString()
                LFax.Text = dr("fax").ToString()
                LEMail.Text = dr("email").ToString()
                LContact.Text = dr("contact").ToString()
                TB1.Text = dr("profile").ToString()
            End If
            cn.Close()
        End Using
    End Sub
End Class
