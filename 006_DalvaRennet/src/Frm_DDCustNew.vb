' Adds or edits a doorcust customer (name, address, area, phone) and keeps the phone entry in
' doorcust_id in step with it. A Tag of 1 opens the customer in G_DDcustid for editing, and any
' other Tag adds a new customer. Save writes both tables in one transaction, then refreshes
' Frm_Kitchen_KOT through DDRefresh and closes.
Imports System.Data.SqlClient
Public Class Frm_DDCustNew
    Private Sub Frm_DDCustNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Tag = 1 Then
            Using CN As New SqlConnection(CnString)
                Dim CMD As New SqlCommand("select * from doorcust where ctrlno=@c", CN)
                CMD.Parameters.AddWithValue("@c", G_DDcustid)
                CN.Open()
                Using RD As SqlDataReader = CMD.ExecuteReader
                    ' When no row has that ctrlno, the boxes stay blank and a save still runs the
                    ' update on that ctrlno.
                    If RD.Read Then
                        TBName.Text = Trim(GiveNull(RD("name"), "", 0))
                        TBAdd1.Text = Trim(GiveNull(RD("add1"), "", 0))
                        TBArea.Text = Trim(GiveNull(RD("area"), "", 0))
                        TBPhone.Text = Trim(GiveNull(RD("phone"), "", 0))
                    End If
                End Using
            End Using
        End If
        Me.ActiveControl = TBName
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' Both name and phone are required, and the phone is also the id written to doorcust_id.
        If TBName.Text.Trim = "" Or TBPhone.Text.Trim = "" Then MsgBox("Enter the name and phone") : Exit Sub
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim TR As SqlTransaction = CN.BeginTransaction
            Try
                Dim CMD As SqlCommand
                If Me.Tag = 1 Then
                    ' Both updates run as one command text inside the transaction, so the id in
                    ' doorcust_id follows a changed phone.
                    CMD = New SqlCommand("update doorcust set name=@name,add1=@add1,area=@area,phone=@phone where ctrlno=@c update doorcust_id set id=@phone where ctrlno=@c", CN, TR)
                    CMD.Parameters.AddWithValue("@c", G_DDcustid)
                Else
                    ' @@identity gives the ctrlno the insert has just created, and that value
                    ' links the new doorcust_id row to the customer.
                    CMD = New SqlCommand("declare @ctl numeric insert into doorcust(name,add1,area,phone) values (@name,@add1,@area,@phone) set @ctl=@@identity insert into doorcust_id (id,ctrlno) values (@phone,@ctl)", CN, TR)
                End If
                CMD.Parameters.AddWithValue("@name", TBName.Text.Trim)
                CMD.Parameters.AddWithValue("@add1", TBAdd1.Text.Trim)
                CMD.Parameters.AddWithValue("@area", TBArea.Text.Trim)
                CMD.Parameters.AddWithValue("@phone", TBPhone.Text.Trim)
                CMD.ExecuteNonQuery()
                TR.Commit()
            Catch ex As Exception
                TR.Rollback()
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        ' DDRefresh runs only after a commit, and only then does the form close.
        Frm_Kitchen_KOT.DDRefresh()
        Me.Close()
    End Sub

    Private Sub TBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown
        ' Enter steps through name, address, area and phone, then to Save.
        If e.KeyCode = Keys.Enter Then TBAdd1.Focus()
    End Sub

    Private Sub TBAdd1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBAdd1.KeyDown
        If e.KeyCode = Keys.Enter Then TBArea.Focus()
    End Sub

    Private Sub TBArea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBArea.KeyDown
        If e.KeyCode = Keys.Enter Then TBPhone.Focus()
    End Sub

    Private Sub TBPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPhone.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonSave.Focus()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_DDCustNew_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
