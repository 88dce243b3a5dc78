' Lets the user pick a company, view its stored logo and footer images, replace either one from a
' picture file, and save it to SQL Server. UpdateCombo loads every company, along with any image
' row it has, into the shared DataSet. Changing the combo selection decodes that row's two byte
' columns into the picture boxes. Each save button converts its picture to bytes in the shared
' aByte field, makes sure a companylogo row exists, updates one column, then reloads the combo so
' the cached rows match the database.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Public Class Frm_CompanyLogo
    ''' <summary>
    ''' Shared byte buffer that the selection handler and both save handlers overwrite, so it only
    ''' holds the most recent image read or written.
    ''' </summary>
    Dim aByte As Byte() = New Byte() {}
    Dim SQL As String
    Dim DRV As DataRowView
    Dim DS As New DataSet
    Sub UpdateCombo()
        Using cn As New SqlConnection(CnString)
            cn.Open()
            ' The left join keeps companies that have no companylogo row, returning null logodata
            ' and footerdata for them, which the selection handler turns into empty pictures.
            Dim da As New SqlDataAdapter("select company.company,name,logodata,footerdata from company left join companylogo on company.company=companylogo.company order by company.name", cn)

            DSClear(DS, "co")
            da.Fill(DS, "co")
            ComboBoxCo.DataSource = DS.Tables("co")
            ComboBoxCo.DisplayMember = "name"
            ComboBoxCo.ValueMember = "company"
        End Using
    End Sub
    Private Sub Frm_CompanyLogo_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_CompanyLogo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
    Private Sub Frm_CompanyLogo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateCombo()
        ActiveControl = ComboBoxCo
    End Sub
    Private Sub ButtonLogo_Click(sender As Object, e As EventArgs) Handles ButtonLogo.Click
        OFD1.Filter = "Picture Files | *.jpg;*.bmp;*.gif;*.png;*.ico"
        OFD1.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

    Private Sub OFD1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OFD1.FileOk
        If OFD1.FileName = "" Then
            e.Cancel = True
        Else
            Label1.Text = OFD1.FileName
            ' The file is read into memory so it is not kept locked while the image is displayed.
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Label1.Text)))
            ' The old image is disposed only after the new one is assigned, so the picture box
            ' never points at a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Dim SQL As String = ""
        Image2Byte(PictureBox1.Image, aByte)
        Using cn As New SqlConnection(CnString)
            Dim SqlCmd As SqlCommand
            cn.Open()

            ' Two-step upsert: a bare row is inserted only when missing, so the update below
            ' always finds a row for the selected company.
            SQL = "if not exists (select * from companylogo where company = @co) insert into companylogo (company) values (@co)"
            SqlCmd = New SqlCommand(SQL, cn)
            SqlCmd.Parameters.AddWithValue("@co", ComboBoxCo.SelectedValue)
            SqlCmd.ExecuteNonQuery()

            SQL = "update companylogo set  logodata = @pic where company=@co"
            ' The command is reused, so the @co parameter added above still applies and only @pic
            ' needs adding.
            SqlCmd.CommandText = SQL

            ' The Image database type carries the raw byte array to the binary column.
            Dim pp3 As New SqlParameter("@pic", SqlDbType.Image)
            pp3.Value = aByte
            SqlCmd.Parameters.Add(pp3)
            SqlCmd.ExecuteNonQuery()

        End Using
        ' Reloading refreshes the row data the combo holds; without it, selecting this company
        ' again would show the picture from before the save.
        UpdateCombo()
        MsgBox("Logo Picture Saved to DataBase Successfully")
    End Sub

    Private Sub ComboBoxCo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCo.SelectedIndexChanged
        ' SelectedIndex is -1 when the list is empty or nothing is selected, and there is no row
        ' to read then.
        If ComboBoxCo.SelectedIndex < 0 Then Exit Sub
        Try
            DRV = ComboBoxCo.SelectedItem

            ' A null column clears the picture, so a company with no companylogo row shows two
            ' empty boxes.
            If IsDBNull(DRV("logodata")) Then
                PictureBox1.Image = Nothing

            Else
                aByte = DRV("logodata")
                ' The stream is not closed here, because an image from Image.FromStream needs its
                ' stream to stay open for as long as the image is used.
                Dim aMemStream As MemoryStream = New MemoryStream(aByte)

                PictureBox1.Image = Image.FromStream(aMemStream)
            End If
            If IsDBNull(DRV("footerdata")) Then
                PictureBox2.Image = Nothing

            Else
                aByte = DRV("footerdata")
                Dim aMemStream As MemoryStream = New MemoryStream(aByte)

                PictureBox2.Image = Image.FromStream(aMemStream)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonFooter_Click(sender As Object, e As EventArgs) Handles ButtonFooter.Click
        OFD2.Filter = "Picture Files | *.jpg;*.bmp;*.gif;*.png;*.ico"
        OFD2.ShowDialog()
    End Sub

    Private Sub OFD2_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OFD2.FileOk
        ' Cancelling keeps the dialog open when no file name was chosen.
        If OFD2.FileName = "" Then
            e.Cancel = True
        Else
            Label2.Text = OFD2.FileName
            Dim oldImage As Image = PictureBox2.Image
            ' As with the logo, the file is read into memory first so that it stays unlocked.
            PictureBox2.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Label2.Text)))
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub

    Private Sub ButtonSaveFooter_Click(sender As Object, e As EventArgs) Handles ButtonSaveFooter.Click
        Dim SQL As String = ""
        Image2Byte(PictureBox2.Image, aByte)
        Using cn As New SqlConnection(CnString)
            Dim SqlCmd As SqlCommand
            cn.Open()

            SQL = "if not exists (select * from companylogo where company = @co) insert into companylogo (company) values (@co)"
            SqlCmd = New SqlCommand(SQL, cn)
            SqlCmd.Parameters.AddWithValue("@co", ComboBoxCo.SelectedValue)
            SqlCmd.ExecuteNonQuery()

            ' Same sequence as the logo save, but it writes the footerdata column.
            SQL = "update companylogo set  footerdata = @pic where company=@co"
            SqlCmd.CommandText = SQL

            Dim pp3 As New SqlParameter("@pic", SqlDbType.Image)
            pp3.Value = aByte
            SqlCmd.Parameters.Add(pp3)
            SqlCmd.ExecuteNonQuery()

        End Using
        UpdateCombo()
        MsgBox("Footer Picture Saved to DataBase Successfully")

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
